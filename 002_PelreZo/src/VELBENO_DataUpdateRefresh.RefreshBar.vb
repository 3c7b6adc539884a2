Imports System.Drawing
Imports Microsoft.Office.Core
Imports XL = Microsoft.Office.Interop.Excel

Partial Public Class VELBENO_DataUpdateRefresh

    'Purpose:           Fills the calc matrix with the input references, label formulas and highlight formats, then
    '                   formats the added bar points and data labels of the chart.
    'Inputs:            Target chart, up to four front, back and axis ranges each, or pivot table fields
    'Returns:           -none-
    'Modifies:          Calc matrix, chart formatting
    Public Shared Sub RefreshChartDataBAR(ByVal paramChart As XL.Chart, Optional ByVal Front1 As String = "", Optional ByVal Front2 As String = "", Optional ByVal Front3 As String = "", Optional ByVal Front4 As String = "", Optional ByVal Back1 As String = "", Optional ByVal Back2 As String = "", Optional ByVal Back3 As String = "", Optional ByVal Back4 As String = "", Optional ByVal BackBool As Boolean = False, Optional ByVal Axis1 As String = "", Optional ByVal Axis2 As String = "", Optional ByVal Axis3 As String = "", Optional ByVal Axis4 As String = "", Optional ByVal PivotCheck As Boolean = False, Optional ByVal PtShName As String = "", Optional ByVal PtName As String = "", Optional ByVal PtDataFieldFrontName As String = "", Optional ByVal PtDataFieldBackName As String = "", Optional ByVal PtGrandTotal As Boolean = False, Optional ByVal PtSmartSort As Boolean = False, Optional ByVal PtAxisBool As Boolean = False)
        ' Front1 to Front4, Back1 to Back4 and Axis1 to Axis4 are address strings. Empty ones
        ' are skipped, and the filled ones are stacked in that order into consecutive calc
        ' rows. Back columns are only written with BackBool. With PivotCheck the values and
        ' labels come from the pivot fields instead.
        Dim xlApp As XL.Application = CType(AddinModule.CurrentInstance.ExcelApp, XL.Application)

        ' Every COM object is declared up front as Nothing, so the Finally block can release
        ' whatever was assigned before an exception.
        Dim xlWB As XL.Workbook = Nothing
        Dim xlChts As Object = Nothing
        ' Resolved by name from the active workbook, this sheet receives every formula, constant
        ' and number format this routine writes, and every calc name below is re-pointed into one
        ' of its columns. Rows inserted or cleared here affect every column of the sheet, not only
        ' this chart's block.
        Dim xlCalcSheet As XL.Worksheet = Nothing
        ' Holds the same chart object as paramChart. All chart reads and writes go through this
        ' variable, and the Finally block passes both variables to Release.
        Dim xlCh As XL.Chart = Nothing
        ' These are the shapes embedded inside the chart itself, not the worksheet's shapes. Only
        ' the first member is read, and its Name carries the marker from which every calc name is
        ' built.
        Dim xlChShp As XL.Shapes = Nothing
        Dim xlShp As XL.Shape = Nothing
        Dim xlArea As XL.ChartArea = Nothing
        Dim xlPlot As XL.PlotArea = Nothing
        ' This is the Names collection of the active workbook. Each Item lookup by text below
        ' throws when the name is absent, and that exception ends the refresh in the outer Catch.
        Dim xlNameColl As XL.Names = Nothing
        ' The point, points and series variables are reused across the formatting, label and Axis
        ' passes and set back to Nothing after each use. Finally therefore only finds one still
        ' assigned when an exception interrupted a pass.
        Dim xlPoints As XL.Points = Nothing
        Dim xlPoint As XL.Point = Nothing
        Dim xlSer As XL.Series = Nothing
        Dim xlSerCol As XL.SeriesCollection = Nothing

        ' Refers to the _DATA_FRONT name. Its target is read before any change to learn the front
        ' length of the previous refresh, and it is re-pointed only after the new data formulas
        ' are in place.
        Dim xlCalcFrontName As XL.Name = Nothing
        ' Refers to the _DATA_AXIS name. It is looked up inside the inner Try and again once the
        ' axis flag is final, and it is re-pointed together with the axis check name so both span
        ' the same rows.
        Dim xlCalcAxisName As XL.Name = Nothing
        ' Front variance-line name. After the refresh it covers one numeric cell per front row,
        ' with blank data turned into 0.
        Dim xlVarLineName As XL.Name = Nothing
        ' Front label names: the switch column, the constant position column, and the value
        ' columns for labels on bars at or above zero and below zero.
        Dim xlLabFrontSwitchName As XL.Name = Nothing
        Dim xlLabFrontPosName As XL.Name = Nothing
        Dim xlLabFrontValuePlusName As XL.Name = Nothing
        Dim xlLabFrontValueMinusName As XL.Name = Nothing
        ' Front highlight names: the _HIGHLIGHT_C column plus the alpha, red, green, blue and
        ' pattern columns that describe each front bar's fill, one row per front data point.
        Dim xlBGColorFrontName As XL.Name = Nothing
        Dim xlBGColorFrontAName As XL.Name = Nothing
        Dim xlBGColorFrontRName As XL.Name = Nothing
        Dim xlBGColorFrontGName As XL.Name = Nothing
        Dim xlBGColorFrontBName As XL.Name = Nothing
        Dim xlBGColorFrontPatName As XL.Name = Nothing
        ' This name is spelled exactly like the chart shape's text before the hash. Its range
        ' spans the anchor row, the data rows and a closing row, and it sets both the first data
        ' row and the row capacity of the block.
        Dim xlChartFrontName As XL.Name = Nothing
        ' Back counterparts of the front names. Each stays Nothing unless BackBool is True, and
        ' many later blocks test for Nothing instead of testing BackBool itself.
        Dim xlCalcBackName As XL.Name = Nothing
        Dim xlVarLineBackName As XL.Name = Nothing
        Dim xlLabBackSwitchName As XL.Name = Nothing
        Dim xlLabBackPosName As XL.Name = Nothing
        Dim xlLabBackValuePlusName As XL.Name = Nothing
        Dim xlLabBackValueMinusName As XL.Name = Nothing
        Dim xlBGColorBackName As XL.Name = Nothing
        Dim xlBGColorBackAName As XL.Name = Nothing
        Dim xlBGColorBackRName As XL.Name = Nothing
        Dim xlBGColorBackGName As XL.Name = Nothing
        Dim xlBGColorBackBName As XL.Name = Nothing
        Dim xlBGColorBackPatName As XL.Name = Nothing
        ' The three _INPUT names. The front one is always looked up, the back one only with
        ' BackBool, and the axis one only when the axis stream exists, so the last two can stay
        ' Nothing.
        Dim xlCalcFrontInputName As XL.Name = Nothing
        Dim xlCalcBackInputName As XL.Name = Nothing
        Dim xlCalcAxisInputName As XL.Name = Nothing

        'BG data highlight connector ranges
        Dim CalcRangeFront As XL.Range = Nothing
        ' These are the column ranges of the front fill components and the single cells taken from
        ' them at the old last row. Those cells supply the colour and the raw pattern code copied
        ' into added rows and onto added bar points.
        Dim FrontColorARange As XL.Range = Nothing
        Dim FrontColorRRange As XL.Range = Nothing
        Dim FrontColorGRange As XL.Range = Nothing
        Dim FrontColorBRange As XL.Range = Nothing
        Dim FrontColorPatRange As XL.Range = Nothing
        Dim FrontColorACell As XL.Range = Nothing
        Dim FrontColorRCell As XL.Range = Nothing
        Dim FrontColorGCell As XL.Range = Nothing
        Dim FrontColorBCell As XL.Range = Nothing
        Dim FrontColorPatCell As XL.Range = Nothing
        ' Back counterparts of the fill ranges and cells. They are only assigned under BackBool.
        Dim CalcRangeBack As XL.Range = Nothing
        Dim BackColorARange As XL.Range = Nothing
        Dim BackColorRRange As XL.Range = Nothing
        Dim BackColorGRange As XL.Range = Nothing
        Dim BackColorBRange As XL.Range = Nothing
        Dim BackColorPatRange As XL.Range = Nothing
        Dim BackColorACell As XL.Range = Nothing
        Dim BackColorRCell As XL.Range = Nothing
        Dim BackColorGCell As XL.Range = Nothing
        Dim BackColorBCell As XL.Range = Nothing
        Dim BackColorPatCell As XL.Range = Nothing

        ' Border names for front and back bars. Each side has six: alpha, red, green, blue, line
        ' pattern code and line style code, one calc column each.
        Dim xlBGBorderFrontAName As XL.Name = Nothing
        Dim xlBGBorderFrontRName As XL.Name = Nothing
        Dim xlBGBorderFrontGName As XL.Name = Nothing
        Dim xlBGBorderFrontBName As XL.Name = Nothing
        Dim xlBGBorderFrontLPName As XL.Name = Nothing
        Dim xlBGBorderFrontLSName As XL.Name = Nothing
        Dim xlBGBorderBackAName As XL.Name = Nothing
        Dim xlBGBorderBackRName As XL.Name = Nothing
        Dim xlBGBorderBackGName As XL.Name = Nothing
        Dim xlBGBorderBackBName As XL.Name = Nothing
        Dim xlBGBorderBackLPName As XL.Name = Nothing
        Dim xlBGBorderBackLSName As XL.Name = Nothing

        ' Border component columns and their cells at the old last row. They are read once before
        ' the resize and used both for the values of new calc rows and for the line format of new
        ' chart points.
        Dim FrontBorderARange As XL.Range = Nothing
        Dim FrontBorderRRange As XL.Range = Nothing
        Dim FrontBorderGRange As XL.Range = Nothing
        Dim FrontBorderBRange As XL.Range = Nothing
        Dim FrontBorderLPRange As XL.Range = Nothing
        Dim FrontBorderLSRange As XL.Range = Nothing
        Dim BackBorderARange As XL.Range = Nothing
        Dim BackBorderRRange As XL.Range = Nothing
        Dim BackBorderGRange As XL.Range = Nothing
        Dim BackBorderBRange As XL.Range = Nothing
        Dim BackBorderLPRange As XL.Range = Nothing
        Dim BackBorderLSRange As XL.Range = Nothing
        Dim FrontBorderACell As XL.Range = Nothing
        Dim FrontBorderRCell As XL.Range = Nothing
        Dim FrontBorderGCell As XL.Range = Nothing
        Dim FrontBorderBCell As XL.Range = Nothing
        Dim FrontBorderLPCell As XL.Range = Nothing
        Dim FrontBorderLSCell As XL.Range = Nothing
        Dim BackBorderACell As XL.Range = Nothing
        Dim BackBorderRCell As XL.Range = Nothing
        Dim BackBorderGCell As XL.Range = Nothing
        Dim BackBorderBCell As XL.Range = Nothing
        Dim BackBorderLPCell As XL.Range = Nothing
        Dim BackBorderLSCell As XL.Range = Nothing

        ' Scratch cell reused as the write target of nearly every loop. In the label pass it holds
        ' a whole label-value range instead of one cell.
        Dim ChartMultiDDCPCell As XL.Range = Nothing
        ' Target cell when copying a label number format onto the label-value rows.
        Dim NumberFormatCell As XL.Range = Nothing
        ' CalcFirstRowRng is the chart-size name's whole range, CalcFirstRowOneRng its first cell
        ' (the anchor), and CalcLastRowRng its last cell (the closing row), where extra rows are
        ' inserted.
        Dim CalcFirstRowRng As XL.Range = Nothing
        Dim CalcFirstRowOneRng As XL.Range = Nothing
        Dim CalcLastRowRng As XL.Range = Nothing
        ' Sheet of the source cell being processed. It is read only for its name when building a
        ' quoted address.
        Dim SourceSheet As XL.Worksheet = Nothing
        ' Roles change by block. In the data formulas ReferenceCell is the input cell on the row.
        ' In the label formulas it is the switch cell, ValueCell is the row's data cell,
        ' ValueRange is the whole data column and CountRange runs from the first data row down to
        ' the current row.
        Dim ReferenceCell As XL.Range = Nothing
        Dim ValueCell As XL.Range = Nothing
        Dim ValueRange As XL.Range = Nothing
        Dim CountRange As XL.Range = Nothing
        ' Cells of one added row in the fill component columns, written from the colour read at
        ' the old last row.
        Dim BlueCell As XL.Range = Nothing
        Dim GreenCell As XL.Range = Nothing
        Dim RedCell As XL.Range = Nothing
        Dim AlphaCell As XL.Range = Nothing
        Dim PatternCell As XL.Range = Nothing
        Dim xlSerAxis As XL.Series = Nothing

        ' Ranges parsed from the address strings. Each stays Nothing when its string is empty, and
        ' the matching Cells variable is then never read.
        Dim CalcRangeFront1 As XL.Range = Nothing
        Dim CalcRangeFront2 As XL.Range = Nothing
        Dim CalcRangeFront3 As XL.Range = Nothing
        Dim CalcRangeFront4 As XL.Range = Nothing
        Dim CalcRangeBack1 As XL.Range = Nothing
        Dim CalcRangeBack2 As XL.Range = Nothing
        Dim CalcRangeBack3 As XL.Range = Nothing
        Dim CalcRangeBack4 As XL.Range = Nothing
        Dim CalcRangeFrontAxis1 As XL.Range = Nothing
        Dim CalcRangeFrontAxis2 As XL.Range = Nothing
        Dim CalcRangeFrontAxis3 As XL.Range = Nothing
        Dim CalcRangeFrontAxis4 As XL.Range = Nothing
        ' Cells views of the parsed ranges. Their Count values are summed into the front, back and
        ' axis row counts, and their order decides the order of rows in the calc block.
        Dim FrontCells1 As XL.Range = Nothing
        Dim FrontCells2 As XL.Range = Nothing
        Dim FrontCells3 As XL.Range = Nothing
        Dim FrontCells4 As XL.Range = Nothing
        Dim BackCells1 As XL.Range = Nothing
        Dim BackCells2 As XL.Range = Nothing
        Dim BackCells3 As XL.Range = Nothing
        Dim BackCells4 As XL.Range = Nothing
        Dim AxisCells1 As XL.Range = Nothing
        Dim AxisCells2 As XL.Range = Nothing
        Dim AxisCells3 As XL.Range = Nothing
        Dim AxisCells4 As XL.Range = Nothing
        ' Single source cell of the address loops, cleared after every pass.
        Dim SourceCell As XL.Range = Nothing

        ' Category axis of the chart. It is fetched only when the axis is to be shown or deleted
        ' at the end of the refresh.
        Dim xlAxis As XL.Axis = Nothing
        Dim xlDataLabel As XL.DataLabel = Nothing
        Dim xlDataLabels As XL.DataLabels = Nothing
        ' Refers to the _DATA_AXIS_CHECK name. The check column holds one flag per axis row, and
        ' the axis data formulas read their own row's flag.
        Dim xlCalcAxisBoolName As XL.Name = Nothing

        ' These defaults are replaced once the chart is recognised by its prefix.
        Dim ChartSizeFront As Double = VELBENO_Language.ChtSizeFront
        ' The back size default. For a prefixed chart it is overwritten from the computed size
        ' before ChangeChartSize runs, and for any other chart it is not used at all.
        Dim ChartSizeBack As Double = VELBENO_Language.ChtSizeBack

        ' Entry log line. The END line after the Using block follows it even when the body fails,
        ' because the outer Catch logs the exception and does not rethrow it.
        Log.InfoExtended("BEG", "RefreshChartDataBAR", 3590)

        ' The Using block ends after the Try, so its disposal follows the Finally releases.
        Using New VELBENO_PerformanceBoost(xlApp)
            ' Exceptions from anywhere in this block are logged by the Catch below and do not
            ' reach the caller. The only exceptions are those handled by the inner axis-name Try
            ' and the label Try.
            Try
                ' Names and the calc sheet come from ActiveWorkbook, not from the chart. The
                ' chart is expected to belong to the active workbook.
                xlWB = xlApp.ActiveWorkbook
                ' A workbook without the calc sheet throws here, and the outer Catch logs it.
                xlCalcSheet = CType(xlWB.Worksheets(VELBENO_Language.CalcSheetName), XL.Worksheet)
                ' All marker lookups run against this one collection. A name must therefore be
                ' defined in the active workbook for the chart to refresh.
                xlNameColl = xlWB.Names
                ' The chart argument is used directly. Nothing here checks that it belongs to
                ' ActiveWorkbook.
                xlCh = paramChart
                xlArea = xlCh.ChartArea
                xlPlot = xlCh.PlotArea
                xlChShp = xlCh.Shapes
                ' The series collection is fetched once and walked by index in three separate
                ' passes: point formatting, label linking and the Axis series update. Count is
                ' read again at the start of each pass.
                xlSerCol = CType(xlCh.SeriesCollection(), XL.SeriesCollection)

                ' The chart's first embedded shape carries the marker name. If it is missing,
                ' the routine leaves the Try and only the Finally releases run.
                If xlChShp.Item(1) IsNot Nothing Then
                    ' The first shape is kept for its Name only. No other shape of the chart is
                    ' examined.
                    xlShp = xlChShp.Item(1)
                Else
                    Exit Try
                End If

                ' Charts whose first shape name does not start with PrefixCht are left
                ' untouched.
                If Left(xlShp.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then

                    'build name range markers for front- and back end cht connectors
                    Dim HashPos As Integer = xlShp.Name.IndexOf("#")
                    ' For a shape name P & "12#b", where P is PrefixCht, HashPos is 2 plus the
                    ' length of P and ChartMarkerFront becomes P & "12". A name without "#" gives
                    ' HashPos -1, and Left then throws an ArgumentException, which ends in the
                    ' outer Catch.
                    Dim ChartMarkerFront As String = Left(xlShp.Name, HashPos)
                    ' Replace swaps every occurrence of PrefixCht in the marker, not only the
                    ' leading one. All calc names below are built from this marker.
                    Dim ChartMarker As String = Replace(ChartMarkerFront, VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                    ' Both sizes are replaced by the value computed from this chart. The
                    ' language defaults are therefore not what the final resize receives.
                    ChartSizeFront = ReturnInitialChartSizeCorrection(xlCh)
                    ChartSizeBack = ChartSizeFront

                    ' The calc columns are fixed offsets from CalcSheetFirstColumn, and the
                    ' axis check column sits one column to its left. Every name below is
                    ' re-pointed into its column, so changing an offset moves that name.
                    Dim CalcColAxisCheckName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn - 1))
                    ' Offset 0, CalcSheetFirstColumn itself, is never written by this routine. The
                    ' input columns start at offset 1, and the check column sits at offset -1.
                    Dim CalcColFrontInputName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 1))
                    Dim CalcColBackInputName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 2))
                    Dim CalcColAxisInputName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 3))
                    ' Each data column sits three columns to the right of its input column (offset
                    ' 1 to 4, 2 to 5, 3 to 6). Each data formula reads the input cell on the same
                    ' row.
                    Dim CalcColFrontDataName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 4))
                    Dim CalcColBackDataName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 5))
                    Dim CalcColAxisDataName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 6))
                    ' The variance-line columns at offsets 7 and 8 read the front and back data
                    ' columns on the same row, not the input columns.
                    Dim CalcColVLFrontName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 7))
                    Dim CalcColVLBackName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 8))
                    ' Offsets 9 to 12 are the front label columns (switch, position, plus, minus),
                    ' and offsets 13 to 16 are the back ones in the same order.
                    Dim CalcColLabFrontSwitchName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 9))
                    Dim CalcColLabFrontPosName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 10))
                    Dim CalcColLabFrontPlusName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 11))
                    Dim CalcColLabFrontMinusName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 12))
                    Dim CalcColLabBackSwitchName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 13))
                    Dim CalcColLabBackPosName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 14))
                    Dim CalcColLabBackPlusName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 15))
                    Dim CalcColLabBackMinusName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 16))
                    ' Offsets 17 to 27 are not touched here. The highlight and border columns
                    ' start at offset 28 and run to offset 51.
                    Dim CalcColBGColorFrontName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 28))
                    ' Each highlight group keeps the order flag, A, R, G, B, pattern. The front
                    ' uses offsets 28 to 33 and the back uses 34 to 39.
                    Dim CalcColBGColorFrontAName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 29))
                    Dim CalcColBGColorFrontRName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 30))
                    Dim CalcColBGColorFrontGName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 31))
                    Dim CalcColBGColorFrontBName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 32))
                    Dim CalcColBGColorFrontPatName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 33))
                    Dim CalcColBGColorBackName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 34))
                    Dim CalcColBGColorBackAName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 35))
                    Dim CalcColBGColorBackRName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 36))
                    Dim CalcColBGColorBackGName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 37))
                    Dim CalcColBGColorBackBName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 38))
                    Dim CalcColBGColorBackPatName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 39))
                    ' Border groups keep the order A, R, G, B, line pattern, line style. The front
                    ' uses offsets 40 to 45 and the back uses 46 to 51.
                    Dim CalcColBGBorderFrontAName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 40))
                    Dim CalcColBGBorderFrontRName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 41))
                    Dim CalcColBGBorderFrontGName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 42))
                    Dim CalcColBGBorderFrontBName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 43))
                    Dim CalcColBGBorderFrontLPName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 44))
                    Dim CalcColBGBorderFrontLSName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 45))
                    Dim CalcColBGBorderBackAName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 46))
                    Dim CalcColBGBorderBackRName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 47))
                    Dim CalcColBGBorderBackGName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 48))
                    Dim CalcColBGBorderBackBName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 49))
                    Dim CalcColBGBorderBackLPName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 50))
                    Dim CalcColBGBorderBackLSName As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 51))

                    ' The _INPUT names hold the raw links or pivot values. The matching data
                    ' names without _INPUT hold the filtered values.
                    Dim CalcDDCPNameAxis As String = ChartMarker & "_DATA_AXIS_INPUT"
                    Dim CalcDDCPNameFront As String = ChartMarker & "_DATA_FRONT_INPUT"
                    Dim CalcDDCPNameBack As String = ChartMarker & "_DATA_BACK_INPUT"

                    Dim CalcDDCPNameFrontData As String = ChartMarker & "_DATA_FRONT"
                    Dim CalcDDCPNameBackData As String = ChartMarker & "_DATA_BACK"
                    Dim CalcDDCPNameAxisData As String = ChartMarker & "_DATA_AXIS"
                    ' The check name begins with the axis data name's text. Names.Item matches
                    ' whole names, so the two are still looked up as separate names.
                    Dim CalcDDCPNameAxisBool As String = ChartMarker & "_DATA_AXIS_CHECK"

                    ' Variance-line names end in _VL0_F and _VL0_B. These are the only variance
                    ' names this routine re-points.
                    Dim CalcNameVLFrontRange As String = ChartMarker & "_VL0_F"
                    Dim CalcNameVLBackRange As String = ChartMarker & "_VL0_B"

                    ' The _VAL_PL and _VAL_MN texts built here are also what the label pass
                    ' searches for inside series formulas. A label series must therefore reference
                    ' these names for its labels to be relinked.
                    Dim CalcNameVLSwitchFrontRange As String = ChartMarker & "_LAB_FRONT_SWITCH"
                    Dim CalcNameFrontPositiveLabelRange As String = ChartMarker & "_LAB_FRONT_POS"
                    Dim CalcNameFrontPositiveLabelValueRange As String = ChartMarker & "_LAB_FRONT_VAL_PL"
                    Dim CalcNameFrontNegativeLabelValueRange As String = ChartMarker & "_LAB_FRONT_VAL_MN"

                    Dim CalcNameVLSwitchBackRange As String = ChartMarker & "_LAB_BACK_SWITCH"
                    Dim CalcNameBackPositiveLabelRange As String = ChartMarker & "_LAB_BACK_POS"
                    Dim CalcNameBackPositiveLabelValueRange As String = ChartMarker & "_LAB_BACK_VAL_PL"
                    Dim CalcNameBackNegativeLabelValueRange As String = ChartMarker & "_LAB_BACK_VAL_MN"

                    ' The highlight names extend the data names, so they start with the same
                    ' text that the series matching looks for.
                    Dim CalcNameBGColorFrontRange As String = CalcDDCPNameFrontData & "_HIGHLIGHT_C"
                    Dim CalcNameBGColorFrontARange As String = CalcDDCPNameFrontData & "_HIGHLIGHT_A"
                    Dim CalcNameBGColorFrontRRange As String = CalcDDCPNameFrontData & "_HIGHLIGHT_R"
                    Dim CalcNameBGColorFrontGRange As String = CalcDDCPNameFrontData & "_HIGHLIGHT_G"
                    Dim CalcNameBGColorFrontBRange As String = CalcDDCPNameFrontData & "_HIGHLIGHT_B"
                    Dim CalcNameBGColorFrontPatRange As String = CalcDDCPNameFrontData & "_HIGHLIGHT_P"

                    Dim CalcNameBGColorBackRange As String = CalcDDCPNameBackData & "_HIGHLIGHT_C"
                    Dim CalcNameBGColorBackARange As String = CalcDDCPNameBackData & "_HIGHLIGHT_A"
                    Dim CalcNameBGColorBackRRange As String = CalcDDCPNameBackData & "_HIGHLIGHT_R"
                    Dim CalcNameBGColorBackGRange As String = CalcDDCPNameBackData & "_HIGHLIGHT_G"
                    Dim CalcNameBGColorBackBRange As String = CalcDDCPNameBackData & "_HIGHLIGHT_B"
                    Dim CalcNameBGColorBackPatRange As String = CalcDDCPNameBackData & "_HIGHLIGHT_P"

                    ' Border names add _HIGHLIGHT_BF_ to the front data name and _HIGHLIGHT_BB_ to
                    ' the back data name, so they too contain the data name text.
                    Dim CalcNameBGColorFrontALine As String = CalcDDCPNameFrontData & "_HIGHLIGHT_BF_A"
                    Dim CalcNameBGColorFrontRLine As String = CalcDDCPNameFrontData & "_HIGHLIGHT_BF_R"
                    Dim CalcNameBGColorFrontGLine As String = CalcDDCPNameFrontData & "_HIGHLIGHT_BF_G"
                    Dim CalcNameBGColorFrontBLine As String = CalcDDCPNameFrontData & "_HIGHLIGHT_BF_B"
                    Dim CalcNameBGColorFrontLPLine As String = CalcDDCPNameFrontData & "_HIGHLIGHT_BF_LP"
                    Dim CalcNameBGColorFrontLSLine As String = CalcDDCPNameFrontData & "_HIGHLIGHT_BF_LS"

                    Dim CalcNameBGColorBackALine As String = CalcDDCPNameBackData & "_HIGHLIGHT_BB_A"
                    Dim CalcNameBGColorBackRLine As String = CalcDDCPNameBackData & "_HIGHLIGHT_BB_R"
                    Dim CalcNameBGColorBackGLine As String = CalcDDCPNameBackData & "_HIGHLIGHT_BB_G"
                    Dim CalcNameBGColorBackBLine As String = CalcDDCPNameBackData & "_HIGHLIGHT_BB_B"
                    Dim CalcNameBGColorBackLPLine As String = CalcDDCPNameBackData & "_HIGHLIGHT_BB_LP"
                    Dim CalcNameBGColorBackLSLine As String = CalcDDCPNameBackData & "_HIGHLIGHT_BB_LS"

                    ' The chart-size name equals the shape name up to the "#". Its range
                    ' defines the calc block's first and last rows.
                    Dim ChartSizeFrontName As String = ChartMarkerFront

                    'checks whether the axis input object exists
                    Dim ExistingInputObjectAxis As Boolean
                    ' If the axis data name exists but the check name does not, the data name
                    ' stays assigned while the flag is False.
                    Try
                        ' Names.Item throws for an unknown name. If the axis data name or the
                        ' axis check name is missing, the axis stream is treated as absent.
                        xlCalcAxisName = xlNameColl.Item(CalcDDCPNameAxisData)
                        xlCalcAxisBoolName = xlNameColl.Item(CalcDDCPNameAxisBool)
                        ExistingInputObjectAxis = True
                    Catch exName As Exception
                        ExistingInputObjectAxis = False
                    End Try

                    ' Pivot mode may switch BackBool on and force the axis flag before any name is
                    ' looked up. The lookups below therefore already see the adjusted flags.
                    If PivotCheck Then
                        'pivot charts are flagged to build the axis object inside the refresh code
                        If PtDataFieldBackName <> "" Then BackBool = True
                        ' With PtAxisBool set, the axis data, axis check and axis input names
                        ' must exist. Otherwise the lookups below throw and the refresh ends
                        ' in the outer Catch.
                        If PtAxisBool Then ExistingInputObjectAxis = True
                    End If

                    ' All front names are required and are looked up before anything is
                    ' written. A missing name aborts the refresh with the calc sheet and chart
                    ' unchanged.
                    xlCalcFrontName = xlNameColl.Item(CalcDDCPNameFrontData)
                    ' When the flag was forced in pivot mode, this repeated lookup is where a
                    ' missing axis data name throws.
                    If ExistingInputObjectAxis Then xlCalcAxisName = xlNameColl.Item(CalcDDCPNameAxisData)

                    ' From here to the chart-size name, every front lookup is unconditional. The
                    ' first missing name throws, and nothing has been written at that point.
                    xlVarLineName = xlNameColl.Item(CalcNameVLFrontRange)
                    xlLabFrontSwitchName = xlNameColl.Item(CalcNameVLSwitchFrontRange)
                    xlLabFrontPosName = xlNameColl.Item(CalcNameFrontPositiveLabelRange)
                    xlLabFrontValuePlusName = xlNameColl.Item(CalcNameFrontPositiveLabelValueRange)
                    xlLabFrontValueMinusName = xlNameColl.Item(CalcNameFrontNegativeLabelValueRange)
                    xlBGColorFrontName = xlNameColl.Item(CalcNameBGColorFrontRange)
                    xlBGColorFrontAName = xlNameColl.Item(CalcNameBGColorFrontARange)
                    xlBGColorFrontRName = xlNameColl.Item(CalcNameBGColorFrontRRange)
                    xlBGColorFrontGName = xlNameColl.Item(CalcNameBGColorFrontGRange)
                    xlBGColorFrontBName = xlNameColl.Item(CalcNameBGColorFrontBRange)
                    xlBGColorFrontPatName = xlNameColl.Item(CalcNameBGColorFrontPatRange)
                    xlBGBorderFrontAName = xlNameColl.Item(CalcNameBGColorFrontALine)
                    xlBGBorderFrontRName = xlNameColl.Item(CalcNameBGColorFrontRLine)
                    xlBGBorderFrontGName = xlNameColl.Item(CalcNameBGColorFrontGLine)
                    xlBGBorderFrontBName = xlNameColl.Item(CalcNameBGColorFrontBLine)
                    xlBGBorderFrontLPName = xlNameColl.Item(CalcNameBGColorFrontLPLine)
                    xlBGBorderFrontLSName = xlNameColl.Item(CalcNameBGColorFrontLSLine)

                    ' The chart-size name is required, since it supplies the anchor row and the
                    ' row capacity of the block.
                    xlChartFrontName = xlNameColl.Item(ChartSizeFrontName)

                    ' The front input name is required in both modes, because pivot mode and range
                    ' mode both re-point it.
                    xlCalcFrontInputName = xlNameColl.Item(CalcDDCPNameFront)
                    ' The back input name is looked up only with BackBool, and the axis input
                    ' name only when the axis stream exists. Otherwise they stay Nothing,
                    ' which the guards around the axis RefersTo rely on.
                    If BackBool Then xlCalcBackInputName = xlNameColl.Item(CalcDDCPNameBack)
                    If ExistingInputObjectAxis Then xlCalcAxisInputName = xlNameColl.Item(CalcDDCPNameAxis)

                    If BackBool Then
                        ' Without BackBool every back name stays Nothing. The back RefersTo
                        ' blocks and the back number-format blocks are skipped through those
                        ' Nothing checks.
                        xlCalcBackName = xlNameColl.Item(CalcDDCPNameBackData)
                        ' The back lookups mirror the front list. With BackBool set, a missing
                        ' back name aborts the refresh before anything is written.
                        xlVarLineBackName = xlNameColl.Item(CalcNameVLBackRange)
                        xlLabBackSwitchName = xlNameColl.Item(CalcNameVLSwitchBackRange)
                        xlLabBackPosName = xlNameColl.Item(CalcNameBackPositiveLabelRange)
                        xlLabBackValuePlusName = xlNameColl.Item(CalcNameBackPositiveLabelValueRange)
                        xlLabBackValueMinusName = xlNameColl.Item(CalcNameBackNegativeLabelValueRange)
                        xlBGColorBackName = xlNameColl.Item(CalcNameBGColorBackRange)
                        xlBGColorBackAName = xlNameColl.Item(CalcNameBGColorBackARange)
                        xlBGColorBackRName = xlNameColl.Item(CalcNameBGColorBackRRange)
                        xlBGColorBackGName = xlNameColl.Item(CalcNameBGColorBackGRange)
                        xlBGColorBackBName = xlNameColl.Item(CalcNameBGColorBackBRange)
                        xlBGColorBackPatName = xlNameColl.Item(CalcNameBGColorBackPatRange)
                        xlBGBorderBackAName = xlNameColl.Item(CalcNameBGColorBackALine)
                        xlBGBorderBackRName = xlNameColl.Item(CalcNameBGColorBackRLine)
                        xlBGBorderBackGName = xlNameColl.Item(CalcNameBGColorBackGLine)
                        xlBGBorderBackBName = xlNameColl.Item(CalcNameBGColorBackBLine)
                        xlBGBorderBackLPName = xlNameColl.Item(CalcNameBGColorBackLPLine)
                        xlBGBorderBackLSName = xlNameColl.Item(CalcNameBGColorBackLSLine)
                    End If

                    'reads the formats of the last existing front data point
                    CalcRangeFront = xlCalcFrontName.RefersToRange
                    ' This count is the front length from the previous refresh, and it later
                    ' splits old rows from added ones. Example: an old count of 8 and 11 new front
                    ' cells make rows and points 9 to 11 the added ones, which receive the copied
                    ' formats.
                    Dim FrontDataRangeCount As Integer = CalcRangeFront.Count

                    ' The fill component ranges are read only to pick their cell at the old last
                    ' index.
                    FrontColorARange = xlBGColorFrontAName.RefersToRange
                    FrontColorRRange = xlBGColorFrontRName.RefersToRange
                    FrontColorGRange = xlBGColorFrontGName.RefersToRange
                    FrontColorBRange = xlBGColorFrontBName.RefersToRange
                    FrontColorPatRange = xlBGColorFrontPatName.RefersToRange
                    ' Indexing the highlight ranges by FrontDataRangeCount needs them to reach
                    ' at least as far as the data range. Item past a range's end returns the
                    ' cell below it and raises no error.
                    FrontColorACell = CType(FrontColorARange.Item(FrontDataRangeCount), XL.Range)
                    FrontColorRCell = CType(FrontColorRRange.Item(FrontDataRangeCount), XL.Range)
                    FrontColorGCell = CType(FrontColorGRange.Item(FrontDataRangeCount), XL.Range)
                    FrontColorBCell = CType(FrontColorBRange.Item(FrontDataRangeCount), XL.Range)
                    FrontColorPatCell = CType(FrontColorPatRange.Item(FrontDataRangeCount), XL.Range)
                    ' The last existing row's colours are read before the block is resized.
                    ' When the stream shrinks, that row can be among the rows cleared below.
                    ' CInt turns an empty cell into 0, and any component outside 0 to 255
                    ' makes Color.FromArgb throw into the outer Catch.
                    Dim FrontFillColor As Color = Color.FromArgb(CInt(FrontColorACell.Value), CInt(FrontColorRCell.Value), CInt(FrontColorGCell.Value), CInt(FrontColorBCell.Value))
                    ' The raw pattern code is kept in FrontColorPatCell as well as translated
                    ' here. Added rows store the raw code, and the chart formatting switches
                    ' on it.
                    Dim FrontPattern As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(CInt(FrontColorPatCell.Value))

                    ' Border cells are picked at the same old last index as the fill cells, so
                    ' fill and border come from one row.
                    FrontBorderARange = xlBGBorderFrontAName.RefersToRange
                    FrontBorderRRange = xlBGBorderFrontRName.RefersToRange
                    FrontBorderGRange = xlBGBorderFrontGName.RefersToRange
                    FrontBorderBRange = xlBGBorderFrontBName.RefersToRange
                    FrontBorderLPRange = xlBGBorderFrontLPName.RefersToRange
                    FrontBorderLSRange = xlBGBorderFrontLSName.RefersToRange
                    FrontBorderACell = CType(FrontBorderARange.Item(FrontDataRangeCount), XL.Range)
                    FrontBorderRCell = CType(FrontBorderRRange.Item(FrontDataRangeCount), XL.Range)
                    FrontBorderGCell = CType(FrontBorderGRange.Item(FrontDataRangeCount), XL.Range)
                    FrontBorderBCell = CType(FrontBorderBRange.Item(FrontDataRangeCount), XL.Range)
                    FrontBorderLPCell = CType(FrontBorderLPRange.Item(FrontDataRangeCount), XL.Range)
                    FrontBorderLSCell = CType(FrontBorderLSRange.Item(FrontDataRangeCount), XL.Range)
                    ' The border colour follows the same rule as the fill colour. Empty cells
                    ' count as 0, and any component outside 0 to 255 throws into the outer Catch.
                    Dim FrontBorderColor As Color = Color.FromArgb(CInt(FrontBorderACell.Value), CInt(FrontBorderRCell.Value), CInt(FrontBorderGCell.Value), CInt(FrontBorderBCell.Value))
                    ' The raw dash and line codes are kept for writing into added rows. The
                    ' translated styles are used only for the chart points.
                    Dim FrontBorderLP As Integer = CInt(FrontBorderLPCell.Value)
                    ' The dash and line style enums come from translator functions keyed by the
                    ' stored integers. Only the translated values reach the chart, while the raw
                    ' integers are what new calc rows receive.
                    Dim FrontDashStyle As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(FrontBorderLP)
                    Dim FrontBorderLS As Integer = CInt(FrontBorderLSCell.Value)
                    Dim FrontLineStyle As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(FrontBorderLS)

                    ' Without BackBool these back variables keep their default values. They are
                    ' only read in blocks guarded by BackBool or by the back names being assigned.
                    Dim BackDataRangeCount As Integer
                    Dim BackFillColor As Color
                    Dim BackPattern As MsoPatternType
                    Dim BackBorderColor As Color
                    Dim BackBorderLP As Integer
                    Dim BackDashStyle As MsoLineDashStyle
                    Dim BackBorderLS As Integer
                    Dim BackLineStyle As MsoLineStyle

                    'reads the formats of the last existing back data point
                    If BackBool Then
                        ' The back template reads mirror the front ones. They use the back data
                        ' name's old length as the index into each back highlight and border
                        ' column.
                        CalcRangeBack = xlCalcBackName.RefersToRange
                        BackDataRangeCount = CalcRangeBack.Count
                        BackColorARange = xlBGColorBackAName.RefersToRange
                        BackColorRRange = xlBGColorBackRName.RefersToRange
                        BackColorGRange = xlBGColorBackGName.RefersToRange
                        BackColorBRange = xlBGColorBackBName.RefersToRange
                        BackColorPatRange = xlBGColorBackPatName.RefersToRange
                        BackColorACell = CType(BackColorARange.Item(BackDataRangeCount), XL.Range)
                        BackColorRCell = CType(BackColorRRange.Item(BackDataRangeCount), XL.Range)
                        BackColorGCell = CType(BackColorGRange.Item(BackDataRangeCount), XL.Range)
                        BackColorBCell = CType(BackColorBRange.Item(BackDataRangeCount), XL.Range)
                        BackColorPatCell = CType(BackColorPatRange.Item(BackDataRangeCount), XL.Range)
                        ' The back colour follows the same 0 to 255 rule as the front colour, and
                        ' so does the back border colour below.
                        BackFillColor = Color.FromArgb(CInt(BackColorACell.Value), CInt(BackColorRCell.Value), CInt(BackColorGCell.Value), CInt(BackColorBCell.Value))
                        BackPattern = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(CInt(BackColorPatCell.Value))

                        BackBorderARange = xlBGBorderBackAName.RefersToRange
                        BackBorderRRange = xlBGBorderBackRName.RefersToRange
                        BackBorderGRange = xlBGBorderBackGName.RefersToRange
                        BackBorderBRange = xlBGBorderBackBName.RefersToRange
                        BackBorderLPRange = xlBGBorderBackLPName.RefersToRange
                        BackBorderLSRange = xlBGBorderBackLSName.RefersToRange
                        BackBorderACell = CType(BackBorderARange.Item(BackDataRangeCount), XL.Range)
                        BackBorderRCell = CType(BackBorderRRange.Item(BackDataRangeCount), XL.Range)
                        BackBorderGCell = CType(BackBorderGRange.Item(BackDataRangeCount), XL.Range)
                        BackBorderBCell = CType(BackBorderBRange.Item(BackDataRangeCount), XL.Range)
                        BackBorderLPCell = CType(BackBorderLPRange.Item(BackDataRangeCount), XL.Range)
                        BackBorderLSCell = CType(BackBorderLSRange.Item(BackDataRangeCount), XL.Range)
                        BackBorderColor = Color.FromArgb(CInt(BackBorderACell.Value), CInt(BackBorderRCell.Value), CInt(BackBorderGCell.Value), CInt(BackBorderBCell.Value))
                        BackBorderLP = CInt(BackBorderLPCell.Value)
                        BackDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(BackBorderLP)
                        BackBorderLS = CInt(BackBorderLSCell.Value)
                        BackLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(BackBorderLS)
                    End If

                    'connection setup to read the input ranges
                    If Front1 <> "" Then CalcRangeFront1 = xlApp.Range(Front1)
                    If Front2 <> "" Then CalcRangeFront2 = xlApp.Range(Front2)
                    If Front3 <> "" Then CalcRangeFront3 = xlApp.Range(Front3)
                    If Front4 <> "" Then CalcRangeFront4 = xlApp.Range(Front4)

                    ' Back strings are parsed whether or not BackBool is set, so a bad back
                    ' address still aborts the refresh.
                    If Back1 <> "" Then CalcRangeBack1 = xlApp.Range(Back1)
                    If Back2 <> "" Then CalcRangeBack2 = xlApp.Range(Back2)
                    If Back3 <> "" Then CalcRangeBack3 = xlApp.Range(Back3)
                    If Back4 <> "" Then CalcRangeBack4 = xlApp.Range(Back4)

                    ' Axis strings are parsed the same way. Their cells feed the category labels
                    ' rather than the values.
                    If Axis1 <> "" Then CalcRangeFrontAxis1 = xlApp.Range(Axis1)
                    If Axis2 <> "" Then CalcRangeFrontAxis2 = xlApp.Range(Axis2)
                    If Axis3 <> "" Then CalcRangeFrontAxis3 = xlApp.Range(Axis3)
                    If Axis4 <> "" Then CalcRangeFrontAxis4 = xlApp.Range(Axis4)

                    'cells are the counting unit for data
                    Dim FrontRangeCount As Integer = 0
                    ' Cells.Count counts every cell of a block. Example: a 3-row by 2-column range
                    ' adds 6 rows to the front stream.
                    If Front1 <> "" Then
                        FrontCells1 = CalcRangeFront1.Cells
                        FrontRangeCount = FrontCells1.Count
                    End If
                    If Front2 <> "" Then
                        FrontCells2 = CalcRangeFront2.Cells
                        FrontRangeCount = FrontRangeCount + FrontCells2.Count
                    End If
                    If Front3 <> "" Then
                        FrontCells3 = CalcRangeFront3.Cells
                        FrontRangeCount = FrontRangeCount + FrontCells3.Count
                    End If
                    If Front4 <> "" Then
                        FrontCells4 = CalcRangeFront4.Cells
                        FrontRangeCount = FrontRangeCount + FrontCells4.Count
                    End If

                    ' Back cells are counted even when BackBool is False, so they can raise
                    ' the row total without any back formulas being written.
                    Dim BackRangeCount As Integer = 0
                    If Back1 <> "" Then
                        BackCells1 = CalcRangeBack1.Cells
                        BackRangeCount = BackRangeCount + BackCells1.Count
                    End If
                    If Back2 <> "" Then
                        BackCells2 = CalcRangeBack2.Cells
                        BackRangeCount = BackRangeCount + BackCells2.Count
                    End If
                    If Back3 <> "" Then
                        BackCells3 = CalcRangeBack3.Cells
                        BackRangeCount = BackRangeCount + BackCells3.Count
                    End If
                    If Back4 <> "" Then
                        BackCells4 = CalcRangeBack4.Cells
                        BackRangeCount = BackRangeCount + BackCells4.Count
                    End If

                    ' Axis cells get their own total, which also competes for the block's row
                    ' count.
                    Dim FirstAxisRangeCount As Integer = 0
                    If Axis1 <> "" Then
                        AxisCells1 = CalcRangeFrontAxis1.Cells
                        FirstAxisRangeCount = FirstAxisRangeCount + AxisCells1.Count
                    End If
                    If Axis2 <> "" Then
                        AxisCells2 = CalcRangeFrontAxis2.Cells
                        FirstAxisRangeCount = FirstAxisRangeCount + AxisCells2.Count
                    End If
                    If Axis3 <> "" Then
                        AxisCells3 = CalcRangeFrontAxis3.Cells
                        FirstAxisRangeCount = FirstAxisRangeCount + AxisCells3.Count
                    End If
                    If Axis4 <> "" Then
                        AxisCells4 = CalcRangeFrontAxis4.Cells
                        FirstAxisRangeCount = FirstAxisRangeCount + AxisCells4.Count
                    End If

                    ' These lists are only filled in pivot mode. Range mode builds address arrays
                    ' instead.
                    Dim DataArrayFront As New List(Of Object)
                    Dim DataArrayBack As New List(Of Object)
                    Dim DataArrayFrontAxis As New List(Of Object)

                    'stream to read pivot data
                    Dim DataItemsFront As New List(Of VELBENO_DataConnector.DataItem)
                    Dim DataItemsBack As New List(Of VELBENO_DataConnector.DataItem)

                    'read pivot
                    If PivotCheck Then
                        ' The front read runs only when a front field name is given. Otherwise
                        ' DataItemsFront stays the empty list created above, and its Count of 0
                        ' becomes the front row count.
                        If PtDataFieldFrontName <> "" Then
                            DataItemsFront = VELBENO_DataConnector.ReadPivotData(PtShName, PtName, PtDataFieldFrontName, PtGrandTotal, PtSmartSort)
                        End If

                        If PtDataFieldBackName <> "" Then
                            DataItemsBack = VELBENO_DataConnector.ReadPivotData(PtShName, PtName, PtDataFieldBackName, PtGrandTotal, PtSmartSort)
                        End If

                        ' Values are copied in pivot order, so row i of the front input column
                        ' holds item i.
                        If PtDataFieldFrontName <> "" Then
                            For Each pItem As VELBENO_DataConnector.DataItem In DataItemsFront
                                DataArrayFront.Add(pItem.Value)
                            Next
                        End If

                        ' Back values are kept in their own list. Front and back rows are
                        ' therefore aligned only by position, not by item name.
                        If PtDataFieldBackName <> "" Then
                            For Each pItem As VELBENO_DataConnector.DataItem In DataItemsBack
                                DataArrayBack.Add(pItem.Value)
                            Next
                        End If

                        ' When both fields are given, the axis list holds only the front
                        ' names. The back field must not return more items than the front one,
                        ' since the axis paste below runs to the larger count.
                        If PtDataFieldFrontName <> "" Then
                            For Each pItem As VELBENO_DataConnector.DataItem In DataItemsFront
                                'prepare label inputs, enough to take front labels
                                DataArrayFrontAxis.Add(pItem.Name)
                            Next
                        Else
                            ' Back item names become axis labels only when no front field was
                            ' given.
                            If PtDataFieldBackName <> "" Then
                                For Each pItem As VELBENO_DataConnector.DataItem In DataItemsBack
                                    'prepare label inputs, takes back labels as backup
                                    DataArrayFrontAxis.Add(pItem.Name)
                                Next
                            End If
                        End If

                        ' In pivot mode the counts come from the pivot items. The range
                        ' strings are then expected to be empty, because the address arrays
                        ' below are sized from these counts.
                        FrontRangeCount = DataItemsFront.Count
                        BackRangeCount = DataItemsBack.Count
                        ' The axis row count is the larger of the two value lists. Example: 12
                        ' front and 9 back items give 12 axis rows.
                        FirstAxisRangeCount = Math.Max(DataArrayFront.Count, DataArrayBack.Count)
                    End If

                    'initialize lookup row input
                    CalcFirstRowRng = xlChartFrontName.RefersToRange
                    ' The first cell of the chart-size name is the anchor row, and data rows
                    ' start one row below it. The row number is captured as an integer before
                    ' rows are inserted, and inserts happen below it, so it stays valid.
                    CalcFirstRowOneRng = CType(CalcFirstRowRng.Item(1), XL.Range)
                    Dim CalcFirstRowOneRow As Integer = CalcFirstRowOneRng.Row
                    ' Inserting at the closing row pushes it down, and because each insert lands
                    ' inside the name's span, the chart-size name grows by one row per pass.
                    CalcLastRowRng = CType(CalcFirstRowRng.Item(CalcFirstRowRng.Count), XL.Range)
                    ' The block is sized to the longest of the three streams. Example: 12
                    ' front, 10 back and 12 axis cells give 12 rows.
                    Dim ChartDataRowsCount As Integer = Math.Max(FirstAxisRangeCount, Math.Max(FrontRangeCount, BackRangeCount))
                    ' The chart-size name is taken as one column holding one leading row, the
                    ' data rows, and one closing row. Count minus 2 is therefore the number of
                    ' data rows the block can hold. Example: a name covering rows 5 to 16 has
                    ' Count 12, anchor row 5, data rows 6 to 15, closing row 16, and 10 rows
                    ' available.
                    Dim CalcRowsAvailable As Integer = CalcFirstRowRng.Count - 2

                    'inserts rows above the last calculation row if needed, else clears the surplus rows
                    If ChartDataRowsCount > CalcRowsAvailable Then
                        ' Example: 14 needed and 10 available runs four passes. The name grows
                        ' from 12 to 16 cells, which again leaves exactly 14 data rows between the
                        ' anchor and the closing row.
                        For i As Integer = ChartDataRowsCount - CalcRowsAvailable To 1 Step -1
                            ' EntireRow shifts every column of the calc sheet on that row, not
                            ' just this chart's columns.
                            CalcLastRowRng.EntireRow.Insert()
                        Next
                    Else
                        ' Surplus rows are cleared, not deleted, so the block never shrinks.
                        ' Example: 10 available and 7 needed clears offsets -3 to -1 from row
                        ' 16, which are rows 13 to 15. EntireRow.Clear wipes the whole sheet
                        ' row, including the highlight and border columns of those rows.
                        For i As Integer = CalcRowsAvailable - ChartDataRowsCount To 1 Step -1
                            ' After clearing, these rows lie outside every re-pointed name, since
                            ' each name ends at the anchor row plus its own stream count.
                            CalcLastRowRng.Offset(-i, 0).EntireRow.Clear()
                        Next
                    End If

                    ' This is called after the block has its final size and before any formula
                    ' is written.
                    VELBENO_ChartsMisc.VELBENO_VarianceLine.RePositionVL(xlCh, ChartDataRowsCount)

                    'read excel data addresses
                    Dim FrontArray(FrontRangeCount - 1) As String
                    ' The pointer is 1-based and carries on from Front1 to Front4, so later ranges
                    ' append. Example: 3 cells in Front1 and 2 in Front2 fill slots 0 to 2 and
                    ' then 3 to 4. A count of 0 gives an array with upper bound -1 and no
                    ' elements.
                    Dim FrontArrayPointer As Integer = 1

                    If Front1 <> "" Then
                        ' Item(k) walks a rectangular block row by row. Example: a 2 by 2 range
                        ' gives its top-left, top-right, bottom-left and bottom-right cells in
                        ' that order, and they become consecutive calc rows.
                        For k As Integer = 1 To FrontCells1.Count
                            SourceCell = CType(CalcRangeFront1.Item(k), XL.Range)
                            SourceSheet = SourceCell.Worksheet
                            ' Only the sheet name is kept, so the link formula resolves against a
                            ' sheet of that name in the calc sheet's workbook. Apostrophes are
                            ' doubled: sheet Q1's with cell B2 gives 'Q1''s'!$B$2.
                            Dim FrontSheetName1 As String = SourceSheet.Name
                            ' The address gets the quoted sheet name and Excel's default
                            ' absolute form. Example: sheet Data, cell C4 gives 'Data'!$C$4.
                            FrontArray(FrontArrayPointer - 1) = "'" & FrontSheetName1.Replace("'", "''") & "'!" & SourceCell.Address
                            FrontArrayPointer = FrontArrayPointer + 1
                            ' Reset on each pass so that Finally only sees a cell left from an
                            ' iteration an exception interrupted.
                            SourceCell = Nothing
                            SourceSheet = Nothing
                        Next
                    End If

                    ' Front2 to Front4 repeat the same pass, each continuing from where the
                    ' pointer of the previous range stopped.
                    If Front2 <> "" Then
                        For k As Integer = 1 To FrontCells2.Count
                            SourceCell = CType(CalcRangeFront2.Item(k), XL.Range)
                            SourceSheet = SourceCell.Worksheet
                            Dim FrontSheetName2 As String = SourceSheet.Name
                            FrontArray(FrontArrayPointer - 1) = "'" & FrontSheetName2.Replace("'", "''") & "'!" & SourceCell.Address
                            FrontArrayPointer = FrontArrayPointer + 1
                            SourceCell = Nothing
                            SourceSheet = Nothing
                        Next
                    End If

                    If Front3 <> "" Then
                        For k As Integer = 1 To FrontCells3.Count
                            SourceCell = CType(CalcRangeFront3.Item(k), XL.Range)
                            SourceSheet = SourceCell.Worksheet
                            Dim FrontSheetName3 As String = SourceSheet.Name
                            FrontArray(FrontArrayPointer - 1) = "'" & FrontSheetName3.Replace("'", "''") & "'!" & SourceCell.Address
                            FrontArrayPointer = FrontArrayPointer + 1
                            SourceCell = Nothing
                            SourceSheet = Nothing
                        Next
                    End If

                    If Front4 <> "" Then
                        For k As Integer = 1 To FrontCells4.Count
                            SourceCell = CType(CalcRangeFront4.Item(k), XL.Range)
                            SourceSheet = SourceCell.Worksheet
                            Dim FrontSheetName4 As String = SourceSheet.Name
                            FrontArray(FrontArrayPointer - 1) = "'" & FrontSheetName4.Replace("'", "''") & "'!" & SourceCell.Address
                            FrontArrayPointer = FrontArrayPointer + 1
                            SourceCell = Nothing
                            SourceSheet = Nothing
                        Next
                    End If

                    ' Back addresses are gathered whenever back strings are given, but they only
                    ' become formulas when BackBool is set.
                    Dim BackArray(BackRangeCount - 1) As String
                    Dim BackArrayPointer As Integer = 1

                    If Back1 <> "" Then
                        For k As Integer = 1 To BackCells1.Count
                            SourceCell = CType(CalcRangeBack1.Item(k), XL.Range)
                            SourceSheet = SourceCell.Worksheet
                            Dim BackSheetName1 As String = SourceSheet.Name
                            BackArray(BackArrayPointer - 1) = "'" & BackSheetName1.Replace("'", "''") & "'!" & SourceCell.Address
                            BackArrayPointer = BackArrayPointer + 1
                            SourceCell = Nothing
                            SourceSheet = Nothing
                        Next
                    End If

                    If Back2 <> "" Then
                        For k As Integer = 1 To BackCells2.Count
                            SourceCell = CType(CalcRangeBack2.Item(k), XL.Range)
                            SourceSheet = SourceCell.Worksheet
                            Dim BackSheetName2 As String = SourceSheet.Name
                            BackArray(BackArrayPointer - 1) = "'" & BackSheetName2.Replace("'", "''") & "'!" & SourceCell.Address
                            BackArrayPointer = BackArrayPointer + 1
                            SourceCell = Nothing
                            SourceSheet = Nothing
                        Next
                    End If

                    If Back3 <> "" Then
                        For k As Integer = 1 To BackCells3.Count
                            SourceCell = CType(CalcRangeBack3.Item(k), XL.Range)
                            SourceSheet = SourceCell.Worksheet
                            Dim BackSheetName3 As String = SourceSheet.Name
                            BackArray(BackArrayPointer - 1) = "'" & BackSheetName3.Replace("'", "''") & "'!" & SourceCell.Address
                            BackArrayPointer = BackArrayPointer + 1
                            SourceCell = Nothing
                            SourceSheet = Nothing
                        Next
                    End If

                    If Back4 <> "" Then
                        For k As Integer = 1 To BackCells4.Count
                            SourceCell = CType(CalcRangeBack4.Item(k), XL.Range)
                            SourceSheet = SourceCell.Worksheet
                            Dim BackSheetName4 As String = SourceSheet.Name
                            BackArray(BackArrayPointer - 1) = "'" & BackSheetName4.Replace("'", "''") & "'!" & SourceCell.Address
                            BackArrayPointer = BackArrayPointer + 1
                            SourceCell = Nothing
                            SourceSheet = Nothing
                        Next
                    End If

                    ' Axis addresses are collected the same way. In range mode each one becomes
                    ' one category label row.
                    Dim AxisArray(FirstAxisRangeCount - 1) As String
                    Dim AxisArrayPointer As Integer = 1

                    If Axis1 <> "" Then
                        For k As Integer = 1 To AxisCells1.Count
                            SourceCell = CType(CalcRangeFrontAxis1.Item(k), XL.Range)
                            SourceSheet = SourceCell.Worksheet
                            Dim AxisSheetName1 As String = SourceSheet.Name
                            AxisArray(AxisArrayPointer - 1) = "'" & AxisSheetName1.Replace("'", "''") & "'!" & SourceCell.Address
                            AxisArrayPointer = AxisArrayPointer + 1
                            SourceCell = Nothing
                            SourceSheet = Nothing
                        Next
                    End If

                    If Axis2 <> "" Then
                        For k As Integer = 1 To AxisCells2.Count
                            SourceCell = CType(CalcRangeFrontAxis2.Item(k), XL.Range)
                            SourceSheet = SourceCell.Worksheet
                            Dim AxisSheetName2 As String = SourceSheet.Name
                            AxisArray(AxisArrayPointer - 1) = "'" & AxisSheetName2.Replace("'", "''") & "'!" & SourceCell.Address
                            AxisArrayPointer = AxisArrayPointer + 1
                            SourceCell = Nothing
                            SourceSheet = Nothing
                        Next
                    End If

                    If Axis3 <> "" Then
                        For k As Integer = 1 To AxisCells3.Count
                            SourceCell = CType(CalcRangeFrontAxis3.Item(k), XL.Range)
                            SourceSheet = SourceCell.Worksheet
                            Dim AxisSheetName3 As String = SourceSheet.Name
                            AxisArray(AxisArrayPointer - 1) = "'" & AxisSheetName3.Replace("'", "''") & "'!" & SourceCell.Address
                            AxisArrayPointer = AxisArrayPointer + 1
                            SourceCell = Nothing
                            SourceSheet = Nothing
                        Next
                    End If

                    If Axis4 <> "" Then
                        For k As Integer = 1 To AxisCells4.Count
                            SourceCell = CType(CalcRangeFrontAxis4.Item(k), XL.Range)
                            SourceSheet = SourceCell.Worksheet
                            Dim AxisSheetName4 As String = SourceSheet.Name
                            AxisArray(AxisArrayPointer - 1) = "'" & AxisSheetName4.Replace("'", "''") & "'!" & SourceCell.Address
                            AxisArrayPointer = AxisArrayPointer + 1
                            SourceCell = Nothing
                            SourceSheet = Nothing
                        Next
                    End If

                    ' The counts are set again from the pivot lists and equal the values assigned
                    ' during the pivot read.
                    If PivotCheck Then
                        FrontRangeCount = DataItemsFront.Count
                        BackRangeCount = DataItemsBack.Count
                        FirstAxisRangeCount = Math.Max(DataArrayFront.Count, DataArrayBack.Count)

                        'paste pivot values for the front stream
                        If FrontRangeCount <> 0 Then
                            ' With no front items this block is skipped, and the front input name
                            ' keeps its previous target.
                            For i As Integer = 1 To FrontRangeCount
                                ' Row CalcFirstRowOneRow + i is data row i. Example: with the
                                ' anchor on row 5, i = 1 writes row 6.
                                ChartMultiDDCPCell = xlCalcSheet.Range(CalcColFrontInputName & (CalcFirstRowOneRow + i))
                                ' Pivot values are pasted as constants. They do not follow
                                ' later pivot changes until this routine runs again.
                                ChartMultiDDCPCell.Value = DataArrayFront(i - 1)
                                ChartMultiDDCPCell = Nothing
                            Next
                            ' The input name is re-pointed to exactly the filled rows.
                            ' Anything reading it sees FrontRangeCount rows starting below the
                            ' anchor.
                            xlCalcFrontInputName.RefersTo = xlCalcSheet.Range(CalcColFrontInputName & (CalcFirstRowOneRow + 1) & ":" & CalcColFrontInputName & (CalcFirstRowOneRow + FrontRangeCount))
                        End If

                        'paste pivot values for the back stream
                        If BackRangeCount <> 0 Then
                            ' Back items exist only when a back field was named, and that name
                            ' also set BackBool. The back input name used below has therefore been
                            ' looked up.
                            For i As Integer = 1 To BackRangeCount
                                ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBackInputName & (CalcFirstRowOneRow + i))
                                ChartMultiDDCPCell.Value = DataArrayBack(i - 1)
                                ChartMultiDDCPCell = Nothing
                            Next
                            ' The back input name covers only the filled back rows, which can be
                            ' fewer than the front rows.
                            xlCalcBackInputName.RefersTo = xlCalcSheet.Range(CalcColBackInputName & (CalcFirstRowOneRow + 1) & ":" & CalcColBackInputName & (CalcFirstRowOneRow + BackRangeCount))
                        End If

                        'paste pivot labels for the axis stream
                        For i As Integer = 1 To FirstAxisRangeCount
                            ' Item names are written as constants in the same order as the values,
                            ' so label i belongs to value i.
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColAxisInputName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell.Value = DataArrayFrontAxis(i - 1)
                            ChartMultiDDCPCell = Nothing
                        Next

                        ' The axis input name exists only when the axis stream was found or
                        ' forced. Without it, the label cells are written but no name points
                        ' at them.
                        If xlCalcAxisInputName IsNot Nothing Then
                            xlCalcAxisInputName.RefersTo = xlCalcSheet.Range(CalcColAxisInputName & (CalcFirstRowOneRow + 1) & ":" & CalcColAxisInputName & (CalcFirstRowOneRow + FirstAxisRangeCount))
                        End If
                    Else
                        'links the front input cells to the source cells
                        For i As Integer = 1 To FrontRangeCount
                            ' In range mode the input cell keeps a live link, so later edits to
                            ' the source show up on recalculation without another refresh.
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColFrontInputName & (CalcFirstRowOneRow + i))
                            ' A blank or text source cell becomes "" rather than 0 or text, so
                            ' the chart gets no number for it. Example: 'Data'!$C$4 holding 12
                            ' gives 12, while holding n/a gives "".
                            ChartMultiDDCPCell.Formula = "=IF(OR(ISBLANK(" & FrontArray(i - 1) & "),ISTEXT(" & FrontArray(i - 1) & ")),""""," & FrontArray(i - 1) & ")"
                            ChartMultiDDCPCell = Nothing
                        Next

                        ' The name now spans data rows 1 to FrontRangeCount below the anchor. Rows
                        ' past that are not part of it, even if they still hold old values.
                        xlCalcFrontInputName.RefersTo = xlCalcSheet.Range(CalcColFrontInputName & (CalcFirstRowOneRow + 1) & ":" & CalcColFrontInputName & (CalcFirstRowOneRow + FrontRangeCount))

                        If BackBool Then
                            For i As Integer = 1 To BackRangeCount
                                ' Row i of the back input column links to the i-th back source
                                ' cell, however many front rows there are.
                                ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBackInputName & (CalcFirstRowOneRow + i))
                                ChartMultiDDCPCell.Formula = "=IF(OR(ISBLANK(" & BackArray(i - 1) & "),ISTEXT(" & BackArray(i - 1) & ")),""""," & BackArray(i - 1) & ")"
                                ChartMultiDDCPCell = Nothing
                            Next

                            xlCalcBackInputName.RefersTo = xlCalcSheet.Range(CalcColBackInputName & (CalcFirstRowOneRow + 1) & ":" & CalcColBackInputName & (CalcFirstRowOneRow + BackRangeCount))
                        End If

                        ' The axis input cells are written even without an axis stream. The
                        ' name update after the loop is what stays conditional.
                        For i As Integer = 1 To FirstAxisRangeCount
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColAxisInputName & (CalcFirstRowOneRow + i))
                            ' A blank axis source gives a single space. A direct reference to
                            ' an empty cell would show 0 as the category text.
                            ChartMultiDDCPCell.Formula = "=IF(ISBLANK(" & AxisArray(i - 1) & "),"" ""," & AxisArray(i - 1) & ")"
                            ChartMultiDDCPCell = Nothing
                        Next

                        If xlCalcAxisInputName IsNot Nothing Then
                            ' The axis input name covers exactly the written axis rows, starting
                            ' one row below the anchor.
                            xlCalcAxisInputName.RefersTo = xlCalcSheet.Range(CalcColAxisInputName & (CalcFirstRowOneRow + 1) & ":" & CalcColAxisInputName & (CalcFirstRowOneRow + FirstAxisRangeCount))
                        End If
                    End If

                    'front data column
                    For i As Integer = 1 To FrontRangeCount
                        ' Address with no arguments gives the absolute $col$row form with no
                        ' sheet, so the formula refers to the calc sheet's own input cell.
                        ReferenceCell = xlCalcSheet.Range(CalcColFrontInputName & (CalcFirstRowOneRow + i))
                        ' The data cell sits on the same row as its input cell, three columns to
                        ' the right.
                        ChartMultiDDCPCell = xlCalcSheet.Range(CalcColFrontDataName & (CalcFirstRowOneRow + i))
                        ' The same blank and text filter is applied again on the input column.
                        ' In pivot mode the input cells are constants, so text items from the
                        ' pivot also become "" here.
                        ChartMultiDDCPCell.Formula = "=IF(OR(ISBLANK(" & ReferenceCell.Address & "),ISTEXT(" & ReferenceCell.Address & ")),""""," & ReferenceCell.Address & ")"
                        ChartMultiDDCPCell = Nothing
                        ReferenceCell = Nothing
                    Next

                    ' The data name is re-pointed only after its formulas exist, so a series
                    ' on the name never sees rows without formulas.
                    xlCalcFrontName.RefersTo = xlCalcSheet.Range(CalcColFrontDataName & (CalcFirstRowOneRow + 1) & ":" & CalcColFrontDataName & (CalcFirstRowOneRow + FrontRangeCount))

                    'back data column
                    If BackBool Then
                        ' The back data formulas mirror the front ones and read the back input
                        ' column.
                        For i As Integer = 1 To BackRangeCount
                            ReferenceCell = xlCalcSheet.Range(CalcColBackInputName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBackDataName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell.Formula = "=IF(OR(ISBLANK(" & ReferenceCell.Address & "),ISTEXT(" & ReferenceCell.Address & ")),""""," & ReferenceCell.Address & ")"
                            ChartMultiDDCPCell = Nothing
                            ReferenceCell = Nothing
                        Next

                        ' The back data name is re-pointed after its formulas are written, in the
                        ' same order as the front name.
                        xlCalcBackName.RefersTo = xlCalcSheet.Range(CalcColBackDataName & (CalcFirstRowOneRow + 1) & ":" & CalcColBackDataName & (CalcFirstRowOneRow + BackRangeCount))
                    End If

                    'axis check and axis data columns
                    If ExistingInputObjectAxis Then
                        ' Every check cell in the live rows is rewritten to 1 on each refresh.
                        ' A 0 placed there earlier does not survive this routine.
                        For i As Integer = FirstAxisRangeCount To 1 Step -1
                            ' This loop runs from the last axis row upward and writes the constant
                            ' 1 into each check cell.
                            CountRange = xlCalcSheet.Range(CalcColAxisCheckName & (CalcFirstRowOneRow + i))
                            CountRange.Value = 1
                            CountRange = Nothing
                        Next

                        ' Each axis data cell reads the check cell and the input cell on its own
                        ' row. Changing one row's check value therefore affects only that
                        ' category.
                        For i As Integer = 1 To FirstAxisRangeCount
                            CountRange = xlCalcSheet.Range(CalcColAxisCheckName & (CalcFirstRowOneRow + i))
                            ReferenceCell = xlCalcSheet.Range(CalcColAxisInputName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColAxisDataName & (CalcFirstRowOneRow + i))
                            ' A 0 in the check column hides the category with "", while a
                            ' blank source shows a single space. A row's label can therefore
                            ' be suppressed without changing the source cell.
                            ChartMultiDDCPCell.Formula = "=IF(" & CountRange.Address & "=0,"""",IF(ISBLANK(" & ReferenceCell.Address & "),"" ""," & ReferenceCell.Address & "))"
                            ChartMultiDDCPCell = Nothing
                            ReferenceCell = Nothing
                            CountRange = Nothing
                        Next

                        ' The axis data name and the axis check name are re-pointed to the
                        ' same row span. The axis data formulas and their check cells
                        ' therefore stay row-aligned.
                        xlCalcAxisName.RefersTo = xlCalcSheet.Range(CalcColAxisDataName & (CalcFirstRowOneRow + 1) & ":" & CalcColAxisDataName & (CalcFirstRowOneRow + FirstAxisRangeCount))
                        xlCalcAxisBoolName.RefersTo = xlCalcSheet.Range(CalcColAxisCheckName & (CalcFirstRowOneRow + 1) & ":" & CalcColAxisCheckName & (CalcFirstRowOneRow + FirstAxisRangeCount))
                    End If

                    'variance line front column
                    For i As Integer = 1 To FrontRangeCount
                        ' The variance line reads the filtered data column, not the input column,
                        ' so text in a source cell ends up as 0 here.
                        ReferenceCell = xlCalcSheet.Range(CalcColFrontDataName & (CalcFirstRowOneRow + i))
                        ChartMultiDDCPCell = xlCalcSheet.Range(CalcColVLFrontName & (CalcFirstRowOneRow + i))
                        ' "" is turned into 0 so the variance line has a numeric value on
                        ' every front row. Example: data 5, "", 8 gives 5, 0, 8.
                        ChartMultiDDCPCell.Formula = "=IF(" & ReferenceCell.Address & "="""",0," & ReferenceCell.Address & ")"
                        ChartMultiDDCPCell = Nothing
                        ReferenceCell = Nothing
                    Next

                    ' The front variance name spans exactly the front rows.
                    xlVarLineName.RefersTo = xlCalcSheet.Range(CalcColVLFrontName & (CalcFirstRowOneRow + 1) & ":" & CalcColVLFrontName & (CalcFirstRowOneRow + FrontRangeCount))

                    'variance line back column
                    If BackBool Then
                        ' The back variance formulas mirror the front ones and are only written
                        ' with BackBool.
                        For i As Integer = 1 To BackRangeCount
                            ReferenceCell = xlCalcSheet.Range(CalcColBackDataName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColVLBackName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell.Formula = "=IF(" & ReferenceCell.Address & "="""",0," & ReferenceCell.Address & ")"
                            ChartMultiDDCPCell = Nothing
                            ReferenceCell = Nothing
                        Next

                        xlVarLineBackName.RefersTo = xlCalcSheet.Range(CalcColVLBackName & (CalcFirstRowOneRow + 1) & ":" & CalcColVLBackName & (CalcFirstRowOneRow + BackRangeCount))
                    End If

                    'front label positions
                    For i As Integer = 1 To FrontRangeCount
                        ' Position values are constants, not formulas, written one per front row.
                        ChartMultiDDCPCell = xlCalcSheet.Range(CalcColLabFrontPosName & (CalcFirstRowOneRow + i))
                        If BackBool Then
                            ' The front label position is the row index minus 0.5, for example
                            ' 0.5, 1.5 and 2.5 for the first three rows. Both branches write
                            ' the same value.
                            ChartMultiDDCPCell.Value = i - 0.5
                        Else
                            ChartMultiDDCPCell.Value = i - 0.5
                        End If
                        ChartMultiDDCPCell = Nothing
                    Next

                    ' Front positions span the front rows. Example: the last of 12 rows gets 11.5.
                    xlLabFrontPosName.RefersTo = xlCalcSheet.Range(CalcColLabFrontPosName & (CalcFirstRowOneRow + 1) & ":" & CalcColLabFrontPosName & (CalcFirstRowOneRow + FrontRangeCount))

                    'front positive label values
                    For i As Integer = 1 To FrontRangeCount
                        ' The switch cell always sits in the first data row, whatever row is
                        ' being written.
                        ReferenceCell = xlCalcSheet.Range(CalcColLabFrontSwitchName & (CalcFirstRowOneRow + 1))
                        ' For each row the label formula reads that row's data cell, the whole
                        ' column for MIN, MAX and the total COUNT, and the running span down to
                        ' this row.
                        ValueCell = xlCalcSheet.Range(CalcColFrontDataName & (CalcFirstRowOneRow + i))
                        ' MIN and MAX look at the whole column, positives and negatives alike.
                        ' Example: for 3, -5, 8 with switch 2, the minimum -5 is labelled by the
                        ' negative series and the positive series labels nothing. When several
                        ' rows share an extreme value, all of them are labelled.
                        ValueRange = xlCalcSheet.Range(CalcColFrontDataName & (CalcFirstRowOneRow + 1) & ":" & CalcColFrontDataName & (CalcFirstRowOneRow + FrontRangeCount))
                        ' Worked example for data 4, "", 7, 2: the running COUNT is 1, 1, 2, 3 and
                        ' the total is 3. Switch 5 labels 4 and 2 (odd running counts), switch 6
                        ' labels 4, switch 7 labels 2, where the running count reaches the total,
                        ' and switch 8 labels both 4 and 2. Row 2 is blank and gets #N/A under
                        ' every switch.
                        CountRange = xlCalcSheet.Range(CalcColFrontDataName & (CalcFirstRowOneRow + 1) & ":" & CalcColFrontDataName & (CalcFirstRowOneRow + i))
                        ' The target is the plus column on the same row, so label k of the series
                        ' later reads cell k of the plus name.
                        ChartMultiDDCPCell = xlCalcSheet.Range(CalcColLabFrontPlusName & (CalcFirstRowOneRow + i))
                        ' The label text is picked by the switch value in the first data row
                        ' of the switch column. The same cell is used for every row, so one
                        ' switch governs the whole stream. CHOOSE maps switch 1 to every
                        ' value, 2 to the minimum, 3 to the maximum, 4 to minimum or maximum,
                        ' and 5 to every odd-numbered numeric value counted from the top.
                        ' Switch 6 labels the first numeric value, 7 the last, 8 the first or
                        ' last, and 9 labels nothing. A switch below 1 or above 9 makes CHOOSE
                        ' return #VALUE!. A blank data cell holds "" and always ends as #N/A,
                        ' because "" compares greater than any number and then fails the =""
                        ' test.
                        ChartMultiDDCPCell.Formula = "=IF(" & ValueCell.Address & ">=0,IF(" & ValueCell.Address & "="""",NA(),CHOOSE(" & ReferenceCell.Address & "," &
                            ValueCell.Address & ",IF(" & ValueCell.Address & "=MIN(" & ValueRange.Address & ")," & ValueCell.Address & ",NA()),IF(" &
                            ValueCell.Address & "=MAX(" & ValueRange.Address & ")," & ValueCell.Address & ",NA()),IF(OR(" &
                            ValueCell.Address & "=MAX(" & ValueRange.Address & ")," & ValueCell.Address & "=MIN(" & ValueRange.Address & "))," & ValueCell.Address & ",NA()),IF(ISODD(COUNT(" &
                            CountRange.Address & "))," & ValueCell.Address & ",NA()),IF(COUNT(" &
                            CountRange.Address & ")=1," & ValueCell.Address & ",NA()),IF(COUNT(" &
                            CountRange.Address & ")=COUNT(" & ValueRange.Address & ")," & ValueCell.Address & ",NA()),IF(OR(COUNT(" &
                            CountRange.Address & ")=1,COUNT(" & CountRange.Address & ")=COUNT(" & ValueRange.Address & "))," & ValueCell.Address & ",NA()),NA())),NA())"
                        ChartMultiDDCPCell = Nothing
                        ReferenceCell = Nothing
                        ValueCell = Nothing
                        ValueRange = Nothing
                        CountRange = Nothing
                    Next

                    ' The plus name is re-pointed over the front rows once its formulas exist.
                    xlLabFrontValuePlusName.RefersTo = xlCalcSheet.Range(CalcColLabFrontPlusName & (CalcFirstRowOneRow + 1) & ":" & CalcColLabFrontPlusName & (CalcFirstRowOneRow + FrontRangeCount))

                    'front negative label values
                    For i As Integer = 1 To FrontRangeCount
                        ReferenceCell = xlCalcSheet.Range(CalcColLabFrontSwitchName & (CalcFirstRowOneRow + 1))
                        ' Negative labels read the same switch cell and data column as the
                        ' positive ones.
                        ValueCell = xlCalcSheet.Range(CalcColFrontDataName & (CalcFirstRowOneRow + i))
                        ValueRange = xlCalcSheet.Range(CalcColFrontDataName & (CalcFirstRowOneRow + 1) & ":" & CalcColFrontDataName & (CalcFirstRowOneRow + FrontRangeCount))
                        CountRange = xlCalcSheet.Range(CalcColFrontDataName & (CalcFirstRowOneRow + 1) & ":" & CalcColFrontDataName & (CalcFirstRowOneRow + i))
                        ChartMultiDDCPCell = xlCalcSheet.Range(CalcColLabFrontMinusName & (CalcFirstRowOneRow + i))
                        ' Mirror of the positive formula with <0 as the outer test. Every
                        ' numeric value therefore lands in exactly one of the two label
                        ' series, and the other series gets #N/A for that row. A blank cell
                        ' fails <0 directly and yields #N/A.
                        ChartMultiDDCPCell.Formula = "=IF(" & ValueCell.Address & "<0,IF(" & ValueCell.Address & "="""",NA(),CHOOSE(" & ReferenceCell.Address & "," &
                            ValueCell.Address & ",IF(" & ValueCell.Address & "=MIN(" & ValueRange.Address & ")," & ValueCell.Address & ",NA()),IF(" &
                            ValueCell.Address & "=MAX(" & ValueRange.Address & ")," & ValueCell.Address & ",NA()),IF(OR(" &
                            ValueCell.Address & "=MAX(" & ValueRange.Address & ")," & ValueCell.Address & "=MIN(" & ValueRange.Address & "))," & ValueCell.Address & ",NA()),IF(ISODD(COUNT(" &
                            CountRange.Address & "))," & ValueCell.Address & ",NA()),IF(COUNT(" &
                            CountRange.Address & ")=1," & ValueCell.Address & ",NA()),IF(COUNT(" &
                            CountRange.Address & ")=COUNT(" & ValueRange.Address & ")," & ValueCell.Address & ",NA()),IF(OR(COUNT(" &
                            CountRange.Address & ")=1,COUNT(" & CountRange.Address & ")=COUNT(" & ValueRange.Address & "))," & ValueCell.Address & ",NA()),NA())),NA())"
                        ChartMultiDDCPCell = Nothing
                        ReferenceCell = Nothing
                        ValueCell = Nothing
                        ValueRange = Nothing
                        CountRange = Nothing
                    Next

                    ' The minus name spans the same rows as the plus name, so the two label series
                    ' line up point by point.
                    xlLabFrontValueMinusName.RefersTo = xlCalcSheet.Range(CalcColLabFrontMinusName & (CalcFirstRowOneRow + 1) & ":" & CalcColLabFrontMinusName & (CalcFirstRowOneRow + FrontRangeCount))

                    If BackBool Then
                        'back label positions
                        For i As Integer = 1 To BackRangeCount
                            ' Back label positions are constants, just like the front ones.
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColLabBackPosName & (CalcFirstRowOneRow + i))
                            ' Back labels sit 0.15 before the front position of the same row.
                            ' Example: row 3 gives 2.35 against 2.5 for the front.
                            ChartMultiDDCPCell.Value = i - 0.65
                            ChartMultiDDCPCell = Nothing
                        Next

                        ' The back position name spans the back rows only.
                        xlLabBackPosName.RefersTo = xlCalcSheet.Range(CalcColLabBackPosName & (CalcFirstRowOneRow + 1) & ":" & CalcColLabBackPosName & (CalcFirstRowOneRow + BackRangeCount))

                        'back positive label values
                        For i As Integer = 1 To BackRangeCount
                            ' The back switch has its own column, so front and back labels can
                            ' follow different switches.
                            ReferenceCell = xlCalcSheet.Range(CalcColLabBackSwitchName & (CalcFirstRowOneRow + 1))
                            ValueCell = xlCalcSheet.Range(CalcColBackDataName & (CalcFirstRowOneRow + i))
                            ValueRange = xlCalcSheet.Range(CalcColBackDataName & (CalcFirstRowOneRow + 1) & ":" & CalcColBackDataName & (CalcFirstRowOneRow + BackRangeCount))
                            CountRange = xlCalcSheet.Range(CalcColBackDataName & (CalcFirstRowOneRow + 1) & ":" & CalcColBackDataName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColLabBackPlusName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell.Formula = "=IF(" & ValueCell.Address & ">=0,IF(" & ValueCell.Address & "="""",NA(),CHOOSE(" & ReferenceCell.Address & "," &
                                ValueCell.Address & ",IF(" & ValueCell.Address & "=MIN(" & ValueRange.Address & ")," & ValueCell.Address & ",NA()),IF(" &
                                ValueCell.Address & "=MAX(" & ValueRange.Address & ")," & ValueCell.Address & ",NA()),IF(OR(" &
                                ValueCell.Address & "=MAX(" & ValueRange.Address & ")," & ValueCell.Address & "=MIN(" & ValueRange.Address & "))," & ValueCell.Address & ",NA()),IF(ISODD(COUNT(" &
                                CountRange.Address & "))," & ValueCell.Address & ",NA()),IF(COUNT(" &
                                CountRange.Address & ")=1," & ValueCell.Address & ",NA()),IF(COUNT(" &
                                CountRange.Address & ")=COUNT(" & ValueRange.Address & ")," & ValueCell.Address & ",NA()),IF(OR(COUNT(" &
                                CountRange.Address & ")=1,COUNT(" & CountRange.Address & ")=COUNT(" & ValueRange.Address & "))," & ValueCell.Address & ",NA()),NA())),NA())"
                            ChartMultiDDCPCell = Nothing
                            ReferenceCell = Nothing
                            ValueCell = Nothing
                            ValueRange = Nothing
                            CountRange = Nothing
                        Next

                        ' The back plus name spans the back rows.
                        xlLabBackValuePlusName.RefersTo = xlCalcSheet.Range(CalcColLabBackPlusName & (CalcFirstRowOneRow + 1) & ":" & CalcColLabBackPlusName & (CalcFirstRowOneRow + BackRangeCount))

                        'back negative label values
                        For i As Integer = 1 To BackRangeCount
                            ' The back minus formulas mirror the front minus ones, using the back
                            ' data and back switch columns.
                            ReferenceCell = xlCalcSheet.Range(CalcColLabBackSwitchName & (CalcFirstRowOneRow + 1))
                            ValueCell = xlCalcSheet.Range(CalcColBackDataName & (CalcFirstRowOneRow + i))
                            ValueRange = xlCalcSheet.Range(CalcColBackDataName & (CalcFirstRowOneRow + 1) & ":" & CalcColBackDataName & (CalcFirstRowOneRow + BackRangeCount))
                            CountRange = xlCalcSheet.Range(CalcColBackDataName & (CalcFirstRowOneRow + 1) & ":" & CalcColBackDataName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColLabBackMinusName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell.Formula = "=IF(" & ValueCell.Address & "<0,IF(" & ValueCell.Address & "="""",NA(),CHOOSE(" & ReferenceCell.Address & "," &
                                ValueCell.Address & ",IF(" & ValueCell.Address & "=MIN(" & ValueRange.Address & ")," & ValueCell.Address & ",NA()),IF(" &
                                ValueCell.Address & "=MAX(" & ValueRange.Address & ")," & ValueCell.Address & ",NA()),IF(OR(" &
                                ValueCell.Address & "=MAX(" & ValueRange.Address & ")," & ValueCell.Address & "=MIN(" & ValueRange.Address & "))," & ValueCell.Address & ",NA()),IF(ISODD(COUNT(" &
                                CountRange.Address & "))," & ValueCell.Address & ",NA()),IF(COUNT(" &
                                CountRange.Address & ")=1," & ValueCell.Address & ",NA()),IF(COUNT(" &
                                CountRange.Address & ")=COUNT(" & ValueRange.Address & ")," & ValueCell.Address & ",NA()),IF(OR(COUNT(" &
                                CountRange.Address & ")=1,COUNT(" & CountRange.Address & ")=COUNT(" & ValueRange.Address & "))," & ValueCell.Address & ",NA()),NA())),NA())"
                            ChartMultiDDCPCell = Nothing
                            ReferenceCell = Nothing
                            ValueCell = Nothing
                            ValueRange = Nothing
                            CountRange = Nothing
                        Next

                        xlLabBackValueMinusName.RefersTo = xlCalcSheet.Range(CalcColLabBackMinusName & (CalcFirstRowOneRow + 1) & ":" & CalcColLabBackMinusName & (CalcFirstRowOneRow + BackRangeCount))
                    End If

                    'copies the last existing front formats into the added rows
                    For i As Integer = FrontDataRangeCount + 1 To FrontRangeCount
                        ' Only rows beyond the old count are written. Example: an old count of 8
                        ' and a new count of 11 writes rows 9 to 11. When the stream keeps or
                        ' loses rows the loop does not run, and existing highlight values stay as
                        ' they are.
                        ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBGColorFrontName & (CalcFirstRowOneRow + i))
                        AlphaCell = xlCalcSheet.Range(CalcColBGColorFrontAName & (CalcFirstRowOneRow + i))
                        RedCell = xlCalcSheet.Range(CalcColBGColorFrontRName & (CalcFirstRowOneRow + i))
                        GreenCell = xlCalcSheet.Range(CalcColBGColorFrontGName & (CalcFirstRowOneRow + i))
                        BlueCell = xlCalcSheet.Range(CalcColBGColorFrontBName & (CalcFirstRowOneRow + i))
                        PatternCell = xlCalcSheet.Range(CalcColBGColorFrontPatName & (CalcFirstRowOneRow + i))
                        ' Added rows start with 0 in the _HIGHLIGHT_C column rather than a
                        ' copy of the last row's value.
                        ChartMultiDDCPCell.Value = 0
                        ' The fill components come from the Color built from the old last row.
                        ' Because that Color was built from those same cells, the added rows
                        ' receive the same numbers.
                        AlphaCell.Value = FrontFillColor.A
                        RedCell.Value = FrontFillColor.R
                        GreenCell.Value = FrontFillColor.G
                        BlueCell.Value = FrontFillColor.B
                        ' The raw pattern code is copied, not the translated MsoPatternType.
                        PatternCell.Value = FrontColorPatCell.Value
                        BlueCell = Nothing
                        GreenCell = Nothing
                        RedCell = Nothing
                        AlphaCell = Nothing
                        PatternCell = Nothing
                        ChartMultiDDCPCell = Nothing

                        ' The border components of added rows are copied the same way, one column
                        ' at a time.
                        ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBGBorderFrontAName & (CalcFirstRowOneRow + i))
                        ChartMultiDDCPCell.Value = FrontBorderColor.A
                        ChartMultiDDCPCell = Nothing
                        ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBGBorderFrontRName & (CalcFirstRowOneRow + i))
                        ChartMultiDDCPCell.Value = FrontBorderColor.R
                        ChartMultiDDCPCell = Nothing
                        ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBGBorderFrontGName & (CalcFirstRowOneRow + i))
                        ChartMultiDDCPCell.Value = FrontBorderColor.G
                        ChartMultiDDCPCell = Nothing
                        ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBGBorderFrontBName & (CalcFirstRowOneRow + i))
                        ChartMultiDDCPCell.Value = FrontBorderColor.B
                        ChartMultiDDCPCell = Nothing
                        ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBGBorderFrontLPName & (CalcFirstRowOneRow + i))
                        ' The stored integer codes are copied, not the translated enums.
                        ChartMultiDDCPCell.Value = FrontBorderLP
                        ChartMultiDDCPCell = Nothing
                        ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBGBorderFrontLSName & (CalcFirstRowOneRow + i))
                        ChartMultiDDCPCell.Value = FrontBorderLS
                        ChartMultiDDCPCell = Nothing
                    Next

                    ' Re-pointing also shortens these names when the stream shrinks, so they
                    ' always match the front data length.
                    If xlBGColorFrontName IsNot Nothing Then
                        ' Every front highlight name was looked up without a condition, so a
                        ' missing one would already have thrown. By the time this point is
                        ' reached, each of these checks passes.
                        xlBGColorFrontName.RefersTo = xlCalcSheet.Range(CalcColBGColorFrontName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGColorFrontName & (CalcFirstRowOneRow + FrontRangeCount))
                    End If
                    If xlBGColorFrontAName IsNot Nothing Then
                        xlBGColorFrontAName.RefersTo = xlCalcSheet.Range(CalcColBGColorFrontAName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGColorFrontAName & (CalcFirstRowOneRow + FrontRangeCount))
                    End If
                    If xlBGColorFrontRName IsNot Nothing Then
                        xlBGColorFrontRName.RefersTo = xlCalcSheet.Range(CalcColBGColorFrontRName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGColorFrontRName & (CalcFirstRowOneRow + FrontRangeCount))
                    End If
                    If xlBGColorFrontGName IsNot Nothing Then
                        xlBGColorFrontGName.RefersTo = xlCalcSheet.Range(CalcColBGColorFrontGName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGColorFrontGName & (CalcFirstRowOneRow + FrontRangeCount))
                    End If
                    If xlBGColorFrontBName IsNot Nothing Then
                        xlBGColorFrontBName.RefersTo = xlCalcSheet.Range(CalcColBGColorFrontBName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGColorFrontBName & (CalcFirstRowOneRow + FrontRangeCount))
                    End If
                    If xlBGColorFrontPatName IsNot Nothing Then
                        xlBGColorFrontPatName.RefersTo = xlCalcSheet.Range(CalcColBGColorFrontPatName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGColorFrontPatName & (CalcFirstRowOneRow + FrontRangeCount))
                    End If
                    If xlBGBorderFrontAName IsNot Nothing Then
                        xlBGBorderFrontAName.RefersTo = xlCalcSheet.Range(CalcColBGBorderFrontAName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGBorderFrontAName & (CalcFirstRowOneRow + FrontRangeCount))
                    End If
                    If xlBGBorderFrontRName IsNot Nothing Then
                        xlBGBorderFrontRName.RefersTo = xlCalcSheet.Range(CalcColBGBorderFrontRName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGBorderFrontRName & (CalcFirstRowOneRow + FrontRangeCount))
                    End If
                    If xlBGBorderFrontGName IsNot Nothing Then
                        xlBGBorderFrontGName.RefersTo = xlCalcSheet.Range(CalcColBGBorderFrontGName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGBorderFrontGName & (CalcFirstRowOneRow + FrontRangeCount))
                    End If
                    If xlBGBorderFrontBName IsNot Nothing Then
                        xlBGBorderFrontBName.RefersTo = xlCalcSheet.Range(CalcColBGBorderFrontBName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGBorderFrontBName & (CalcFirstRowOneRow + FrontRangeCount))
                    End If
                    If xlBGBorderFrontLPName IsNot Nothing Then
                        xlBGBorderFrontLPName.RefersTo = xlCalcSheet.Range(CalcColBGBorderFrontLPName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGBorderFrontLPName & (CalcFirstRowOneRow + FrontRangeCount))
                    End If
                    If xlBGBorderFrontLSName IsNot Nothing Then
                        xlBGBorderFrontLSName.RefersTo = xlCalcSheet.Range(CalcColBGBorderFrontLSName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGBorderFrontLSName & (CalcFirstRowOneRow + FrontRangeCount))
                    End If

                    'copies the last existing back formats into the added rows
                    If BackBool Then
                        ' This is the same copy as for the front, bounded by the back row
                        ' counts.
                        For i As Integer = BackDataRangeCount + 1 To BackRangeCount
                            ' Back rows after the old back count get the back template values.
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBGColorBackName & (CalcFirstRowOneRow + i))
                            AlphaCell = xlCalcSheet.Range(CalcColBGColorBackAName & (CalcFirstRowOneRow + i))
                            RedCell = xlCalcSheet.Range(CalcColBGColorBackRName & (CalcFirstRowOneRow + i))
                            GreenCell = xlCalcSheet.Range(CalcColBGColorBackGName & (CalcFirstRowOneRow + i))
                            BlueCell = xlCalcSheet.Range(CalcColBGColorBackBName & (CalcFirstRowOneRow + i))
                            PatternCell = xlCalcSheet.Range(CalcColBGColorBackPatName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell.Value = 0
                            AlphaCell.Value = BackFillColor.A
                            RedCell.Value = BackFillColor.R
                            GreenCell.Value = BackFillColor.G
                            BlueCell.Value = BackFillColor.B
                            PatternCell.Value = BackColorPatCell.Value
                            BlueCell = Nothing
                            GreenCell = Nothing
                            RedCell = Nothing
                            AlphaCell = Nothing
                            PatternCell = Nothing
                            ChartMultiDDCPCell = Nothing

                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBGBorderBackAName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell.Value = BackBorderColor.A
                            ChartMultiDDCPCell = Nothing
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBGBorderBackRName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell.Value = BackBorderColor.R
                            ChartMultiDDCPCell = Nothing
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBGBorderBackGName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell.Value = BackBorderColor.G
                            ChartMultiDDCPCell = Nothing
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBGBorderBackBName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell.Value = BackBorderColor.B
                            ChartMultiDDCPCell = Nothing
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBGBorderBackLPName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell.Value = BackBorderLP
                            ChartMultiDDCPCell = Nothing
                            ChartMultiDDCPCell = xlCalcSheet.Range(CalcColBGBorderBackLSName & (CalcFirstRowOneRow + i))
                            ChartMultiDDCPCell.Value = BackBorderLS
                            ChartMultiDDCPCell = Nothing
                        Next
                    End If

                    ' These names are Nothing without BackBool, so the back highlight names
                    ' are only re-pointed for a chart with a back stream.
                    If xlBGColorBackName IsNot Nothing Then
                        ' These names are re-pointed to the back row count, which can be shorter
                        ' or longer than the front count.
                        xlBGColorBackName.RefersTo = xlCalcSheet.Range(CalcColBGColorBackName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGColorBackName & (CalcFirstRowOneRow + BackRangeCount))
                    End If
                    If xlBGColorBackAName IsNot Nothing Then
                        xlBGColorBackAName.RefersTo = xlCalcSheet.Range(CalcColBGColorBackAName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGColorBackAName & (CalcFirstRowOneRow + BackRangeCount))
                    End If
                    If xlBGColorBackRName IsNot Nothing Then
                        xlBGColorBackRName.RefersTo = xlCalcSheet.Range(CalcColBGColorBackRName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGColorBackRName & (CalcFirstRowOneRow + BackRangeCount))
                    End If
                    If xlBGColorBackGName IsNot Nothing Then
                        xlBGColorBackGName.RefersTo = xlCalcSheet.Range(CalcColBGColorBackGName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGColorBackGName & (CalcFirstRowOneRow + BackRangeCount))
                    End If
                    If xlBGColorBackBName IsNot Nothing Then
                        xlBGColorBackBName.RefersTo = xlCalcSheet.Range(CalcColBGColorBackBName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGColorBackBName & (CalcFirstRowOneRow + BackRangeCount))
                    End If
                    If xlBGColorBackPatName IsNot Nothing Then
                        xlBGColorBackPatName.RefersTo = xlCalcSheet.Range(CalcColBGColorBackPatName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGColorBackPatName & (CalcFirstRowOneRow + BackRangeCount))
                    End If
                    If xlBGBorderBackAName IsNot Nothing Then
                        xlBGBorderBackAName.RefersTo = xlCalcSheet.Range(CalcColBGBorderBackAName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGBorderBackAName & (CalcFirstRowOneRow + BackRangeCount))
                    End If
                    If xlBGBorderBackRName IsNot Nothing Then
                        xlBGBorderBackRName.RefersTo = xlCalcSheet.Range(CalcColBGBorderBackRName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGBorderBackRName & (CalcFirstRowOneRow + BackRangeCount))
                    End If
                    If xlBGBorderBackGName IsNot Nothing Then
                        xlBGBorderBackGName.RefersTo = xlCalcSheet.Range(CalcColBGBorderBackGName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGBorderBackGName & (CalcFirstRowOneRow + BackRangeCount))
                    End If
                    If xlBGBorderBackBName IsNot Nothing Then
                        xlBGBorderBackBName.RefersTo = xlCalcSheet.Range(CalcColBGBorderBackBName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGBorderBackBName & (CalcFirstRowOneRow + BackRangeCount))
                    End If
                    If xlBGBorderBackLPName IsNot Nothing Then
                        xlBGBorderBackLPName.RefersTo = xlCalcSheet.Range(CalcColBGBorderBackLPName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGBorderBackLPName & (CalcFirstRowOneRow + BackRangeCount))
                    End If
                    If xlBGBorderBackLSName IsNot Nothing Then
                        xlBGBorderBackLSName.RefersTo = xlCalcSheet.Range(CalcColBGBorderBackLSName & (CalcFirstRowOneRow + 1) & ":" & CalcColBGBorderBackLSName & (CalcFirstRowOneRow + BackRangeCount))
                    End If

                    ' The names were re-pointed above, and the series read those names.
                    ' Calculating here gives the new rows their values before Points.Item and
                    ' DataLabels.Item are asked for indices beyond the old point count.
                    xlApp.Calculate()

                    'formats the added bar points like the last existing one
                    Dim FrontLineWeightRead As Boolean = False
                    ' The weight flags make each stream read its line weight once and reuse it for
                    ' any later matching series.
                    Dim BackLineWeightRead As Boolean = False
                    Dim FrontLineWeight As Double
                    Dim BackLineWeight As Double

                    ' This is the first of three passes over the series collection. Here only the
                    ' added bar points are formatted.
                    For j As Integer = 1 To xlSerCol.Count
                        xlSer = xlSerCol.Item(j)

                        ' Contains matches every name that starts with the front data name,
                        ' including the _DATA_FRONT_INPUT and _DATA_FRONT_HIGHLIGHT_ names.
                        ' Any series built on one of those also receives these point formats.
                        If xlSer.Formula.Contains(CalcDDCPNameFrontData) Then
                            ' The Points collection is taken from each matching series in turn.
                            xlPoints = CType(xlSer.Points(), XL.Points)
                            ' The line weight is read once, from the last old point of the
                            ' first matching series, and reused for every further matching
                            ' series. When no rows were added, no weight is read and the loop
                            ' below does not run.
                            If Not FrontLineWeightRead And FrontRangeCount > FrontDataRangeCount Then
                                ' FrontDataRangeCount is at least 1, since a name's range holds at
                                ' least one cell, so this reads a real old point.
                                xlPoint = xlPoints.Item(FrontDataRangeCount)
                                ' The weight is read as a Single, held as a Double and narrowed
                                ' back with CSng when applied, so it returns unchanged.
                                FrontLineWeight = xlPoint.Format.Line.Weight
                                FrontLineWeightRead = True
                                xlPoint = Nothing
                            End If

                            ' Only the added points are formatted, from the new last index
                            ' down to the first added one. Existing points keep their own
                            ' formats.
                            For p As Integer = FrontRangeCount To FrontDataRangeCount + 1 Step -1
                                ' Index p must not exceed the series' point count. After the
                                ' calculation, a series on the front data name covers
                                ' FrontRangeCount rows.
                                xlPoint = xlPoints.Item(p)
                                With xlPoint
                                    ' The raw pattern code of the last existing row decides
                                    ' the fill. 0 gives a solid fill in the highlight colour,
                                    ' 1 gives a solid white fill, and any other code gives the
                                    ' translated pattern in the highlight colour on white. The
                                    ' border is set the same way in all three cases.
                                    Select Case FrontColorPatCell.Value
                                        Case 0
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            ' Only R, G and B go into RGB, so the alpha stored
                                            ' in the calc sheet is never applied to the chart.
                                            .Format.Line.ForeColor.RGB = RGB(FrontBorderColor.R, FrontBorderColor.G, FrontBorderColor.B)
                                            .Format.Line.DashStyle = FrontDashStyle
                                            .Format.Line.Style = FrontLineStyle
                                            .Format.Line.Weight = CSng(FrontLineWeight)
                                            ' The colour is set before Solid is called, so the
                                            ' solid fill uses that colour.
                                            .Format.Fill.ForeColor.RGB = RGB(FrontFillColor.R, FrontFillColor.G, FrontFillColor.B)
                                            .Format.Fill.Solid()
                                        Case 1
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(FrontBorderColor.R, FrontBorderColor.G, FrontBorderColor.B)
                                            .Format.Line.DashStyle = FrontDashStyle
                                            .Format.Line.Style = FrontLineStyle
                                            .Format.Line.Weight = CSng(FrontLineWeight)
                                            ' Pattern code 1 ignores the stored fill colour and
                                            ' paints the bar white.
                                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.Solid()
                                        Case Else
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(FrontBorderColor.R, FrontBorderColor.G, FrontBorderColor.B)
                                            .Format.Line.DashStyle = FrontDashStyle
                                            .Format.Line.Style = FrontLineStyle
                                            .Format.Line.Weight = CSng(FrontLineWeight)
                                            ' Patterned is applied first and the colours after it.
                                            ' White goes to the background and the highlight
                                            ' colour to the pattern foreground.
                                            .Format.Fill.Patterned(FrontPattern)
                                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.ForeColor.RGB = RGB(FrontFillColor.R, FrontFillColor.G, FrontFillColor.B)
                                    End Select
                                End With
                                xlPoint = Nothing
                            Next
                        End If

                        ' The back formats were only read when BackBool is set, so the
                        ' BackBool test must stay ahead of the name test.
                        If BackBool AndAlso xlSer.Formula.Contains(CalcDDCPNameBackData) Then
                            ' Back points are formatted from the values read at the old last back
                            ' row, under the same rules as the front.
                            xlPoints = CType(xlSer.Points(), XL.Points)
                            ' The back line weight is read once, from the first matching back
                            ' series that has added points.
                            If Not BackLineWeightRead And BackRangeCount > BackDataRangeCount Then
                                xlPoint = xlPoints.Item(BackDataRangeCount)
                                BackLineWeight = xlPoint.Format.Line.Weight
                                BackLineWeightRead = True
                                xlPoint = Nothing
                            End If

                            ' Only the back points after the old back count are changed.
                            For p As Integer = BackRangeCount To BackDataRangeCount + 1 Step -1
                                xlPoint = xlPoints.Item(p)
                                With xlPoint
                                    ' Code 0, code 1 and any other code behave exactly as they do
                                    ' for the front.
                                    Select Case BackColorPatCell.Value
                                        Case 0
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(BackBorderColor.R, BackBorderColor.G, BackBorderColor.B)
                                            .Format.Line.DashStyle = BackDashStyle
                                            .Format.Line.Style = BackLineStyle
                                            .Format.Line.Weight = CSng(BackLineWeight)
                                            .Format.Fill.ForeColor.RGB = RGB(BackFillColor.R, BackFillColor.G, BackFillColor.B)
                                            .Format.Fill.Solid()
                                        Case 1
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(BackBorderColor.R, BackBorderColor.G, BackBorderColor.B)
                                            .Format.Line.DashStyle = BackDashStyle
                                            .Format.Line.Style = BackLineStyle
                                            .Format.Line.Weight = CSng(BackLineWeight)
                                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.Solid()
                                        Case Else
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(BackBorderColor.R, BackBorderColor.G, BackBorderColor.B)
                                            .Format.Line.DashStyle = BackDashStyle
                                            .Format.Line.Style = BackLineStyle
                                            .Format.Line.Weight = CSng(BackLineWeight)
                                            .Format.Fill.Patterned(BackPattern)
                                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.ForeColor.RGB = RGB(BackFillColor.R, BackFillColor.G, BackFillColor.B)
                                    End Select
                                End With
                                xlPoint = Nothing
                            Next
                        End If
                    Next

                    'copies the number format of the last existing label value
                    Dim NumberFormatText As String
                    ' The number format of the old last label cell goes to the added cells.
                    ' The loop starts at the old last index, so that cell is rewritten with
                    ' its own format. When the stream shrinks, the loop does not run.
                    If xlLabFrontValuePlusName IsNot Nothing Then
                        ' The label value name already points to the new rows here, so Item
                        ' indices count from the new first data row.
                        ReferenceCell = xlLabFrontValuePlusName.RefersToRange
                        ' Index FrontDataRangeCount is the old last label row, the template whose
                        ' number format is spread.
                        ValueRange = CType(ReferenceCell.Item(FrontDataRangeCount), XL.Range)
                        ' NumberFormat is read as a string and written back unchanged to each
                        ' target cell.
                        NumberFormatText = CStr(ValueRange.NumberFormat)
                        ValueRange = Nothing
                        ' The label name already points to the new length here. Item past its
                        ' end addresses the cells below and raises no error.
                        For i As Integer = FrontDataRangeCount To FrontRangeCount
                            NumberFormatCell = CType(ReferenceCell.Item(i), XL.Range)
                            NumberFormatCell.NumberFormat = NumberFormatText
                            NumberFormatCell = Nothing
                        Next
                        ReferenceCell = Nothing
                    End If

                    ' The same number format copy is done for the minus label column.
                    If xlLabFrontValueMinusName IsNot Nothing Then
                        ReferenceCell = xlLabFrontValueMinusName.RefersToRange
                        ValueRange = CType(ReferenceCell.Item(FrontDataRangeCount), XL.Range)
                        NumberFormatText = CStr(ValueRange.NumberFormat)
                        ValueRange = Nothing
                        For i As Integer = FrontDataRangeCount To FrontRangeCount
                            NumberFormatCell = CType(ReferenceCell.Item(i), XL.Range)
                            NumberFormatCell.NumberFormat = NumberFormatText
                            NumberFormatCell = Nothing
                        Next
                        ReferenceCell = Nothing
                    End If

                    ' This block is only reached with BackBool, since the back label names
                    ' stay Nothing otherwise.
                    If xlLabBackValuePlusName IsNot Nothing Then
                        ' The back label number format copy works the same way, bounded by the
                        ' back row counts.
                        ReferenceCell = xlLabBackValuePlusName.RefersToRange
                        ValueRange = CType(ReferenceCell.Item(BackDataRangeCount), XL.Range)
                        NumberFormatText = CStr(ValueRange.NumberFormat)
                        ValueRange = Nothing
                        For i As Integer = BackDataRangeCount To BackRangeCount
                            NumberFormatCell = CType(ReferenceCell.Item(i), XL.Range)
                            NumberFormatCell.NumberFormat = NumberFormatText
                            NumberFormatCell = Nothing
                        Next
                        ReferenceCell = Nothing
                    End If

                    If xlLabBackValueMinusName IsNot Nothing Then
                        ReferenceCell = xlLabBackValueMinusName.RefersToRange
                        ValueRange = CType(ReferenceCell.Item(BackDataRangeCount), XL.Range)
                        NumberFormatText = CStr(ValueRange.NumberFormat)
                        ValueRange = Nothing
                        For i As Integer = BackDataRangeCount To BackRangeCount
                            NumberFormatCell = CType(ReferenceCell.Item(i), XL.Range)
                            NumberFormatCell.NumberFormat = NumberFormatText
                            NumberFormatCell = Nothing
                        Next
                        ReferenceCell = Nothing
                    End If

                    'formats the data labels like the last existing one
                    Dim LabelFontName As Object = Nothing
                    Dim LabelFontSize As Object = Nothing
                    Dim LabelFontBold As Object = Nothing
                    Dim LabelFontItalic As Object = Nothing
                    Dim LabelFontUnderline As Object = Nothing
                    Dim LabelFontStrikethrough As Object = Nothing
                    Dim LabelFontColor As Object = Nothing
                    Dim LabelPosition As XL.XlDataLabelPosition
                    Dim LabelTransparency As Single
                    ' Index of the first label rewritten: the old last label, or the last label of
                    ' a shorter series.
                    Dim LabelStartIndex As Integer
                    Dim LabelAddress As String
                    ' Set when the template font cannot be read, and reset after each label
                    ' series.
                    Dim LabelFontError As Boolean = False

                    ' Any exception in this pass skips the remaining series and continues with
                    ' the axis setup and the resize. Item(0) on a series without labels is one
                    ' such exception.
                    Try
                        ' Second pass over the series collection. It links the labels of the four
                        ' label-value series to their calc cells.
                        For j As Integer = 1 To xlSerCol.Count
                            xlSer = xlSerCol.Item(j)

                            ' Only series whose formula text contains the _VAL_PL name are treated
                            ' as front positive label series.
                            If xlSer.Formula.Contains(CalcNameFrontPositiveLabelValueRange) Then
                                xlDataLabels = CType(xlSer.DataLabels(), XL.DataLabels)
                                ' The font template comes from label FrontDataRangeCount, or
                                ' from the last label when the series has fewer. The loop
                                ' below rewrites that template label as well as all the added
                                ' ones.
                                If xlDataLabels.Count < FrontDataRangeCount Then
                                    ' Example: a series showing 6 labels against an old count of 8
                                    ' starts at 6.
                                    LabelStartIndex = xlDataLabels.Count
                                Else
                                    LabelStartIndex = FrontDataRangeCount
                                End If
                                ' This template label provides the font, position and transparency
                                ' copied to the rewritten labels.
                                xlDataLabel = xlDataLabels.Item(LabelStartIndex)
                                ' If the template font cannot be read, the formula, position
                                ' and transparency are still written. Only the font copy is
                                ' skipped.
                                Try
                                    LabelFontName = xlDataLabel.Font.Name
                                    LabelFontSize = xlDataLabel.Font.Size
                                    LabelFontBold = xlDataLabel.Font.Bold
                                    LabelFontItalic = xlDataLabel.Font.Italic
                                    LabelFontUnderline = xlDataLabel.Font.Underline
                                    LabelFontStrikethrough = xlDataLabel.Font.Strikethrough
                                    LabelFontColor = xlDataLabel.Font.Color
                                    LabelPosition = xlDataLabel.Position
                                    LabelTransparency = xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch exFont As Exception
                                    LabelFontError = True
                                End Try
                                xlDataLabel = Nothing

                                For k As Integer = LabelStartIndex To FrontRangeCount
                                    xlDataLabel = xlDataLabels.Item(k)
                                    ' The label-value range is read again from the name on every
                                    ' pass, and its k-th cell is the cell that label k links to.
                                    ChartMultiDDCPCell = xlLabFrontValuePlusName.RefersToRange
                                    ReferenceCell = CType(ChartMultiDDCPCell.Item(k), XL.Range)
                                    ' Address gives the $col$row form, which is joined with the
                                    ' calc sheet name to build the label's link formula.
                                    LabelAddress = ReferenceCell.Address
                                    ' The calc sheet name is written without quotes. It must
                                    ' be a sheet name Excel accepts unquoted in a reference.
                                    xlDataLabel.Formula = "=" & xlCalcSheet.Name & "!" & LabelAddress
                                    ' Transparency and position are copied from the template
                                    ' label. If the template read failed, they keep the values
                                    ' from the last successful read.
                                    xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = LabelTransparency
                                    xlDataLabel.Position = LabelPosition
                                    ' The label text comes from the linked calc cell set in
                                    ' Formula, not from the point value.
                                    xlDataLabel.ShowCategoryName = True
                                    xlDataLabel.ShowValue = False
                                    ' The font copy is skipped only when the template read failed
                                    ' for this series.
                                    If Not LabelFontError Then
                                        With xlDataLabel.Font
                                            .Name = LabelFontName
                                            .Size = LabelFontSize
                                            .Bold = LabelFontBold
                                            .Italic = LabelFontItalic
                                            .Underline = LabelFontUnderline
                                            .Strikethrough = LabelFontStrikethrough
                                            .Color = LabelFontColor
                                        End With
                                    End If
                                    ReferenceCell = Nothing
                                    ChartMultiDDCPCell = Nothing
                                    xlDataLabel = Nothing
                                Next
                                xlDataLabels = Nothing
                            End If
                            ' The flag is reset after each label series, so a failed font read
                            ' in one series does not stop the font copy in the next.
                            LabelFontError = False

                            ' The negative label series is handled like the positive one and links
                            ' to the _VAL_MN cells.
                            If xlSer.Formula.Contains(CalcNameFrontNegativeLabelValueRange) Then
                                xlDataLabels = CType(xlSer.DataLabels(), XL.DataLabels)
                                If xlDataLabels.Count < FrontDataRangeCount Then
                                    LabelStartIndex = xlDataLabels.Count
                                Else
                                    LabelStartIndex = FrontDataRangeCount
                                End If
                                xlDataLabel = xlDataLabels.Item(LabelStartIndex)
                                Try
                                    LabelFontName = xlDataLabel.Font.Name
                                    LabelFontSize = xlDataLabel.Font.Size
                                    LabelFontBold = xlDataLabel.Font.Bold
                                    LabelFontItalic = xlDataLabel.Font.Italic
                                    LabelFontUnderline = xlDataLabel.Font.Underline
                                    LabelFontStrikethrough = xlDataLabel.Font.Strikethrough
                                    LabelFontColor = xlDataLabel.Font.Color
                                    LabelPosition = xlDataLabel.Position
                                    LabelTransparency = xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch exFont As Exception
                                    LabelFontError = True
                                End Try
                                xlDataLabel = Nothing

                                For k As Integer = LabelStartIndex To FrontRangeCount
                                    xlDataLabel = xlDataLabels.Item(k)
                                    ChartMultiDDCPCell = xlLabFrontValueMinusName.RefersToRange
                                    ReferenceCell = CType(ChartMultiDDCPCell.Item(k), XL.Range)
                                    LabelAddress = ReferenceCell.Address
                                    xlDataLabel.Formula = "=" & xlCalcSheet.Name & "!" & LabelAddress
                                    xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = LabelTransparency
                                    xlDataLabel.Position = LabelPosition
                                    xlDataLabel.ShowCategoryName = True
                                    xlDataLabel.ShowValue = False
                                    If Not LabelFontError Then
                                        With xlDataLabel.Font
                                            .Name = LabelFontName
                                            .Size = LabelFontSize
                                            .Bold = LabelFontBold
                                            .Italic = LabelFontItalic
                                            .Underline = LabelFontUnderline
                                            .Strikethrough = LabelFontStrikethrough
                                            .Color = LabelFontColor
                                        End With
                                    End If
                                    ReferenceCell = Nothing
                                    ChartMultiDDCPCell = Nothing
                                    xlDataLabel = Nothing
                                Next
                                xlDataLabels = Nothing
                            End If
                            LabelFontError = False

                            ' The back label branches use BackDataRangeCount and the back label
                            ' names, both of which are only set when BackBool is True.
                            If xlSer.Formula.Contains(CalcNameBackPositiveLabelValueRange) Then
                                xlDataLabels = CType(xlSer.DataLabels(), XL.DataLabels)
                                If xlDataLabels.Count < BackDataRangeCount Then
                                    LabelStartIndex = xlDataLabels.Count
                                Else
                                    LabelStartIndex = BackDataRangeCount
                                End If
                                xlDataLabel = xlDataLabels.Item(LabelStartIndex)
                                Try
                                    LabelFontName = xlDataLabel.Font.Name
                                    LabelFontSize = xlDataLabel.Font.Size
                                    LabelFontBold = xlDataLabel.Font.Bold
                                    LabelFontItalic = xlDataLabel.Font.Italic
                                    LabelFontUnderline = xlDataLabel.Font.Underline
                                    LabelFontStrikethrough = xlDataLabel.Font.Strikethrough
                                    LabelFontColor = xlDataLabel.Font.Color
                                    LabelPosition = xlDataLabel.Position
                                    LabelTransparency = xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch exFont As Exception
                                    LabelFontError = True
                                End Try
                                xlDataLabel = Nothing

                                For k As Integer = LabelStartIndex To BackRangeCount
                                    xlDataLabel = xlDataLabels.Item(k)
                                    ChartMultiDDCPCell = xlLabBackValuePlusName.RefersToRange
                                    ReferenceCell = CType(ChartMultiDDCPCell.Item(k), XL.Range)
                                    LabelAddress = ReferenceCell.Address
                                    xlDataLabel.Formula = "=" & xlCalcSheet.Name & "!" & LabelAddress
                                    xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = LabelTransparency
                                    xlDataLabel.Position = LabelPosition
                                    xlDataLabel.ShowCategoryName = True
                                    xlDataLabel.ShowValue = False
                                    If Not LabelFontError Then
                                        With xlDataLabel.Font
                                            .Name = LabelFontName
                                            .Size = LabelFontSize
                                            .Bold = LabelFontBold
                                            .Italic = LabelFontItalic
                                            .Underline = LabelFontUnderline
                                            .Strikethrough = LabelFontStrikethrough
                                            .Color = LabelFontColor
                                        End With
                                    End If
                                    ReferenceCell = Nothing
                                    ChartMultiDDCPCell = Nothing
                                    xlDataLabel = Nothing
                                Next
                                xlDataLabels = Nothing
                            End If
                            LabelFontError = False

                            If xlSer.Formula.Contains(CalcNameBackNegativeLabelValueRange) Then
                                xlDataLabels = CType(xlSer.DataLabels(), XL.DataLabels)
                                If xlDataLabels.Count < BackDataRangeCount Then
                                    LabelStartIndex = xlDataLabels.Count
                                Else
                                    LabelStartIndex = BackDataRangeCount
                                End If
                                xlDataLabel = xlDataLabels.Item(LabelStartIndex)
                                Try
                                    LabelFontName = xlDataLabel.Font.Name
                                    LabelFontSize = xlDataLabel.Font.Size
                                    LabelFontBold = xlDataLabel.Font.Bold
                                    LabelFontItalic = xlDataLabel.Font.Italic
                                    LabelFontUnderline = xlDataLabel.Font.Underline
                                    LabelFontStrikethrough = xlDataLabel.Font.Strikethrough
                                    LabelFontColor = xlDataLabel.Font.Color
                                    LabelPosition = xlDataLabel.Position
                                    LabelTransparency = xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch exFont As Exception
                                    LabelFontError = True
                                End Try
                                xlDataLabel = Nothing

                                For k As Integer = LabelStartIndex To BackRangeCount
                                    xlDataLabel = xlDataLabels.Item(k)
                                    ChartMultiDDCPCell = xlLabBackValueMinusName.RefersToRange
                                    ReferenceCell = CType(ChartMultiDDCPCell.Item(k), XL.Range)
                                    LabelAddress = ReferenceCell.Address
                                    xlDataLabel.Formula = "=" & xlCalcSheet.Name & "!" & LabelAddress
                                    xlDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = LabelTransparency
                                    xlDataLabel.Position = LabelPosition
                                    xlDataLabel.ShowCategoryName = True
                                    xlDataLabel.ShowValue = False
                                    If Not LabelFontError Then
                                        With xlDataLabel.Font
                                            .Name = LabelFontName
                                            .Size = LabelFontSize
                                            .Bold = LabelFontBold
                                            .Italic = LabelFontItalic
                                            .Underline = LabelFontUnderline
                                            .Strikethrough = LabelFontStrikethrough
                                            .Color = LabelFontColor
                                        End With
                                    End If
                                    ReferenceCell = Nothing
                                    ChartMultiDDCPCell = Nothing
                                    xlDataLabel = Nothing
                                Next
                                xlDataLabels = Nothing
                            End If
                            LabelFontError = False
                            xlSer = Nothing
                        Next
                    Catch exLabel As Exception
                        ' A label failure is only logged as a warning and does not stop the
                        ' refresh.
                        Log.Warn("Warn in label formatting")
                    End Try

                    'scales the axis helper series to the data rows
                    Dim AxisValues(1) As Double
                    ' The lower bound is fixed at 0, where the first row's position range begins.
                    AxisValues(0) = 0
                    ' The series named Axis is stretched from 0 to the row count. Example: 14
                    ' rows give {0, 14}, so label positions 0.5 to 13.5 fall inside it.
                    AxisValues(1) = ChartDataRowsCount
                    ' Third pass over the series, looking for the helper series named Axis.
                    For j As Integer = 1 To xlSerCol.Count
                        xlSer = xlSerCol.Item(j)
                        ' The match needs the exact series name "Axis", and only the first
                        ' such series is changed.
                        If xlSer.Name = "Axis" Then
                            ' A Double array stores the two numbers as constants in the series
                            ' rather than as a link to cells.
                            xlSer.Values = AxisValues
                            xlSer = Nothing
                            Exit For
                        End If
                        xlSer = Nothing
                    Next

                    ' In pivot mode PtAxisBool alone decides whether the category axis is
                    ' shown, whatever the name lookup found.
                    If PivotCheck Then ExistingInputObjectAxis = PtAxisBool
                    ' In range mode the flag comes from the name lookup. A chart whose workbook
                    ' defines both axis names therefore keeps or gains its category axis on every
                    ' refresh.
                    If ExistingInputObjectAxis Then
                        xlCh.HasAxis(XL.XlAxisType.xlCategory, XL.XlAxisGroup.xlPrimary) = True
                        xlAxis = CType(xlCh.Axes(XL.XlAxisType.xlCategory, XL.XlAxisGroup.xlPrimary), XL.Axis)
                        ' This puts category labels at the low end of the value axis instead
                        ' of beside the zero line.
                        xlAxis.TickLabelPosition = XL.XlTickLabelPosition.xlTickLabelPositionLow
                        xlAxis = Nothing
                    ElseIf xlCh.HasAxis(XL.XlAxisType.xlCategory, XL.XlAxisGroup.xlPrimary) = True Then
                        xlAxis = CType(xlCh.Axes(XL.XlAxisType.xlCategory, XL.XlAxisGroup.xlPrimary), XL.Axis)
                        xlAxis.Delete()
                    End If

                    ' The resize runs last, after the series, labels and axis have been
                    ' changed, using the size computed from this chart.
                    ChangeChartSize(xlCh, ChartSizeFront, ChartSizeBack, False, "", 0, False, False, "")
                End If

            Catch ex As Exception
                ' Any other exception ends the refresh and is logged, with the calc sheet left
                ' in whatever state it had reached.
                Log.Error(ex, "Error in BAR data source change")
            Finally
                ' Finally also runs after the early exit taken when the chart has no first
                ' shape.
                VELBENO_COM.Release(xlCalcAxisBoolName)
                ' Every COM variable is passed to Release, including those never assigned and
                ' still Nothing. Objects taken from the chart come first, and the sheet, the names
                ' collection and the workbook come last.
                VELBENO_COM.Release(xlDataLabel)
                VELBENO_COM.Release(xlDataLabels)
                ' The caller's chart argument is passed to Release here, as well as the local
                ' variable that holds it.
                VELBENO_COM.Release(paramChart)
                VELBENO_COM.Release(xlAxis)
                VELBENO_COM.Release(xlChts)
                VELBENO_COM.Release(xlPlot)
                VELBENO_COM.Release(xlPoints)
                VELBENO_COM.Release(FrontBorderARange)
                VELBENO_COM.Release(FrontBorderRRange)
                VELBENO_COM.Release(FrontBorderGRange)
                VELBENO_COM.Release(FrontBorderBRange)
                VELBENO_COM.Release(FrontBorderLPRange)
                VELBENO_COM.Release(FrontBorderLSRange)
                VELBENO_COM.Release(BackBorderARange)
                VELBENO_COM.Release(BackBorderRRange)
                VELBENO_COM.Release(BackBorderGRange)
                VELBENO_COM.Release(BackBorderBRange)
                VELBENO_COM.Release(BackBorderLPRange)
                VELBENO_COM.Release(BackBorderLSRange)
                VELBENO_COM.Release(FrontBorderACell)
                VELBENO_COM.Release(FrontBorderRCell)
                VELBENO_COM.Release(FrontBorderGCell)
                VELBENO_COM.Release(FrontBorderBCell)
                VELBENO_COM.Release(FrontBorderLPCell)
                VELBENO_COM.Release(FrontBorderLSCell)
                VELBENO_COM.Release(BackBorderACell)
                VELBENO_COM.Release(BackBorderRCell)
                VELBENO_COM.Release(BackBorderGCell)
                VELBENO_COM.Release(BackBorderBCell)
                VELBENO_COM.Release(BackBorderLPCell)
                VELBENO_COM.Release(BackBorderLSCell)
                VELBENO_COM.Release(xlBGBorderFrontAName)
                VELBENO_COM.Release(xlBGBorderFrontRName)
                VELBENO_COM.Release(xlBGBorderFrontGName)
                VELBENO_COM.Release(xlBGBorderFrontBName)
                VELBENO_COM.Release(xlBGBorderFrontLPName)
                VELBENO_COM.Release(xlBGBorderFrontLSName)
                VELBENO_COM.Release(xlBGBorderBackAName)
                VELBENO_COM.Release(xlBGBorderBackRName)
                VELBENO_COM.Release(xlBGBorderBackGName)
                VELBENO_COM.Release(xlBGBorderBackBName)
                VELBENO_COM.Release(xlBGBorderBackLPName)
                VELBENO_COM.Release(xlBGBorderBackLSName)
                VELBENO_COM.Release(xlBGColorFrontName)
                VELBENO_COM.Release(xlBGColorFrontAName)
                VELBENO_COM.Release(xlBGColorFrontRName)
                VELBENO_COM.Release(xlBGColorFrontGName)
                VELBENO_COM.Release(xlBGColorFrontBName)
                VELBENO_COM.Release(xlBGColorFrontPatName)
                VELBENO_COM.Release(xlBGColorBackName)
                VELBENO_COM.Release(xlBGColorBackAName)
                VELBENO_COM.Release(xlBGColorBackRName)
                VELBENO_COM.Release(xlBGColorBackGName)
                VELBENO_COM.Release(xlBGColorBackBName)
                VELBENO_COM.Release(xlBGColorBackPatName)
                VELBENO_COM.Release(CalcRangeFront)
                VELBENO_COM.Release(FrontColorARange)
                VELBENO_COM.Release(FrontColorRRange)
                VELBENO_COM.Release(FrontColorGRange)
                VELBENO_COM.Release(FrontColorBRange)
                VELBENO_COM.Release(FrontColorPatRange)
                VELBENO_COM.Release(FrontColorACell)
                VELBENO_COM.Release(FrontColorRCell)
                VELBENO_COM.Release(FrontColorGCell)
                VELBENO_COM.Release(FrontColorBCell)
                VELBENO_COM.Release(FrontColorPatCell)
                VELBENO_COM.Release(CalcRangeBack)
                VELBENO_COM.Release(BackColorARange)
                VELBENO_COM.Release(BackColorRRange)
                VELBENO_COM.Release(BackColorGRange)
                VELBENO_COM.Release(BackColorBRange)
                VELBENO_COM.Release(BackColorPatRange)
                VELBENO_COM.Release(BackColorACell)
                VELBENO_COM.Release(BackColorRCell)
                VELBENO_COM.Release(BackColorGCell)
                VELBENO_COM.Release(BackColorBCell)
                VELBENO_COM.Release(BackColorPatCell)
                VELBENO_COM.Release(NumberFormatCell)
                VELBENO_COM.Release(CalcFirstRowRng)
                VELBENO_COM.Release(CalcFirstRowOneRng)
                VELBENO_COM.Release(CalcLastRowRng)
                VELBENO_COM.Release(xlArea)
                VELBENO_COM.Release(xlSerAxis)
                VELBENO_COM.Release(xlSerCol)
                VELBENO_COM.Release(xlPoint)
                VELBENO_COM.Release(xlChShp)
                VELBENO_COM.Release(xlCh)
                VELBENO_COM.Release(xlShp)
                VELBENO_COM.Release(xlChartFrontName)
                VELBENO_COM.Release(xlLabFrontSwitchName)
                VELBENO_COM.Release(xlLabBackSwitchName)
                VELBENO_COM.Release(xlLabFrontPosName)
                VELBENO_COM.Release(xlLabFrontValuePlusName)
                VELBENO_COM.Release(xlLabFrontValueMinusName)
                VELBENO_COM.Release(xlLabBackPosName)
                VELBENO_COM.Release(xlLabBackValuePlusName)
                VELBENO_COM.Release(xlLabBackValueMinusName)
                VELBENO_COM.Release(xlVarLineName)
                VELBENO_COM.Release(xlVarLineBackName)
                VELBENO_COM.Release(xlCalcAxisName)
                VELBENO_COM.Release(xlCalcBackName)
                VELBENO_COM.Release(xlCalcFrontName)
                VELBENO_COM.Release(xlCalcAxisInputName)
                VELBENO_COM.Release(xlCalcBackInputName)
                VELBENO_COM.Release(xlCalcFrontInputName)
                VELBENO_COM.Release(ReferenceCell)
                VELBENO_COM.Release(ValueCell)
                VELBENO_COM.Release(ValueRange)
                VELBENO_COM.Release(CountRange)
                VELBENO_COM.Release(ChartMultiDDCPCell)
                VELBENO_COM.Release(AlphaCell)
                VELBENO_COM.Release(RedCell)
                VELBENO_COM.Release(GreenCell)
                VELBENO_COM.Release(BlueCell)
                VELBENO_COM.Release(PatternCell)
                VELBENO_COM.Release(SourceSheet)
                VELBENO_COM.Release(SourceCell)
                VELBENO_COM.Release(AxisCells4)
                VELBENO_COM.Release(AxisCells3)
                VELBENO_COM.Release(AxisCells2)
                VELBENO_COM.Release(AxisCells1)
                VELBENO_COM.Release(BackCells4)
                VELBENO_COM.Release(BackCells3)
                VELBENO_COM.Release(BackCells2)
                VELBENO_COM.Release(BackCells1)
                VELBENO_COM.Release(FrontCells4)
                VELBENO_COM.Release(FrontCells3)
                VELBENO_COM.Release(FrontCells2)
                VELBENO_COM.Release(FrontCells1)
                VELBENO_COM.Release(CalcRangeFrontAxis4)
                VELBENO_COM.Release(CalcRangeFrontAxis3)
                VELBENO_COM.Release(CalcRangeFrontAxis2)
                VELBENO_COM.Release(CalcRangeFrontAxis1)
                VELBENO_COM.Release(CalcRangeBack4)
                VELBENO_COM.Release(CalcRangeBack3)
                VELBENO_COM.Release(CalcRangeBack2)
                VELBENO_COM.Release(CalcRangeBack1)
                VELBENO_COM.Release(CalcRangeFront4)
                VELBENO_COM.Release(CalcRangeFront3)
                VELBENO_COM.Release(CalcRangeFront2)
                VELBENO_COM.Release(CalcRangeFront1)
                ' The calc sheet, the names collection and the workbook are released after every
                ' object taken from them.
                VELBENO_COM.Release(xlCalcSheet)
                VELBENO_COM.Release(xlNameColl)
                VELBENO_COM.Release(xlWB)
                VELBENO_COM.Clean()
            End Try
        End Using

        ' Exit log line, written after the performance helper has been disposed.
        Log.InfoExtended("END", "RefreshChartDataBAR", 5130)
    End Sub

End Class
