' Rebuilds the helper block on the calculation sheet behind a chart that pairs a front and a back
' value per row, then updates the chart to match. The workbook names it uses are formed from the
' chart's first shape name plus fixed suffixes. The old row count is read from the _DATA_LOW range
' before any name is repointed, and that last old row is the template for colours, line styles,
' number formats and labels of new rows. Data comes from up to four front, back and axis address
' strings, written as formulas, or from pivot fields read by VELBENO_DataConnector.ReadPivotData
' and written as values. The block is resized, each derived column is written and its name
' repointed, and then the series, point formats, labels, category axis and chart size are updated;
' any exception inside the Try is logged, not passed on.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Core
Imports System.Linq
Imports Microsoft.Office.Interop.Excel
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Windows.Media
Imports ObroVik.MSO
Imports NLog

Partial Public Class VELBENO_DataUpdateRefresh

    ''' <summary>
    ''' Front1–Front4, Back1–Back4 and Axis1–Axis4 are range address strings. Empty strings are
    ''' skipped, and the non-empty ones on each side are joined in order 1 to 4 into one list of
    ''' cells. When PivotCheck is set, PtShName, PtName, the two data field names, PtGrandTotal and
    ''' PtSmartSort go straight to VELBENO_DataConnector.ReadPivotData, and the returned items
    ''' replace the range counts and are written as constants. PtAxisBool then decides whether the
    ''' category axis is kept. The method writes to the calculation sheet and the chart and returns
    ''' nothing.
    ''' </summary>
    Public Shared Sub RefreshChartDataFOOTBALLVERTICAL(ByVal paramChart As Excel.Chart, Optional Front1 As String = "", Optional Front2 As String = "", Optional Front3 As String = "", Optional Front4 As String = "", Optional Back1 As String = "", Optional Back2 As String = "", Optional Back3 As String = "", Optional Back4 As String = "", Optional Axis1 As String = "", Optional Axis2 As String = "", Optional Axis3 As String = "", Optional Axis4 As String = "", Optional PivotCheck As Boolean = False, Optional PtShName As String = "", Optional PtName As String = "", Optional PtDataFieldFrontName As String = "", Optional PtDataFieldBackName As String = "", Optional PtGrandTotal As Boolean = False, Optional PtSmartSort As Boolean = False, Optional ByVal PtAxisBool As Boolean = False)
        ' Every COM reference is declared here as Nothing so the Finally block can pass each one
        ' to VELBENO_COM.Release, whether or not execution reached the point where it is assigned
        ' before an exception was raised.
        Dim xlapp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlBook As Excel.Workbook = Nothing
        Dim xlNames As Object = Nothing
        Dim xlSheet As Excel.Worksheet = Nothing
        Dim xlChart As Excel.Chart = Nothing
        Dim oShapes As Excel.Shapes = Nothing
        Dim oShape As Excel.Shape = Nothing
        Dim xlChartArea As Excel.ChartArea = Nothing
        Dim xlPlotArea As Excel.PlotArea = Nothing
        Dim xlNm As Excel.Names = Nothing
        Dim xlPts As Excel.Points = Nothing
        Dim xlPt As Excel.Point = Nothing
        Dim xlSer As Excel.Series = Nothing
        Dim xlSers As Excel.SeriesCollection = Nothing
        Dim xlNmLow As Excel.Name = Nothing
        Dim xlNmAxisDataSource As Excel.Name = Nothing
        Dim xlNmVL0F As Excel.Name = Nothing
        Dim xlNmBackDataSourceRef As Excel.Name = Nothing
        Dim xlNmFrontDataSourceRef As Excel.Name = Nothing
        Dim XlNmStyleB As Excel.Name = Nothing
        Dim xlNmSizeCtrl As Excel.Name = Nothing
        Dim xlNmScaleMin As Excel.Name = Nothing
        Dim xlNmScaleMax As Excel.Name = Nothing
        Dim xlNmScaleMinEdit As Excel.Name = Nothing
        Dim xlNmScaleMaxEdit As Excel.Name = Nothing
        Dim xlHighC As Excel.Name = Nothing
        Dim xlHighA As Excel.Name = Nothing
        Dim xlHighR As Excel.Name = Nothing
        Dim xlHighG As Excel.Name = Nothing
        Dim xlHighB As Excel.Name = Nothing
        Dim xlHighP As Excel.Name = Nothing
        Dim XlNmStyleF As Excel.Name = Nothing
        Dim xlNmHigh As Excel.Name = Nothing
        Dim xlNmVL0B As Excel.Name = Nothing
        Dim XlNmMin As Excel.Name = Nothing
        Dim XlNmMax As Excel.Name = Nothing
        Dim xlNmAxisCategories As Excel.Name = Nothing
        Dim rng As Excel.Range = Nothing
        Dim xlRgStyleChartA As Excel.Range = Nothing
        Dim xlRgStyleChartR As Excel.Range = Nothing
        Dim xlRgStyleChartG As Excel.Range = Nothing
        Dim xlRgStyleChartBl As Excel.Range = Nothing
        Dim xlRgStyleChartP As Excel.Range = Nothing
        Dim rngHighA As Excel.Range = Nothing
        Dim rngHighR As Excel.Range = Nothing
        Dim rngHighG As Excel.Range = Nothing
        Dim rngHighB As Excel.Range = Nothing
        Dim rngHighP As Excel.Range = Nothing
        Dim xlhigha2 As Excel.Name = Nothing
        Dim xlhighr2 As Excel.Name = Nothing
        Dim xlhighg2 As Excel.Name = Nothing
        Dim xlhighb2 As Excel.Name = Nothing
        Dim xlhighla2 As Excel.Name = Nothing
        Dim xlhighls2 As Excel.Name = Nothing
        Dim xlRgStyleChartA2 As Excel.Range = Nothing
        Dim xlRgStyleChartR2 As Excel.Range = Nothing
        Dim xlRgStyleChartG2 As Excel.Range = Nothing
        Dim xlRgStyleChartB2 As Excel.Range = Nothing
        Dim xlRgStyleChartLa2 As Excel.Range = Nothing
        Dim xlRgStyleChartLs2 As Excel.Range = Nothing
        Dim rngHighA2 As Excel.Range = Nothing
        Dim rngHighR2 As Excel.Range = Nothing
        Dim rngHighG2 As Excel.Range = Nothing
        Dim rngHighB2 As Excel.Range = Nothing
        Dim rngHighLa2 As Excel.Range = Nothing
        Dim rngHighLs2 As Excel.Range = Nothing
        Dim rngCell As Excel.Range = Nothing
        Dim rngFormatCell As Excel.Range = Nothing
        Dim rngStyle As Excel.Range = Nothing
        Dim rngStyleFirst As Excel.Range = Nothing
        Dim rngStyleLast As Excel.Range = Nothing
        Dim xlRefSheet As Excel.Worksheet = Nothing
        Dim rngColAxisW As Excel.Range = Nothing
        Dim rngColAxisX As Excel.Range = Nothing
        Dim rngColAxisY As Excel.Range = Nothing
        Dim rngColAxisZ As Excel.Range = Nothing
        Dim rngHighValB As Excel.Range = Nothing
        Dim rngHighValG As Excel.Range = Nothing
        Dim rngHighValR As Excel.Range = Nothing
        Dim rngHighValA As Excel.Range = Nothing
        Dim rngHighValP As Excel.Range = Nothing
        Dim xlSrCtrl As Excel.Series = Nothing
        Dim rngFront1 As Excel.Range = Nothing
        Dim rngFront2 As Excel.Range = Nothing
        Dim rngFront3 As Excel.Range = Nothing
        Dim rngFront4 As Excel.Range = Nothing
        Dim rngBack1 As Excel.Range = Nothing
        Dim rngBack2 As Excel.Range = Nothing
        Dim rngBack3 As Excel.Range = Nothing
        Dim rngBack4 As Excel.Range = Nothing
        Dim rngAxis1 As Excel.Range = Nothing
        Dim rngAxis2 As Excel.Range = Nothing
        Dim rngAxis3 As Excel.Range = Nothing
        Dim rngAxis4 As Excel.Range = Nothing
        Dim rngColF1 As Excel.Range = Nothing
        Dim rngColF2 As Excel.Range = Nothing
        Dim rngColF3 As Excel.Range = Nothing
        Dim rngColF4 As Excel.Range = Nothing
        Dim rngColB1 As Excel.Range = Nothing
        Dim rngColB2 As Excel.Range = Nothing
        Dim rngColB3 As Excel.Range = Nothing
        Dim rngColB4 As Excel.Range = Nothing
        Dim rngColAxis1 As Excel.Range = Nothing
        Dim rngColAxis2 As Excel.Range = Nothing
        Dim rngColAxis3 As Excel.Range = Nothing
        Dim rngColAxis4 As Excel.Range = Nothing
        Dim rngColAll As Excel.Range = Nothing
        Dim xlAxisX As Excel.Axis = Nothing
        Dim xlLb As Excel.DataLabel = Nothing
        Dim xlLbs As Excel.DataLabels = Nothing
        Dim xlNmLabelRF As Excel.Name = Nothing
        Dim xlNmLabelPF As Excel.Name = Nothing
        Dim xlNmFrontDataSource As Excel.Name = Nothing
        Dim xlNmLabelRB As Excel.Name = Nothing
        Dim xlNmLabelPB As Excel.Name = Nothing
        Dim xlNmBackDataSource As Excel.Name = Nothing
        Dim XlNmDiff As Excel.Name = Nothing
        Dim xlNmAxisDataSourceRef As Excel.Name = Nothing
        Dim ChtHeightFront As Double = VELBENO_Language.ChtSizeFront
        Dim ChtHeightBack As Double = VELBENO_Language.ChtSizeBack
        ' The BEG and END entries are logged outside the Using block, so END is written only after
        ' the performance scope has been disposed, and only if nothing escaped that scope.
        Log.InfoExtended("BEG", NameOf(RefreshChartDataFOOTBALLVERTICAL))
        ' The whole refresh runs inside this VELBENO_PerformanceBoost scope, including the Finally
        ' cleanup. Its Dispose runs when the block ends, also after an error has been caught and
        ' logged below.
        Using New VELBENO_PerformanceBoost(xlapp)
            Try
                xlBook = xlapp.ActiveWorkbook
                ' The calculation sheet is found by its language-specific name. If the active
                ' workbook has no such sheet, the lookup raises and the outer Catch logs the error
                ' before anything on the chart has changed.
                xlSheet = CType(xlBook.Worksheets(VELBENO_Language.CalcSheetName), Excel.Worksheet)
                xlNm = xlBook.Names
                'Reference Worksheets and work around Chart object causing Excel Crash

                xlChart = paramChart
                xlChartArea = xlChart.ChartArea
                xlPlotArea = xlChart.PlotArea
                oShapes = xlChart.Shapes

                ' This series collection is walked in three later passes: one for the 'Axis'
                ' series, one for the points of the difference series together with the
                ' 'SizeControl' series, and one for the label series.
                xlSers = CType(xlChart.SeriesCollection(), Excel.SeriesCollection)

                Dim Chartname As String
                ' Only the first shape inside the chart is examined, because its name carries the
                ' chart's base name. Exit Try jumps straight to the Finally block, so no data or
                ' formatting is changed.
                If Not oShapes.Item(1) Is Nothing Then
                    oShape = oShapes.Item(1)
                Else
                    Exit Try
                End If

                ' A chart whose first shape name lacks the chart prefix is left as it is, and only
                ' the cleanup runs. The name must contain at least two underscores followed by a
                ' '#'.
                If Left$(oShape.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                    Dim IposCht As Integer
                    ' Worked example: with underscores at zero-based indices 3 and 5 and '#' at
                    ' index 8, IposCht is 5, EposCht is 8 and lenCht is 8 - 5 - 1 = 2. Mid then
                    ' starts at one-based position 7 and returns the two characters between the
                    ' second underscore and '#'. Left(name, 8) keeps everything before '#'.
                    IposCht = oShape.Name.IndexOf("_", oShape.Name.IndexOf("_") + 1)
                    Dim EposCht As Integer
                    EposCht = oShape.Name.IndexOf("#")
                    Dim lenCht As Integer
                    lenCht = EposCht - IposCht - 1
                    Dim ChartNo As String
                    ChartNo = Mid$(oShape.Name, IposCht + 2, lenCht)
                    Dim ChartnameNofix As String
                    ChartnameNofix = Left(oShape.Name, EposCht)
                    ' Replace with count -1 and binary comparison swaps every case-sensitive
                    ' occurrence of the chart prefix for the general prefix. The result is the
                    ' stem of the data, label, scale and highlight names below, while
                    ' ChartnameNofix itself names the style range.
                    Chartname = Replace(ChartnameNofix, VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1, CompareMethod.Binary)

                    'Get the postfix of the chart
                    Right(Left(oShape.Name, EposCht + 2), 1)

                    'Correct Initial Chart Size
                    ChtHeightFront = ReturnInitialChartSizeCorrection(xlChart)
                    ' Both bar heights take the same corrected value. They are only used in the
                    ' final ChangeChartSize call at the end of this branch.
                    ChtHeightBack = ChtHeightFront

                    ' Column letters on the calculation sheet, offset from CalcSheetFirstColumn.
                    ' Col holds the difference and Col1, one column to its left, the axis display
                    ' flags. Col2 and Col3 hold front and back input and Col4 the axis text. Col5
                    ' and Col6 hold low and high, Col7 the displayed axis text, and Col8 and Col9
                    ' the zero-filled low and high. Col10, Col11 and Col12 hold the front label
                    ' selector, positions and values, and Col13, Col14 and Col15 the same for the
                    ' back labels.
                    Dim Col As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn)
                    Dim Col1 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn - 1)
                    Dim Col2 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 1)
                    Dim Col3 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 2)
                    Dim Col4 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 3)
                    Dim Col5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 4)
                    Dim Col6 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 5)
                    Dim Col7 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 6)
                    Dim Col8 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 7)
                    Dim Col9 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 8)
                    Dim Col10 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 9)
                    Dim Col11 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 10)
                    Dim Col12 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 11)
                    Dim Col13 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 12)
                    Dim Col14 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 13)
                    Dim Col15 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 14)

                    Dim ColVL As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 24)
                    Dim ColVL0 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 25)
                    Dim ColMin1 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 26)
                    Dim ColMax1 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 27)
                    ' Columns +28 to +33 receive the per-row fill settings for the names ending C,
                    ' A, R, G, B and P, in that order. Columns +40 to +45 receive the line
                    ' settings for BF_A, BF_R, BF_G, BF_B, BF_LP and BF_LS. The repointing near
                    ' the end of the method follows this same mapping.
                    Dim ColMinEdit1 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 28)
                    Dim ColMaxEdit1 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 29)
                    Dim ColHighC1 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 30)
                    Dim ColHighA1 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 31)
                    Dim ColHighR1 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 32)
                    Dim ColHighG1 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 33)
                    Dim ColHighA12 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 40)
                    Dim ColHighR12 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 41)
                    Dim ColHighG12 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 42)
                    Dim ColHighB12 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 43)
                    Dim ColHighP12 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 44)
                    Dim ColHighLa12 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 45)

                    ' The name strings are built by appending fixed suffixes to Chartname. The
                    ' highlight names extend the _DATA_DIFF name, and the style name is the shape
                    ' name up to '#', left unchanged.
                    Dim ColAxis As String = Chartname & "_DATA_AXIS_INPUT"
                    Dim ColMin As String = Chartname & "_DATA_LOW_INPUT"
                    Dim ColMax As String = Chartname & "_DATA_HIGH_INPUT"
                    Dim ColMinPT As String = Chartname & "_DATA_LOW_INPUT_PT"
                    Dim ColMaxPT As String = Chartname & "_DATA_HIGH_INPUT_PT"
                    Dim ColMinReZero As String = Chartname & "_DATA_LOW"
                    Dim ColMaxReZero As String = Chartname & "_DATA_HIGH"
                    Dim ColDiff As String = Chartname & "_DATA_DIFF"
                    Dim ColVL0F As String = Chartname & "_VL0_F"
                    Dim ColVL0B As String = Chartname & "_VL0_B"
                    Dim ColAxisData As String = Chartname & "_DATA_AXIS"
                    Dim ColAxisCheck As String = Chartname & "_DATA_AXIS_CHECK"
                    Dim ColFrontLabelSwitch As String = Chartname & "_LAB_FRONT_SWITCH"
                    Dim ColFrontLabelPosition As String = Chartname & "_LAB_FRONT_POS"
                    Dim ColFrontLabelValue As String = Chartname & "_LAB_FRONT_VAL"
                    Dim ColBackLabelSwitch As String = Chartname & "_LAB_BACK_SWITCH"
                    Dim ColBackLabelPosition As String = Chartname & "_LAB_BACK_POS"
                    Dim ColBackLabelValue As String = Chartname & "_LAB_BACK_VAL"
                    Dim ColScaleMin As String = Chartname & "_DATA_SCALE_MIN"
                    Dim ColScaleMax As String = Chartname & "_DATA_SCALE_MAX"
                    Dim ColScaleMinEdit As String = Chartname & "_DATA_SCALE_MIN_EDIT"
                    Dim ColScaleMaxEdit As String = Chartname & "_DATA_SCALE_MAX_EDIT"
                    Dim ColHighC As String = ColDiff & "_HIGHLIGHT_C"
                    Dim ColHighA As String = ColDiff & "_HIGHLIGHT_A"
                    Dim ColHighR As String = ColDiff & "_HIGHLIGHT_R"
                    Dim ColHighG As String = ColDiff & "_HIGHLIGHT_G"
                    Dim ColHighB As String = ColDiff & "_HIGHLIGHT_B"
                    Dim ColHighP As String = ColDiff & "_HIGHLIGHT_P"
                    Dim ColHighA2 As String = ColDiff & "_HIGHLIGHT_BF_A"
                    Dim ColHighR2 As String = ColDiff & "_HIGHLIGHT_BF_R"
                    Dim ColHighG2 As String = ColDiff & "_HIGHLIGHT_BF_G"
                    Dim ColHighB2 As String = ColDiff & "_HIGHLIGHT_BF_B"
                    Dim ColHighLa2 As String = ColDiff & "_HIGHLIGHT_BF_LP"
                    Dim ColHighLs2 As String = ColDiff & "_HIGHLIGHT_BF_LS"
                    Dim ColStyleChartF As String = ChartnameNofix

                    'test if Chart has axis or not
                    Dim axistest As Boolean

                    ' The axis test needs both the axis data name and the axis check name. If
                    ' either is missing, Names.Item raises, and here that only means the chart was
                    ' built without a category axis.
                    Try
                        xlNmAxisDataSource = xlNm.Item(ColAxisData)
                        xlNmAxisDataSourceRef = xlNm.Item(ColAxisCheck)
                        axistest = True
                    Catch ex As Exception
                        axistest = False
                    End Try

                    ' For pivot data, PtAxisBool forces the axis path on even when the axis names
                    ' were not found. In that case the _DATA_AXIS_INPUT lookup below must still
                    ' succeed, or the run stops in the outer Catch.
                    If PivotCheck Then
                        If PtAxisBool Then
                            axistest = True
                        End If
                    End If

                    If axistest = True Then
                        xlNmAxisCategories = xlNm.Item(ColAxis)
                    End If
                    ' These lookups have no guard. Each name must exist for this chart, or
                    ' Names.Item raises and the run ends in the outer Catch before anything has
                    ' been written to the sheet.
                    XlNmMin = xlNm.Item(ColMin)
                    XlNmMax = xlNm.Item(ColMax)
                    xlNmLow = xlNm.Item(ColMinReZero)
                    xlNmHigh = xlNm.Item(ColMaxReZero)
                    XlNmDiff = xlNm.Item(ColDiff)
                    xlNmVL0F = xlNm.Item(ColVL0F)
                    xlNmVL0B = xlNm.Item(ColVL0B)

                    If axistest = True Then
                        xlNmAxisDataSource = xlNm.Item(ColAxisData)
                    End If

                    xlNmLabelRF = xlNm.Item(ColFrontLabelSwitch)
                    xlNmLabelPF = xlNm.Item(ColFrontLabelPosition)
                    xlNmFrontDataSource = xlNm.Item(ColFrontLabelValue)
                    xlNmLabelRB = xlNm.Item(ColBackLabelSwitch)
                    xlNmLabelPB = xlNm.Item(ColBackLabelPosition)
                    xlNmBackDataSource = xlNm.Item(ColBackLabelValue)
                    xlNmScaleMin = xlNm.Item(ColScaleMin)
                    xlNmScaleMax = xlNm.Item(ColScaleMax)
                    xlNmScaleMinEdit = xlNm.Item(ColScaleMinEdit)
                    xlNmScaleMaxEdit = xlNm.Item(ColScaleMaxEdit)
                    xlHighC = xlNm.Item(ColHighC)
                    xlHighA = xlNm.Item(ColHighA)
                    xlHighR = xlNm.Item(ColHighR)
                    xlHighG = xlNm.Item(ColHighG)
                    xlHighB = xlNm.Item(ColHighB)
                    xlHighP = xlNm.Item(ColHighP)
                    xlhigha2 = xlNm.Item(ColHighA2)
                    xlhighr2 = xlNm.Item(ColHighR2)
                    xlhighg2 = xlNm.Item(ColHighG2)
                    xlhighb2 = xlNm.Item(ColHighB2)
                    xlhighla2 = xlNm.Item(ColHighLa2)
                    xlhighls2 = xlNm.Item(ColHighLs2)
                    XlNmStyleF = xlNm.Item(ColStyleChartF)

                    ' r1 is the number of rows the chart had before this run. It must be read
                    ' here, before _DATA_LOW is repointed further down. It marks the last old row,
                    ' which is the template for new rows and the boundary between rows that keep
                    ' their formatting and rows that get new formatting.
                    rng = xlNmLow.RefersToRange
                    Dim r1 As Integer = rng.Count

                    xlRgStyleChartA = xlHighA.RefersToRange
                    xlRgStyleChartR = xlHighR.RefersToRange
                    xlRgStyleChartG = xlHighG.RefersToRange
                    xlRgStyleChartBl = xlHighB.RefersToRange
                    xlRgStyleChartP = xlHighP.RefersToRange

                    ' The template fill settings come from row r1 of each highlight range, so each
                    ' of these ranges needs at least r1 cells.
                    rngHighA = xlRgStyleChartA.Item(r1)
                    rngHighR = xlRgStyleChartR.Item(r1)
                    rngHighG = xlRgStyleChartG.Item(r1)
                    rngHighB = xlRgStyleChartBl.Item(r1)
                    rngHighP = xlRgStyleChartP.Item(r1)

                    ' Color.FromArgb takes alpha, red, green and blue values from 0 to 255. A cell
                    ' holding a number outside that range raises ArgumentException, and an empty
                    ' cell becomes 0 through CInt.
                    Dim rngcolor As System.Drawing.Color = System.Drawing.Color.FromArgb(CInt(rngHighA.Value), CInt(rngHighR.Value), CInt(rngHighG.Value), CInt(rngHighB.Value))

                    ' q1 keeps the raw pattern number. It decides the fill branch when the new
                    ' points are formatted: 0 gives a solid colour, 1 a solid white fill, and any
                    ' other value a pattern.
                    Dim q1 As Integer
                    q1 = CInt(rngHighP.Value)
                    Dim patternFrontLine As MsoPatternType
                    patternFrontLine = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(q1)

                    xlRgStyleChartA2 = xlhigha2.RefersToRange
                    xlRgStyleChartR2 = xlhighr2.RefersToRange
                    xlRgStyleChartG2 = xlhighg2.RefersToRange
                    xlRgStyleChartB2 = xlhighb2.RefersToRange
                    xlRgStyleChartLa2 = xlhighla2.RefersToRange
                    xlRgStyleChartLs2 = xlhighls2.RefersToRange

                    ' The line settings are read from the same template row r1. q2 and q3 are
                    ' written to the new rows as raw numbers, while their translated dash style
                    ' and line style are applied to the new points.
                    rngHighA2 = xlRgStyleChartA2.Item(r1)
                    rngHighR2 = xlRgStyleChartR2.Item(r1)
                    rngHighG2 = xlRgStyleChartG2.Item(r1)
                    rngHighB2 = xlRgStyleChartB2.Item(r1)
                    rngHighLa2 = xlRgStyleChartLa2.Item(r1)
                    rngHighLs2 = xlRgStyleChartLs2.Item(r1)

                    Dim rngcolor2 As System.Drawing.Color = System.Drawing.Color.FromArgb(CInt(rngHighA2.Value), CInt(rngHighR2.Value), CInt(rngHighG2.Value), CInt(rngHighB2.Value))

                    Dim q2 As Integer
                    q2 = CInt(rngHighLa2.Value)
                    Dim patternFrontLine2 As MsoLineDashStyle
                    patternFrontLine2 = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(q2)

                    Dim q3 As Integer
                    q3 = CInt(rngHighLs2.Value)
                    Dim patternFrontLine3 As MsoLineStyle
                    patternFrontLine3 = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(q3)

                    ' Each non-empty address string is resolved with Application.Range. An address
                    ' without a sheet part refers to the active sheet, and an address that cannot
                    ' be resolved raises into the outer Catch.
                    If Front1 <> "" Then
                        rngFront1 = xlapp.Range(Front1)
                    End If

                    If Front2 <> "" Then
                        rngFront2 = xlapp.Range(Front2)
                    End If

                    If Front3 <> "" Then
                        rngFront3 = xlapp.Range(Front3)
                    End If

                    If Front4 <> "" Then
                        rngFront4 = xlapp.Range(Front4)
                    End If

                    If Back1 <> "" Then
                        rngBack1 = xlapp.Range(Back1)

                    End If
                    If Back2 <> "" Then
                        rngBack2 = xlapp.Range(Back2)

                    End If
                    If Back3 <> "" Then
                        rngBack3 = xlapp.Range(Back3)

                    End If
                    If Back4 <> "" Then
                        rngBack4 = xlapp.Range(Back4)

                    End If

                    If Axis1 <> "" Then
                        rngAxis1 = xlapp.Range(Axis1)
                    End If

                    If Axis2 <> "" Then
                        rngAxis2 = xlapp.Range(Axis2)
                    End If

                    If Axis3 <> "" Then
                        rngAxis3 = xlapp.Range(Axis3)
                    End If

                    If Axis4 <> "" Then
                        rngAxis4 = xlapp.Range(Axis4)
                    End If

                    ' The per-side counts add up the cells of the given ranges. For example,
                    ' Front1 with 5 cells and Front2 with 3 cells give cellCount 8, and those 8
                    ' cells are listed in that order.
                    Dim cellCount As Integer = 0

                    If Front1 <> "" Then
                        rngColF1 = rngFront1.Cells
                        cellCount = rngColF1.Count
                    End If
                    If Front2 <> "" Then
                        rngColF2 = rngFront2.Cells
                        cellCount = cellCount + rngColF2.Count
                    End If
                    If Front3 <> "" Then
                        rngColF3 = rngFront3.Cells
                        cellCount = cellCount + rngColF3.Count
                    End If
                    If Front4 <> "" Then
                        rngColF4 = rngFront4.Cells
                        cellCount = cellCount + rngColF4.Count
                    End If

                    Dim cellCountBack As Integer = 0

                    If Back1 <> "" Then

                        rngColB1 = rngBack1.Cells
                        cellCountBack = cellCountBack + rngColB1.Count
                    End If
                    If Back2 <> "" Then

                        rngColB2 = rngBack2.Cells
                        cellCountBack = cellCountBack + rngColB2.Count
                    End If
                    If Back3 <> "" Then

                        rngColB3 = rngBack3.Cells
                        cellCountBack = cellCountBack + rngColB3.Count
                    End If
                    If Back4 <> "" Then

                        rngColB4 = rngBack4.Cells
                        cellCountBack = cellCountBack + rngColB4.Count
                    End If

                    Dim cellCountAxis As Integer = 0

                    If Axis1 <> "" Then
                        rngColAxis1 = rngAxis1.Cells
                        cellCountAxis = cellCountAxis + rngColAxis1.Count
                    End If
                    If Axis2 <> "" Then
                        rngColAxis2 = rngAxis2.Cells
                        cellCountAxis = cellCountAxis + rngColAxis2.Count
                    End If
                    If Axis3 <> "" Then
                        rngColAxis3 = rngAxis3.Cells
                        cellCountAxis = cellCountAxis + rngColAxis3.Count
                    End If
                    If Axis4 <> "" Then
                        rngColAxis4 = rngAxis4.Cells
                        cellCountAxis = cellCountAxis + rngColAxis4.Count
                    End If

                    ' PResultsF and PResultsB hold the pivot values and PNamesX the category
                    ' names. In range mode these lists stay empty.
                    Dim PResultsF As New List(Of Object)
                    Dim PResultsB As New List(Of Object)
                    Dim PNamesX As New List(Of Object)

                    Dim CollF As New List(Of VELBENO_DataConnector.DataItem)
                    Dim CollB As New List(Of VELBENO_DataConnector.DataItem)
                    ' Pivot mode replaces the range counts with the number of items read for each
                    ' field. The axis labels come from the item names of the front field, or from
                    ' the back field when no front field is named.
                    If PivotCheck Then
                        If PtDataFieldFrontName <> "" Then
                            CollF = VELBENO_DataConnector.ReadPivotData(PtShName, PtName, PtDataFieldFrontName, PtGrandTotal, PtSmartSort)
                        End If
                        If PtDataFieldBackName <> "" Then
                            CollB = VELBENO_DataConnector.ReadPivotData(PtShName, PtName, PtDataFieldBackName, PtGrandTotal, PtSmartSort)
                        End If
                        If PtDataFieldFrontName <> "" Then
                            For Each item As VELBENO_DataConnector.DataItem In CollF
                                PResultsF.Add(item.Value)
                            Next
                        End If
                        If PtDataFieldBackName <> "" Then
                            For Each item As VELBENO_DataConnector.DataItem In CollB
                                PResultsB.Add(item.Value)
                            Next
                        End If

                        If PtDataFieldFrontName <> "" Then
                            For Each itemX As VELBENO_DataConnector.DataItem In CollF
                                PNamesX.Add(itemX.Name)
                            Next
                        ElseIf PtDataFieldBackName <> "" Then
                            For Each itemX As VELBENO_DataConnector.DataItem In CollB
                                PNamesX.Add(itemX.Name)
                            Next
                        End If
                        cellCount = CollF.Count
                        cellCountBack = CollB.Count
                        ' The axis row count is the longer of the two value lists. For example, 7
                        ' front items and 5 back items give 7 axis rows.
                        cellCountAxis = Math.Max(PResultsF.Count, PResultsB.Count)

                    End If
                    ' The style range encloses the data block. x is the row of its first cell and
                    ' data rows start at x+1. Its first and last cells are not data rows, which is
                    ' why styleRowCount subtracts 2.
                    rngStyle = XlNmStyleF.RefersToRange
                    rngStyleFirst = rngStyle.Item(1)
                    Dim x As Integer
                    x = rngStyleFirst.Row

                    rngStyleLast = rngStyle.Item(rngStyle.Count)

                    Dim maxcellinput As Integer
                    ' maxcellinput is the largest of the three counts. The sheet block, the 'Axis'
                    ' series span, the 'SizeControl' series and RePositionVL all use it.
                    maxcellinput = Math.Max(cellCountAxis, Math.Max(cellCount, cellCountBack))
                    Dim styleRowCount As Integer = rngStyle.Count - 2
                    ' Inserting whole rows at the last style cell pushes that cell down, so each
                    ' new row lands inside the block and ranges that span the block grow with it.
                    ' Example: a style range of 10 cells holds 8 data rows, and 11 inputs insert 3
                    ' rows.
                    If maxcellinput > styleRowCount Then

                        For i As Integer = maxcellinput - styleRowCount To 1 Step -1
                            rngStyleLast.EntireRow.Insert()
                        Next
                    Else

                        ' Surplus rows are cleared, not deleted, so the block keeps its height.
                        ' With 8 data rows and 5 inputs, the three rows just above the last style
                        ' cell are wiped across the full sheet width, contents and formats alike.
                        For i As Integer = styleRowCount - maxcellinput To 1 Step -1
                            rngStyleLast.Offset(-i, 0).EntireRow.Clear()
                        Next
                    End If

                    ' Called after the block has been resized, with the new row count.
                    VELBENO_ChartsMisc.VELBENO_VarianceLine.RePositionVL(xlChart, maxcellinput)

                    ' One fully qualified reference per front cell, in the order Front1 to Front4.
                    ' The sheet name is always quoted and any apostrophe doubled, so a sheet named
                    ' Q1's gives 'Q1''s'!$B$3. With a count of 0 the array is empty and the loops
                    ' below do nothing.
                    Dim RngFormulaF(cellCount - 1) As String
                    Dim count As Integer = 1

                    If Front1 <> "" Then
                        For i As Integer = 1 To rngColF1.Count
                            rngColAll = rngFront1(i)
                            xlRefSheet = rngColAll.Worksheet
                            Dim rngFormulaSheetF As String = xlRefSheet.Name
                            RngFormulaF(count - 1) = "'" & rngFormulaSheetF.Replace("'", "''") & "'!" & rngColAll.Address
                            count += 1
                            rngColAll = Nothing
                            xlRefSheet = Nothing
                        Next i
                    End If
                    If Front2 <> "" Then
                        For i As Integer = 1 To rngColF2.Count
                            rngColAll = rngFront2(i)
                            xlRefSheet = rngColAll.Worksheet
                            Dim rngFormulaSheetF As String = xlRefSheet.Name
                            RngFormulaF(count - 1) = "'" & rngFormulaSheetF.Replace("'", "''") & "'!" & rngColAll.Address
                            count += 1
                            rngColAll = Nothing
                            xlRefSheet = Nothing
                        Next i
                    End If
                    If Front3 <> "" Then
                        For i As Integer = 1 To rngColF3.Count
                            rngColAll = rngFront3(i)
                            xlRefSheet = rngColAll.Worksheet
                            Dim rngFormulaSheetF As String = xlRefSheet.Name
                            RngFormulaF(count - 1) = "'" & rngFormulaSheetF.Replace("'", "''") & "'!" & rngColAll.Address
                            count += 1
                            rngColAll = Nothing
                            xlRefSheet = Nothing
                        Next i
                    End If
                    If Front4 <> "" Then
                        For i As Integer = 1 To rngColF4.Count
                            rngColAll = rngFront4(i)
                            xlRefSheet = rngColAll.Worksheet
                            Dim rngFormulaSheetF As String = xlRefSheet.Name
                            RngFormulaF(count - 1) = "'" & rngFormulaSheetF.Replace("'", "''") & "'!" & rngColAll.Address
                            count += 1
                            rngColAll = Nothing
                            xlRefSheet = Nothing
                        Next i
                    End If

                    ' The back cells follow the same pattern into RngFormulaB, using count2 as the
                    ' running position.
                    Dim RngFormulaB(cellCountBack - 1) As String
                    Dim count2 As Integer = 1
                    If Back1 <> "" Then
                        For i As Integer = 1 To rngColB1.Count
                            rngColAll = rngBack1(i)
                            xlRefSheet = rngColAll.Worksheet
                            Dim rngFormulaSheetB As String = xlRefSheet.Name
                            RngFormulaB(count2 - 1) = "'" & rngFormulaSheetB.Replace("'", "''") & "'!" & rngColAll.Address
                            count2 += 1
                            rngColAll = Nothing
                            xlRefSheet = Nothing
                        Next
                    End If

                    If Back2 <> "" Then
                        For i As Integer = 1 To rngColB2.Count
                            rngColAll = rngBack2(i)
                            xlRefSheet = rngColAll.Worksheet
                            Dim rngFormulaSheetB As String = xlRefSheet.Name
                            RngFormulaB(count2 - 1) = "'" & rngFormulaSheetB.Replace("'", "''") & "'!" & rngColAll.Address
                            count2 += 1
                            rngColAll = Nothing
                            xlRefSheet = Nothing
                        Next
                    End If

                    If Back3 <> "" Then
                        For i As Integer = 1 To rngColB3.Count
                            rngColAll = rngBack3(i)
                            xlRefSheet = rngColAll.Worksheet
                            Dim rngFormulaSheetB As String = xlRefSheet.Name
                            RngFormulaB(count2 - 1) = "'" & rngFormulaSheetB.Replace("'", "''") & "'!" & rngColAll.Address
                            count2 += 1
                            rngColAll = Nothing
                            xlRefSheet = Nothing
                        Next
                    End If

                    If Back4 <> "" Then
                        For i As Integer = 1 To rngColB4.Count
                            rngColAll = rngBack4(i)
                            xlRefSheet = rngColAll.Worksheet
                            Dim rngFormulaSheetB As String = xlRefSheet.Name
                            RngFormulaB(count2 - 1) = "'" & rngFormulaSheetB.Replace("'", "''") & "'!" & rngColAll.Address
                            count2 += 1
                            rngColAll = Nothing
                            xlRefSheet = Nothing
                        Next
                    End If

                    ' The axis cells follow the same pattern into RngFormulaAxis, using count3 as
                    ' the running position.
                    Dim RngFormulaAxis(cellCountAxis - 1) As String
                    Dim count3 As Integer = 1

                    If Axis1 <> "" Then
                        For i As Integer = 1 To rngColAxis1.Count
                            rngColAll = rngAxis1(i)
                            xlRefSheet = rngColAll.Worksheet
                            Dim rngFormulaSheetAxis As String = xlRefSheet.Name
                            RngFormulaAxis(count3 - 1) = "'" & rngFormulaSheetAxis.Replace("'", "''") & "'!" & rngColAll.Address
                            count3 += 1
                            rngColAll = Nothing
                            xlRefSheet = Nothing
                        Next
                    End If

                    If Axis2 <> "" Then
                        For i As Integer = 1 To rngColAxis2.Count
                            rngColAll = rngAxis2(i)
                            xlRefSheet = rngColAll.Worksheet
                            Dim rngFormulaSheetAxis As String = xlRefSheet.Name
                            RngFormulaAxis(count3 - 1) = "'" & rngFormulaSheetAxis.Replace("'", "''") & "'!" & rngColAll.Address
                            count3 += 1
                            rngColAll = Nothing
                            xlRefSheet = Nothing
                        Next
                    End If

                    If Axis3 <> "" Then
                        For i As Integer = 1 To rngColAxis3.Count
                            rngColAll = rngAxis3(i)
                            xlRefSheet = rngColAll.Worksheet
                            Dim rngFormulaSheetAxis As String = xlRefSheet.Name
                            RngFormulaAxis(count3 - 1) = "'" & rngFormulaSheetAxis.Replace("'", "''") & "'!" & rngColAll.Address
                            count3 += 1
                            rngColAll = Nothing
                            xlRefSheet = Nothing
                        Next
                    End If

                    If Axis4 <> "" Then
                        For i As Integer = 1 To rngColAxis4.Count
                            rngColAll = rngAxis4(i)
                            xlRefSheet = rngColAll.Worksheet
                            Dim rngFormulaSheetAxis As String = xlRefSheet.Name
                            RngFormulaAxis(count3 - 1) = "'" & rngFormulaSheetAxis.Replace("'", "''") & "'!" & rngColAll.Address
                            count3 += 1
                            rngColAll = Nothing
                            xlRefSheet = Nothing
                        Next
                    End If

                    ' Write Data
                    If PivotCheck Then
                        ' Pivot mode writes the item values as constants, one per row starting at
                        ' x+1, and repoints the input names to exactly those rows.
                        cellCount = CollF.Count
                        cellCountBack = CollB.Count
                        cellCountAxis = Math.Max(PResultsF.Count, PResultsB.Count)

                        If cellCount <> 0 Then

                            For i As Integer = 1 To cellCount
                                rngCell = xlSheet.Range(Col2 & (x + i))
                                rngCell.Value = PResultsF(i - 1)
                                rngCell = Nothing
                            Next

                            ' Col2 & x + 1 works because + binds tighter than &. With x = 10 and 4
                            ' items, the name refers to Col2 rows 11 to 14.
                            XlNmMin.RefersTo = xlSheet.Range(Col2 & x + 1 & ":" & Col2 & (x + cellCount))
                        End If
                        If cellCountBack <> 0 Then

                            For i As Integer = 1 To cellCountBack
                                rngCell = xlSheet.Range(Col3 & (x + i))
                                rngCell.Value = PResultsB(i - 1)
                                rngCell = Nothing
                            Next
                            XlNmMax.RefersTo = xlSheet.Range(Col3 & x + 1 & ":" & Col3 & (x + cellCountBack))
                        End If
                        ' Forcing axistest here makes the display-column pass below run for pivot
                        ' data. The PtAxisBool choice is restored before the category axis is
                        ' shown or removed.
                        axistest = True

                        ' The axis names go into Col4 as constants, in the order the pivot reader
                        ' returned them.
                        For i As Integer = 1 To cellCountAxis
                            rngCell = xlSheet.Range(Col4 & (x + i))
                            rngCell.Value = PNamesX(i - 1)
                            rngCell = Nothing
                        Next
                        If Not xlNmAxisCategories Is Nothing Then
                            xlNmAxisCategories.RefersTo = xlSheet.Range(Col4 & x + 1 & ":" & Col4 & (x + cellCountAxis))
                        End If
                    Else
                        ' Range mode writes formulas instead, so the block follows later edits to
                        ' the source cells. A blank or text source cell gives an empty string, and
                        ' any other value passes through.
                        For i As Integer = 1 To cellCount
                            rngCell = xlSheet.Range(Col2 & (x + i))
                            rngCell.Formula = "=IF(OR(ISBLANK(" & RngFormulaF(i - 1) & "),ISTEXT(" & RngFormulaF(i - 1) & ")),""""," & RngFormulaF(i - 1) & ")"
                            rngCell = Nothing
                        Next

                        XlNmMin.RefersTo = xlSheet.Range(Col2 & x + 1 & ":" & Col2 & (x + cellCount))

                        For i As Integer = 1 To cellCountBack
                            rngCell = xlSheet.Range(Col3 & (x + i))
                            rngCell.Formula = "=IF(OR(ISBLANK(" & RngFormulaB(i - 1) & "),ISTEXT(" & RngFormulaB(i - 1) & ")),""""," & RngFormulaB(i - 1) & ")"
                            rngCell = Nothing
                        Next

                        XlNmMax.RefersTo = xlSheet.Range(Col3 & x + 1 & ":" & Col3 & (x + cellCountBack))

                        For i As Integer = 1 To cellCountAxis
                            rngCell = xlSheet.Range(Col4 & (x + i))
                            ' The axis text uses a single space for a blank source cell, so the
                            ' category label cell is never empty. Text in the source cell is kept
                            ' as it is.
                            rngCell.Formula = "=IF(ISBLANK(" & RngFormulaAxis(i - 1) & "),"" ""," & RngFormulaAxis(i - 1) & ")"
                            rngCell = Nothing
                        Next

                        If Not xlNmAxisCategories Is Nothing Then
                            xlNmAxisCategories.RefersTo = xlSheet.Range(Col4 & x + 1 & ":" & Col4 & (x + cellCountAxis))
                        End If
                    End If

                    ' Low column (Col5): the front value, but only when both the front and the
                    ' back of the row are filled and not text. Otherwise it is an empty string, so
                    ' a half-filled row drops out of both low and high.
                    For i As Integer = 1 To cellCount

                        rngColAxisW = xlSheet.Range(Col2 & (x + i))
                        rngColAxisX = xlSheet.Range(Col3 & (x + i))
                        rngCell = xlSheet.Range(Col5 & (x + i))

                        rngCell.Formula = "=IF(OR(ISBLANK(" & rngColAxisW.Address & "),ISTEXT(" & rngColAxisW.Address & ")," &
                            "ISBLANK(" & rngColAxisX.Address & "),ISTEXT(" & rngColAxisX.Address & "))," &
                        """""," & rngColAxisW.Address & ")"

                        rngCell = Nothing
                        rngColAxisX = Nothing
                        rngColAxisW = Nothing

                    Next

                    xlNmLow.RefersTo = xlSheet.Range(Col5 & x + 1 & ":" & Col5 & (x + cellCount))

                    ' High column (Col6): the back value, under the same test that both sides of
                    ' the row are filled.
                    For i As Integer = 1 To cellCountBack

                        rngColAxisW = xlSheet.Range(Col2 & (x + i))
                        rngColAxisX = xlSheet.Range(Col3 & (x + i))
                        rngCell = xlSheet.Range(Col6 & (x + i))

                        rngCell.Formula = "=IF(OR(ISBLANK(" & rngColAxisX.Address & "),ISTEXT(" & rngColAxisX.Address & ")," &
                        "ISBLANK(" & rngColAxisW.Address & "),ISTEXT(" & rngColAxisW.Address & "))," &
                    """""," & rngColAxisX.Address & ")"

                        rngCell = Nothing
                        rngColAxisX = Nothing
                        rngColAxisW = Nothing

                    Next

                    xlNmHigh.RefersTo = xlSheet.Range(Col6 & x + 1 & ":" & Col6 & (x + cellCountBack))

                    ' Difference column (Col): high minus low, never below 0. Example: low 40 and
                    ' high 55 give 15, while low 60 and high 55 give 0.
                    For i As Integer = 1 To cellCount

                        rngColAxisW = xlSheet.Range(Col5 & (x + i))
                        rngColAxisX = xlSheet.Range(Col6 & (x + i))
                        rngCell = xlSheet.Range(Col & (x + i))

                        rngCell.Formula = "=IF((" & rngColAxisX.Address & "-" & rngColAxisW.Address & ")<0,0," & rngColAxisX.Address & "-" & rngColAxisW.Address & ")"

                        rngCell = Nothing
                        rngColAxisW = Nothing
                        rngColAxisX = Nothing
                    Next

                    XlNmDiff.RefersTo = xlSheet.Range(Col & x + 1 & ":" & Col & (x + cellCount))

                    ' The axis display column (Col7) shows the axis text unless the row's flag in
                    ' Col1 is 0, in which case the label is empty.
                    If axistest Then
                        If PivotCheck Then
                            ' Pivot data sets every flag back to 1 on each refresh, so no axis
                            ' label stays hidden from one pivot refresh to the next.
                            For i As Integer = cellCountAxis To 1 Step -1
                                rngColAxisZ = xlSheet.Range(Col1 & (x + i))
                                rngColAxisZ.Value = 1
                                rngColAxisZ = Nothing
                            Next

                            For i As Integer = 1 To cellCountAxis
                                rngColAxisZ = xlSheet.Range(Col1 & (x + i))
                                rngColAxisW = xlSheet.Range(Col4 & (x + i))
                                rngCell = xlSheet.Range(Col7 & (x + i))

                                rngCell.Formula = "=IF(" & rngColAxisZ.Address & "=0,"""",IF(ISBLANK(" & rngColAxisW.Address & "),"" ""," & rngColAxisW.Address & "))"

                                rngCell = Nothing
                                rngColAxisW = Nothing
                                rngColAxisZ = Nothing
                            Next

                            If Not xlNmAxisDataSource Is Nothing Then
                                xlNmAxisDataSource.RefersTo = xlSheet.Range(Col7 & x + 1 & ":" & Col7 & (x + cellCountAxis))
                            End If
                            If Not xlNmAxisDataSourceRef Is Nothing Then
                                xlNmAxisDataSourceRef.RefersTo = xlSheet.Range(Col1 & x + 1 & ":" & Col1 & (x + cellCountAxis))
                            End If
                        Else
                            ' Only rows beyond the rows the axis check name covered before get
                            ' the display flag 1. Existing rows keep the flag already in Col1, so
                            ' a row set to 0 keeps its axis label hidden. When no rows were added,
                            ' this loop does not run.
                            For i As Integer = cellCountAxis To xlNmAxisDataSourceRef.RefersToRange.Count + 1 Step -1
                                rngColAxisZ = xlSheet.Range(Col1 & (x + i))
                                rngColAxisZ.Value = 1
                                rngColAxisZ = Nothing
                            Next

                            For i As Integer = 1 To cellCountAxis
                                rngColAxisZ = xlSheet.Range(Col1 & (x + i))
                                rngColAxisW = xlSheet.Range(Col4 & (x + i))
                                rngCell = xlSheet.Range(Col7 & (x + i))

                                ' In range mode the display formula reads the source axis cell
                                ' directly instead of Col4.
                                rngCell.Formula = "=IF(" & rngColAxisZ.Address & "=0,"""",IF(ISBLANK(" & RngFormulaAxis(i - 1) & "),"" ""," & RngFormulaAxis(i - 1) & "))"

                                rngCell = Nothing
                                rngColAxisW = Nothing
                                rngColAxisZ = Nothing
                            Next

                            ' Both axis names are repointed to the new row count. In range mode
                            ' axistest can only be true if both names were found by the earlier
                            ' lookup, so neither is Nothing here.
                            xlNmAxisDataSource.RefersTo = xlSheet.Range(Col7 & x + 1 & ":" & Col7 & (x + cellCountAxis))
                            xlNmAxisDataSourceRef.RefersTo = xlSheet.Range(Col1 & x + 1 & ":" & Col1 & (x + cellCountAxis))
                        End If
                    End If

                    ' Col8 and Col9 repeat low and high with empty strings turned into 0. They
                    ' feed the _VL0_F and _VL0_B names.
                    For i As Integer = 1 To cellCount

                        rngColAxisW = xlSheet.Range(Col5 & (x + i))
                        rngCell = xlSheet.Range(Col8 & (x + i))

                        rngCell.Formula = "=IF(" & rngColAxisW.Address & "="""",0," & rngColAxisW.Address & ")"

                        rngCell = Nothing
                        rngColAxisW = Nothing
                    Next

                    xlNmVL0F.RefersTo = xlSheet.Range(Col8 & x + 1 & ":" & Col8 & (x + cellCount))

                    For i As Integer = 1 To cellCountBack

                        rngColAxisW = xlSheet.Range(Col6 & (x + i))
                        rngCell = xlSheet.Range(Col9 & (x + i))

                        rngCell.Formula = "=IF(" & rngColAxisW.Address & "="""",0," & rngColAxisW.Address & ")"

                        rngCell = Nothing
                        rngColAxisW = Nothing
                    Next

                    xlNmVL0B.RefersTo = xlSheet.Range(Col9 & x + 1 & ":" & Col9 & (x + cellCountBack))

                    ' The front label positions (Col11) are plain row numbers from 1 to cellCount.
                    For i As Integer = 1 To cellCount

                        rngColAxisW = xlSheet.Range(Col5 & (x + i) & ":" & Col6 & (x + i))
                        rngCell = xlSheet.Range(Col11 & (x + i))

                        rngCell.Value = i

                        rngCell = Nothing
                        rngColAxisW = Nothing
                    Next

                    xlNmLabelPF.RefersTo = xlSheet.Range(Col11 & x + 1 & ":" & Col11 & (x + cellCount))

                    ' Front label values (Col12): #N/A hides a label, and an empty low gives #N/A.
                    ' Otherwise the selector cell Col10 at row x+1 picks a mode: 1 all, 2 minimum,
                    ' 3 maximum, 4 either, 5 odd running count, 6 first, 7 last, 8 first or last,
                    ' 9 none. The running count is COUNT over Col5 from row x+1 to this row.
                    ' Example: lows 10, empty, 30 and 20 give counts 1, none, 2 and 3, so mode 5
                    ' shows rows 1 and 4 and mode 7 shows row 4.
                    For i As Integer = 1 To cellCount

                        rngColAxisW = xlSheet.Range(Col10 & (x + 1))
                        rngColAxisX = xlSheet.Range(Col5 & (x + i))
                        rngColAxisY = xlSheet.Range(Col5 & (x + 1) & ":" & Col5 & (x + cellCount))
                        rngColAxisZ = xlSheet.Range(Col5 & (x + 1) & ":" & Col5 & (x + i))
                        rngCell = xlSheet.Range(Col12 & (x + i))

                        rngCell.Formula = "=IF(" & rngColAxisX.Address & "="""",NA(),CHOOSE(" & rngColAxisW.Address & "," & rngColAxisX.Address &
                            ",IF(" & rngColAxisX.Address & "=MIN(" & rngColAxisY.Address & ")," & rngColAxisX.Address & ",NA())" &
                            ",IF(" & rngColAxisX.Address & "=MAX(" & rngColAxisY.Address & ")," & rngColAxisX.Address & ",NA())" &
                            ",IF(OR(" & rngColAxisX.Address & "=MAX(" & rngColAxisY.Address & ")," & rngColAxisX.Address & "=MIN(" & rngColAxisY.Address & "))," & rngColAxisX.Address & ",NA())" &
                            ",IF(ISODD(COUNT(" & rngColAxisZ.Address & "))," & rngColAxisX.Address & ",NA())" &
                            ",IF(COUNT(" & rngColAxisZ.Address & ")=1," & rngColAxisX.Address & ",NA())" &
                            ",IF(COUNT(" & rngColAxisZ.Address & ")=COUNT(" & rngColAxisY.Address & ")," & rngColAxisX.Address & ",NA())" &
                            ",IF(OR(COUNT(" & rngColAxisZ.Address & ")=1,COUNT(" & rngColAxisZ.Address & ")=COUNT(" & rngColAxisY.Address & "))," & rngColAxisX.Address & ",NA()),NA()))"

                        rngCell = Nothing
                        rngColAxisW = Nothing
                        rngColAxisX = Nothing
                        rngColAxisY = Nothing
                        rngColAxisZ = Nothing

                    Next

                    xlNmFrontDataSource.RefersTo = xlSheet.Range(Col12 & x + 1 & ":" & Col12 & (x + cellCount))

                    ' The back label positions (Col14) use the same numbering and also run over
                    ' cellCount rows.
                    For i As Integer = 1 To cellCount

                        rngColAxisW = xlSheet.Range(Col5 & (x + i) & ":" & Col6 & (x + i))
                        rngCell = xlSheet.Range(Col14 & (x + i))

                        rngCell.Value = i

                        rngCell = Nothing
                        rngColAxisW = Nothing
                    Next

                    xlNmLabelPB.RefersTo = xlSheet.Range(Col14 & x + 1 & ":" & Col14 & (x + cellCount))

                    ' Back label values (Col15) apply the same selector logic to the high column,
                    ' with the selector in Col13 at row x+1.
                    For i As Integer = 1 To cellCount

                        rngColAxisW = xlSheet.Range(Col13 & (x + 1))
                        rngColAxisX = xlSheet.Range(Col6 & (x + i))
                        rngColAxisY = xlSheet.Range(Col6 & (x + 1) & ":" & Col6 & (x + cellCount))
                        rngColAxisZ = xlSheet.Range(Col6 & (x + 1) & ":" & Col6 & (x + i))
                        rngCell = xlSheet.Range(Col15 & (x + i))

                        rngCell.Formula = "=IF(" & rngColAxisX.Address & "="""",NA(),CHOOSE(" & rngColAxisW.Address & "," & rngColAxisX.Address &
                            ",IF(" & rngColAxisX.Address & "=MIN(" & rngColAxisY.Address & ")," & rngColAxisX.Address & ",NA())" &
                            ",IF(" & rngColAxisX.Address & "=MAX(" & rngColAxisY.Address & ")," & rngColAxisX.Address & ",NA())" &
                            ",IF(OR(" & rngColAxisX.Address & "=MAX(" & rngColAxisY.Address & ")," & rngColAxisX.Address & "=MIN(" & rngColAxisY.Address & "))," & rngColAxisX.Address & ",NA())" &
                            ",IF(ISODD(COUNT(" & rngColAxisZ.Address & "))," & rngColAxisX.Address & ",NA())" &
                            ",IF(COUNT(" & rngColAxisZ.Address & ")=1," & rngColAxisX.Address & ",NA())" &
                            ",IF(COUNT(" & rngColAxisZ.Address & ")=COUNT(" & rngColAxisY.Address & ")," & rngColAxisX.Address & ",NA())" &
                            ",IF(OR(COUNT(" & rngColAxisZ.Address & ")=1,COUNT(" & rngColAxisZ.Address & ")=COUNT(" & rngColAxisY.Address & "))," & rngColAxisX.Address & ",NA()),NA()))"

                        rngCell = Nothing
                        rngColAxisW = Nothing
                        rngColAxisX = Nothing
                        rngColAxisY = Nothing
                        rngColAxisZ = Nothing

                    Next

                    xlNmBackDataSource.RefersTo = xlSheet.Range(Col15 & x + 1 & ":" & Col15 & (x + cellCount))

                    ' Only rows added beyond the old count r1 get highlight values, copied from
                    ' the template row. The C column is set to 0, the fill colour channels and
                    ' pattern number are copied, and the line colour, q2 and q3 are written. When
                    ' cellCount is not above r1, this loop does nothing.
                    For i As Integer = r1 + 1 To cellCount

                        rngCell = xlSheet.Range(ColMinEdit1 & (x + i))
                        rngHighValA = xlSheet.Range(ColMaxEdit1 & (x + i))
                        rngHighValR = xlSheet.Range(ColHighC1 & (x + i))
                        rngHighValG = xlSheet.Range(ColHighA1 & (x + i))
                        rngHighValB = xlSheet.Range(ColHighR1 & (x + i))
                        rngHighValP = xlSheet.Range(ColHighG1 & (x + i))

                        rngCell.Value = 0
                        rngHighValA.Value = rngcolor.A
                        rngHighValR.Value = rngcolor.R
                        rngHighValG.Value = rngcolor.G
                        rngHighValB.Value = rngcolor.B
                        rngHighValP.Value = rngHighP.Value

                        rngHighValB = Nothing
                        rngHighValG = Nothing
                        rngHighValR = Nothing
                        rngHighValA = Nothing
                        rngHighValP = Nothing
                        rngCell = Nothing

                        rngCell = xlSheet.Range(ColHighA12 & (x + i))
                        rngCell.Value = rngcolor2.A
                        rngCell = Nothing

                        rngCell = xlSheet.Range(ColHighR12 & (x + i))
                        rngCell.Value = rngcolor2.R
                        rngCell = Nothing

                        rngCell = xlSheet.Range(ColHighG12 & (x + i))
                        rngCell.Value = rngcolor2.G
                        rngCell = Nothing

                        rngCell = xlSheet.Range(ColHighB12 & (x + i))
                        rngCell.Value = rngcolor2.B
                        rngCell = Nothing

                        rngCell = xlSheet.Range(ColHighP12 & (x + i))
                        rngCell.Value = q2
                        rngCell = Nothing

                        rngCell = xlSheet.Range(ColHighLa12 & (x + i))
                        rngCell.Value = q3
                        rngCell = Nothing

                    Next

                    ' The highlight names are repointed to cellCount rows, which also shrinks them
                    ' when rows were removed.
                    If Not xlHighC Is Nothing Then
                        xlHighC.RefersTo = xlSheet.Range(ColMinEdit1 & x + 1 & ":" & ColMinEdit1 & (x + cellCount))
                    End If
                    If Not xlHighA Is Nothing Then
                        xlHighA.RefersTo = xlSheet.Range(ColMaxEdit1 & x + 1 & ":" & ColMaxEdit1 & (x + cellCount))
                    End If
                    If Not xlHighR Is Nothing Then
                        xlHighR.RefersTo = xlSheet.Range(ColHighC1 & x + 1 & ":" & ColHighC1 & (x + cellCount))
                    End If
                    If Not xlHighG Is Nothing Then
                        xlHighG.RefersTo = xlSheet.Range(ColHighA1 & x + 1 & ":" & ColHighA1 & (x + cellCount))
                    End If
                    If Not xlHighB Is Nothing Then
                        xlHighB.RefersTo = xlSheet.Range(ColHighR1 & x + 1 & ":" & ColHighR1 & (x + cellCount))
                    End If
                    If Not xlHighP Is Nothing Then
                        xlHighP.RefersTo = xlSheet.Range(ColHighG1 & x + 1 & ":" & ColHighG1 & (x + cellCount))
                    End If
                    If Not xlhigha2 Is Nothing Then
                        xlhigha2.RefersTo = xlSheet.Range(ColHighA12 & x + 1 & ":" & ColHighA12 & (x + cellCount))
                    End If
                    If Not xlhighr2 Is Nothing Then
                        xlhighr2.RefersTo = xlSheet.Range(ColHighR12 & x + 1 & ":" & ColHighR12 & (x + cellCount))
                    End If
                    If Not xlhighg2 Is Nothing Then
                        xlhighg2.RefersTo = xlSheet.Range(ColHighG12 & x + 1 & ":" & ColHighG12 & (x + cellCount))
                    End If
                    If Not xlhighb2 Is Nothing Then
                        xlhighb2.RefersTo = xlSheet.Range(ColHighB12 & x + 1 & ":" & ColHighB12 & (x + cellCount))
                    End If
                    If Not xlhighla2 Is Nothing Then
                        xlhighla2.RefersTo = xlSheet.Range(ColHighP12 & x + 1 & ":" & ColHighP12 & (x + cellCount))
                    End If
                    If Not xlhighls2 Is Nothing Then
                        xlhighls2.RefersTo = xlSheet.Range(ColHighLa12 & x + 1 & ":" & ColHighLa12 & (x + cellCount))
                    End If

                    ' The 'Axis' series gets the values 0.5 and maxcellinput + 0.5, with both X
                    ' values 0. With 6 rows it runs from 0.5 to 6.5, half a slot beyond the first
                    ' and the last row. Only the first series with that name is changed.
                    Dim axisvaluscell(1) As Double
                    axisvaluscell(0) = 0.5
                    axisvaluscell(1) = maxcellinput + 0.5

                    Dim nocrossesasix(1) As Double
                    nocrossesasix(0) = 0
                    nocrossesasix(1) = 0

                    For i As Integer = 1 To xlSers.Count
                        xlSer = xlSers.Item(i)
                        If xlSer.Name = "Axis" Then
                            xlSer.Values = axisvaluscell
                            xlSer.XValues = nocrossesasix
                            xlSer = Nothing
                            Exit For
                        End If
                        xlSer = Nothing
                    Next

                    ' One zero per row, assigned to the 'SizeControl' series in the formatting
                    ' pass below.
                    Dim RngFormulaSizeCtrl(maxcellinput - 1) As Object
                    For i As Integer = LBound(RngFormulaSizeCtrl) To UBound(RngFormulaSizeCtrl)
                        RngFormulaSizeCtrl(i) = 0
                    Next

                    ' Recalculating lets the rewritten formulas and repointed names take effect
                    ' before the series points are read and formatted.
                    xlapp.Calculate()
                    Dim datapointgrep As Boolean = False
                    For i As Integer = 1 To xlSers.Count
                        xlSer = xlSers.Item(i)
                        ' Because thicknessPts is declared inside the loop without an initializer,
                        ' VB keeps its value across iterations. The weight read once from the
                        ' first matching series is therefore reused for later ones.
                        Dim thicknessPts As Double
                        ' The match is a substring test on the series formula, so any series whose
                        ' formula mentions a name beginning with the _DATA_DIFF name qualifies.
                        If xlSer.Formula.Contains(ColDiff) Then
                            xlPts = CType(xlSer.Points(), Excel.Points)
                            ' The line weight comes from point r1, the last old bar. It is read
                            ' once, and only when there are new rows.
                            If Not datapointgrep And cellCount > r1 Then
                                xlPt = xlPts.Item(r1)
                                thicknessPts = xlPt.Format.Line.Weight
                                datapointgrep = True
                                xlPt = Nothing
                            End If

                            ' Points from cellCount down to r1+1 are the new rows. Older points
                            ' keep their own formatting.
                            For j As Integer = cellCount To r1 + 1 Step -1
                                xlPt = xlPts.Item(j)
                                With xlPt
                                    ' Every case gives the line the template line colour, dash
                                    ' style, line style and weight. q1 = 0 fills with the template
                                    ' colour, 1 fills with white, and any other value uses the
                                    ' translated pattern in the template colour over white. RGB
                                    ' packs red + green*256 + blue*65536, so RGB(0, 0, 255) is
                                    ' 16711680.
                                    Select Case q1
                                        Case (0)
                                            .Format.Line.Visible = True
                                            .Format.Line.ForeColor.RGB = RGB(rngcolor2.R, rngcolor2.G, rngcolor2.B)
                                            .Format.Line.DashStyle = patternFrontLine2
                                            .Format.Line.Style = patternFrontLine3
                                            .Format.Line.Weight = thicknessPts
                                            .Format.Fill.ForeColor.RGB = RGB(rngcolor.R, rngcolor.G, rngcolor.B)
                                            .Format.Fill.Solid()
                                        Case (1)
                                            .Format.Line.Visible = True
                                            .Format.Line.ForeColor.RGB = RGB(rngcolor2.R, rngcolor2.G, rngcolor2.B)
                                            .Format.Line.DashStyle = patternFrontLine2
                                            .Format.Line.Style = patternFrontLine3
                                            .Format.Line.Weight = thicknessPts
                                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.Solid()
                                        Case Else
                                            .Format.Line.Visible = True
                                            .Format.Line.ForeColor.RGB = RGB(rngcolor2.R, rngcolor2.G, rngcolor2.B)
                                            .Format.Line.DashStyle = patternFrontLine2
                                            .Format.Line.Style = patternFrontLine3
                                            .Format.Line.Weight = thicknessPts
                                            .Format.Fill.Patterned(patternFrontLine)
                                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.ForeColor.RGB = RGB(rngcolor.R, rngcolor.G, rngcolor.B)
                                    End Select
                                End With
                                xlPt = Nothing
                            Next
                        End If
                        If xlSer.Name = "SizeControl" Then
                            xlSer.Values = RngFormulaSizeCtrl
                        End If
                    Next

                    ' The number format of template cell r1 in each label value range is copied to
                    ' rows r1 through cellCount. The range has already been repointed to cellCount
                    ' rows.
                    Dim labelNumberFormat As String
                    If Not xlNmFrontDataSource Is Nothing Then
                        rngColAxisW = xlNmFrontDataSource.RefersToRange
                        rngColAxisY = rngColAxisW.Item(r1)
                        labelNumberFormat = CStr(rngColAxisY.NumberFormat)
                        rngColAxisY = Nothing

                        For i As Integer = r1 To cellCount
                            rngFormatCell = rngColAxisW.Item(i)
                            rngFormatCell.NumberFormat = labelNumberFormat
                            rngFormatCell = Nothing
                        Next
                        rngColAxisW = Nothing
                    End If

                    If Not xlNmBackDataSource Is Nothing Then
                        rngColAxisW = xlNmBackDataSource.RefersToRange
                        rngColAxisY = rngColAxisW.Item(r1)
                        labelNumberFormat = CStr(rngColAxisY.NumberFormat)
                        rngColAxisY = Nothing

                        For i As Integer = r1 To cellCount
                            rngFormatCell = rngColAxisW.Item(i)
                            rngFormatCell.NumberFormat = labelNumberFormat
                            rngFormatCell = Nothing
                        Next
                        rngColAxisW = Nothing
                    End If

                    '  Labels
                    Dim fontReadFailed As Boolean = False
                    ' Any failure in the label pass is logged as a warning and skips the rest of
                    ' the label work. The axis and size steps after it still run.
                    Try
                        For i As Integer = 1 To xlSers.Count
                            xlSer = xlSers.Item(i)
                            Dim templateFontName, templateFontSize, templateFontBold, templateFontItalic, templateFontUnderline, templateFontStrikethrough, templateFontColor As Object
                            Dim templatePosition As XlDataLabelPosition
                            Dim templateTransparency As Single
                            Dim templateIndex As Integer
                            Dim rngAddress As String
                            ' For the series built on the front label value name, formatting is
                            ' read from one template label and applied to it and every later
                            ' label.
                            If xlSer.Formula.Contains(ColFrontLabelValue) Then
                                xlLbs = CType(xlSer.DataLabels(), Excel.DataLabels)
                                ' When the series has fewer labels than r1, its last label becomes
                                ' the template. The loop starting at templateIndex rewrites the template
                                ' label as well.
                                If xlLbs.Count < r1 Then
                                    templateIndex = xlLbs.Count
                                Else
                                    templateIndex = r1
                                End If
                                xlLb = xlLbs.Item(templateIndex)

                                ' If a template property cannot be read, fontReadFailed skips the
                                ' font copy. Position and transparency are still written with the
                                ' values held at that point.
                                Try
                                    templateFontName = xlLb.Font.Name
                                    templateFontSize = xlLb.Font.Size
                                    templateFontBold = xlLb.Font.Bold
                                    templateFontItalic = xlLb.Font.Italic
                                    templateFontUnderline = xlLb.Font.Underline
                                    templateFontStrikethrough = xlLb.Font.Strikethrough
                                    templateFontColor = xlLb.Font.Color
                                    templatePosition = xlLb.Position
                                    templateTransparency = xlLb.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch ex As Exception
                                    fontReadFailed = True
                                End Try

                                xlLb = Nothing

                                ' Each label from the template onwards is linked by formula to its
                                ' own cell in the label value range. The cell's absolute address
                                ' is qualified with the calculation sheet's name.
                                For j As Integer = templateIndex To cellCount
                                    xlLb = xlLbs.Item(j)
                                    rngCell = xlNmFrontDataSource.RefersToRange
                                    rngColAxisW = rngCell.Item(j)
                                    rngAddress = rngColAxisW.Address
                                    xlLb.Formula = "=" & xlSheet.Name & "!" & rngAddress
                                    xlLb.Format.TextFrame2.TextRange.Font.Fill.Transparency = templateTransparency
                                    xlLb.Position = templatePosition
                                    xlLb.ShowCategoryName = True
                                    xlLb.ShowValue = False
                                    If Not fontReadFailed Then
                                        With xlLb.Font
                                            .Name = templateFontName
                                            .Size = templateFontSize
                                            .Bold = templateFontBold
                                            .Italic = templateFontItalic
                                            .Underline = templateFontUnderline
                                            .Strikethrough = templateFontStrikethrough
                                            .Color = templateFontColor
                                        End With
                                    End If
                                    rngColAxisW = Nothing
                                    rngCell = Nothing
                                    xlLb = Nothing
                                Next
                                xlLbs = Nothing
                            End If
                            ' Reset for each series, so a failed template read on one series does
                            ' not stop the font copy on the next.
                            fontReadFailed = False

                            ' The back label series gets the same treatment, matched against the
                            ' back label value name.
                            If xlSer.Formula.Contains(ColBackLabelValue) Then
                                xlLbs = CType(xlSer.DataLabels(), Excel.DataLabels)
                                If xlLbs.Count < r1 Then
                                    templateIndex = xlLbs.Count
                                Else
                                    templateIndex = r1
                                End If
                                xlLb = xlLbs.Item(templateIndex)
                                Try
                                    templateFontName = xlLb.Font.Name
                                    templateFontSize = xlLb.Font.Size
                                    templateFontBold = xlLb.Font.Bold
                                    templateFontItalic = xlLb.Font.Italic
                                    templateFontUnderline = xlLb.Font.Underline
                                    templateFontStrikethrough = xlLb.Font.Strikethrough
                                    templateFontColor = xlLb.Font.Color
                                    templatePosition = xlLb.Position
                                    templateTransparency = xlLb.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch ex As Exception
                                    fontReadFailed = True
                                End Try

                                xlLb = Nothing

                                For j As Integer = templateIndex To cellCount
                                    xlLb = xlLbs.Item(j)
                                    rngCell = xlNmBackDataSource.RefersToRange
                                    rngColAxisW = rngCell.Item(j)
                                    rngAddress = rngColAxisW.Address
                                    xlLb.Formula = "=" & xlSheet.Name & "!" & rngAddress
                                    xlLb.Format.TextFrame2.TextRange.Font.Fill.Transparency = templateTransparency
                                    xlLb.Position = templatePosition
                                    xlLb.ShowCategoryName = True
                                    xlLb.ShowValue = False
                                    If Not fontReadFailed Then
                                        With xlLb.Font
                                            .Name = templateFontName
                                            .Size = templateFontSize
                                            .Bold = templateFontBold
                                            .Italic = templateFontItalic
                                            .Underline = templateFontUnderline
                                            .Strikethrough = templateFontStrikethrough
                                            .Color = templateFontColor
                                        End With
                                    End If
                                    rngColAxisW = Nothing
                                    rngCell = Nothing
                                    xlLb = Nothing
                                Next
                                xlLbs = Nothing
                            End If
                            fontReadFailed = False
                            xlSer = Nothing
                        Next
                    Catch ex As Exception
                        Log.Warn("Warn in label formatting")
                    End Try

                    ' Pivot mode restores the PtAxisBool choice here, replacing the true set
                    ' earlier, before the category axis is decided.
                    If PivotCheck Then
                        axistest = PtAxisBool
                    End If
                    ' With an axis, the primary category axis is switched on and its tick labels
                    ' placed at the low side. Without one, an existing category axis is deleted.
                    If axistest Then
                        xlChart.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True
                        xlAxisX = CType(xlChart.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary), Excel.Axis)
                        xlAxisX.TickLabelPosition = XlTickLabelPosition.xlTickLabelPositionLow
                    ElseIf xlChart.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                        xlAxisX = CType(xlChart.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary), Excel.Axis)
                        xlAxisX.Delete()
                    End If

                    ' Final resize, using the corrected heights computed at the start of this
                    ' branch.
                    ChangeChartSize(xlChart, ChtHeightFront, ChtHeightBack, False, "", 0, False, False, "")

                End If

            Catch ex As Exception
                ' Errors are logged here and not rethrown. The caller gets no exception, and the
                ' sheet and chart keep whatever changes were made before the failure.
                Log.Error(ex, "Error in FOOTVER data source change")
            Finally
                ' Every reference still held is handed to VELBENO_COM.Release. paramChart and xlChart
                ' point to the same chart, and both are passed.
                VELBENO_COM.Release(xlNmAxisDataSourceRef)
                VELBENO_COM.Release(XlNmDiff)
                VELBENO_COM.Release(xlNmLabelRF)
                VELBENO_COM.Release(xlNmLabelPF)
                VELBENO_COM.Release(xlNmFrontDataSource)
                VELBENO_COM.Release(xlNmLabelRB)
                VELBENO_COM.Release(xlNmLabelPB)
                VELBENO_COM.Release(xlNmBackDataSource)
                VELBENO_COM.Release(xlLb)
                VELBENO_COM.Release(xlLbs)
                VELBENO_COM.Release(xlAxisX)
                VELBENO_COM.Release(paramChart)
                VELBENO_COM.Release(rngColAll)
                VELBENO_COM.Release(rngColAxis4)
                VELBENO_COM.Release(rngColAxis3)
                VELBENO_COM.Release(rngColAxis2)
                VELBENO_COM.Release(rngColAxis1)
                VELBENO_COM.Release(rngColB4)
                VELBENO_COM.Release(rngColB3)
                VELBENO_COM.Release(rngColB2)
                VELBENO_COM.Release(rngColB1)
                VELBENO_COM.Release(rngColF4)
                VELBENO_COM.Release(rngColF3)
                VELBENO_COM.Release(rngColF2)
                VELBENO_COM.Release(rngColF1)
                VELBENO_COM.Release(rngAxis4)
                VELBENO_COM.Release(rngAxis3)
                VELBENO_COM.Release(rngAxis2)
                VELBENO_COM.Release(rngAxis1)
                VELBENO_COM.Release(rngBack4)
                VELBENO_COM.Release(rngBack3)
                VELBENO_COM.Release(rngBack2)
                VELBENO_COM.Release(rngBack1)
                VELBENO_COM.Release(rngFront4)
                VELBENO_COM.Release(rngFront3)
                VELBENO_COM.Release(rngFront2)
                VELBENO_COM.Release(rngFront1)
                VELBENO_COM.Release(xlSrCtrl)
                VELBENO_COM.Release(rngHighValP)
                VELBENO_COM.Release(rngHighValA)
                VELBENO_COM.Release(rngHighValR)
                VELBENO_COM.Release(rngHighValG)
                VELBENO_COM.Release(rngHighValB)
                VELBENO_COM.Release(rngColAxisZ)
                VELBENO_COM.Release(rngColAxisY)
                VELBENO_COM.Release(rngColAxisX)
                VELBENO_COM.Release(rngColAxisW)
                VELBENO_COM.Release(xlRefSheet)
                VELBENO_COM.Release(rngStyleLast)
                VELBENO_COM.Release(rngStyleFirst)
                VELBENO_COM.Release(rngStyle)
                VELBENO_COM.Release(rngFormatCell)
                VELBENO_COM.Release(rngCell)
                VELBENO_COM.Release(xlNmAxisCategories)
                VELBENO_COM.Release(XlNmMax)
                VELBENO_COM.Release(XlNmMin)
                VELBENO_COM.Release(xlRgStyleChartA2)
                VELBENO_COM.Release(xlRgStyleChartR2)
                VELBENO_COM.Release(xlRgStyleChartG2)
                VELBENO_COM.Release(xlRgStyleChartB2)
                VELBENO_COM.Release(xlRgStyleChartLa2)
                VELBENO_COM.Release(xlRgStyleChartLs2)
                VELBENO_COM.Release(rngHighA2)
                VELBENO_COM.Release(rngHighR2)
                VELBENO_COM.Release(rngHighG2)
                VELBENO_COM.Release(rngHighB2)
                VELBENO_COM.Release(rngHighLa2)
                VELBENO_COM.Release(rngHighLs2)
                VELBENO_COM.Release(xlhigha2)
                VELBENO_COM.Release(xlhighr2)
                VELBENO_COM.Release(xlhighg2)
                VELBENO_COM.Release(xlhighb2)
                VELBENO_COM.Release(xlhighla2)
                VELBENO_COM.Release(xlhighls2)
                VELBENO_COM.Release(rngHighP)
                VELBENO_COM.Release(rngHighB)
                VELBENO_COM.Release(rngHighG)
                VELBENO_COM.Release(rngHighR)
                VELBENO_COM.Release(rngHighA)
                VELBENO_COM.Release(xlRgStyleChartP)
                VELBENO_COM.Release(xlRgStyleChartBl)
                VELBENO_COM.Release(xlRgStyleChartG)
                VELBENO_COM.Release(xlRgStyleChartR)
                VELBENO_COM.Release(xlRgStyleChartA)
                VELBENO_COM.Release(rng)
                VELBENO_COM.Release(xlNmVL0B)
                VELBENO_COM.Release(xlNmHigh)
                VELBENO_COM.Release(XlNmStyleF)
                VELBENO_COM.Release(xlHighP)
                VELBENO_COM.Release(xlHighB)
                VELBENO_COM.Release(xlHighG)
                VELBENO_COM.Release(xlHighR)
                VELBENO_COM.Release(xlHighA)
                VELBENO_COM.Release(xlHighC)
                VELBENO_COM.Release(xlNmScaleMaxEdit)
                VELBENO_COM.Release(xlNmScaleMinEdit)
                VELBENO_COM.Release(xlNmScaleMax)
                VELBENO_COM.Release(xlNmScaleMin)
                VELBENO_COM.Release(xlNmSizeCtrl)
                VELBENO_COM.Release(XlNmStyleB)
                VELBENO_COM.Release(xlNmFrontDataSourceRef)
                VELBENO_COM.Release(xlNmBackDataSourceRef)
                VELBENO_COM.Release(xlNmVL0F)
                VELBENO_COM.Release(xlNmAxisDataSource)
                VELBENO_COM.Release(xlNmLow)
                VELBENO_COM.Release(xlSers)
                VELBENO_COM.Release(xlSer)
                VELBENO_COM.Release(xlPt)
                VELBENO_COM.Release(xlPts)
                VELBENO_COM.Release(xlNm)
                VELBENO_COM.Release(xlPlotArea)
                VELBENO_COM.Release(xlChartArea)
                VELBENO_COM.Release(oShape)
                VELBENO_COM.Release(oShapes)
                VELBENO_COM.Release(xlChart)
                VELBENO_COM.Release(xlSheet)
                VELBENO_COM.Release(xlNames)
                VELBENO_COM.Release(xlBook)
                VELBENO_COM.Clean()
            End Try
        End Using
        Log.InfoExtended("END", NameOf(RefreshChartDataFOOTBALLVERTICAL))
    End Sub
End Class
