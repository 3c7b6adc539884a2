' Rebuilds the calculation-sheet data behind a variance area chart whose areas split at the zero
' line, then restyles any points added since the last refresh. The single method reads source
' cells from up to four front, four back and four category address strings, or from pivot-table
' fields, and writes them into fixed column offsets of the calculation sheet named in
' VELBENO_Language. It then re-points the chart's workbook names at the new extents. Between each
' pair of points it adds a bridge row at the zero crossing or midpoint, so positive and negative
' parts can be drawn separately. The point count held by the MAIN name before it is moved decides
' which points, highlight rows and data labels are new; each new one copies its look from the last
' old one.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic.FileIO
Imports PelreZo.XLBUtils

Partial Public Class VELBENO_DataUpdateRefresh


#Region "REFRESH CHARTS: VARIANCE - AREA - ZERO"

    ''' <summary>
    ''' Refreshes one chart in place. Front1-4, Back1-4 and Axis1-4 are A1 address strings resolved
    ''' with Application.Range; an empty string skips that slot, and filled slots are joined in
    ''' parameter order into the front, back and category lists. When PivotCheck is True the values
    ''' come from ReadPivotData instead, using PtShName, PtName and the two data-field names.
    ''' PtAxisBool then forces the axis names into use and decides whether secondary category tick
    ''' labels show. Nothing is returned; failures are logged and not rethrown.
    ''' </summary>
    Public Shared Sub RefreshChartDataVARIANCEAREAZERO(ByVal paramChart As Microsoft.Office.Interop.Excel.Chart, Optional ByVal Front1 As String = "", Optional ByVal Front2 As String = "", Optional ByVal Front3 As String = "", Optional ByVal Front4 As String = "", Optional ByVal Back1 As String = "", Optional ByVal Back2 As String = "", Optional ByVal Back3 As String = "", Optional ByVal Back4 As String = "", Optional ByVal Axis1 As String = "", Optional ByVal Axis2 As String = "", Optional ByVal Axis3 As String = "", Optional ByVal Axis4 As String = "", Optional ByVal PivotCheck As Boolean = False, Optional ByVal PtShName As String = "", Optional ByVal PtName As String = "", Optional ByVal PtDataFieldFrontName As String = "", Optional ByVal PtDataFieldBackName As String = "", Optional ByVal PtGrandTotal As Boolean = False, Optional ByVal PtSmartSort As Boolean = False, Optional ByVal PtAxisBool As Boolean = False)

        ' Line weight, dash style, line style and RGB colour read from the first new point of the
        ' series bound to the XAXIS name. They are later copied onto every added XAXIS point.
        Dim dblWidth1 As Single
        Dim dshStyle1 As Microsoft.Office.Core.MsoLineDashStyle
        Dim lnStyle1 As Microsoft.Office.Core.MsoLineStyle
        Dim lcolor1 As Integer

        'LABELS
        Dim fontname As Object = Nothing
        ' Font settings of one existing data label, together with fontname above. They are held as
        ' Object so the values returned by the Font properties can be assigned back to the new
        ' labels without conversion.
        Dim fontsize As Object = Nothing
        Dim fontbold As Object = Nothing
        Dim fontitalic As Object = Nothing
        Dim fontunderline As Object = Nothing
        Dim fontstrikethrough As Object = Nothing
        Dim fontcolor As Object = Nothing
        ' Label position and text transparency captured alongside the font values. Unlike the
        ' font, these are applied to new labels even when the capture fails, so they then keep
        ' whatever they last held.
        Dim pos As Excel.XlDataLabelPosition
        Dim tran As Single

        ' The add-in's Excel instance. All range, name and calculation calls go through it, and it
        ' is also handed to the performance-boost scope.
        Dim XLA As Microsoft.Office.Interop.Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)

        ' Every COM reference starts as Nothing, so the Finally block can pass each one to the
        ' release helper whether or not execution got far enough to assign it.
        Dim XLWBs As Microsoft.Office.Interop.Excel.Workbook = Nothing
        Dim XLWBC As Object = Nothing
        Dim XLWSh As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim XLCht As Microsoft.Office.Interop.Excel.Chart = Nothing
        Dim XLShp As Microsoft.Office.Interop.Excel.Shapes = Nothing
        Dim XLShs As Microsoft.Office.Interop.Excel.Shape = Nothing
        Dim XLCha As Microsoft.Office.Interop.Excel.ChartArea = Nothing
        Dim XLPla As Microsoft.Office.Interop.Excel.PlotArea = Nothing
        Dim XLNms As Microsoft.Office.Interop.Excel.Names = Nothing
        Dim XLPts As Microsoft.Office.Interop.Excel.Points = Nothing
        Dim XLPt As Microsoft.Office.Interop.Excel.Point = Nothing
        Dim XLSrs As Microsoft.Office.Interop.Excel.Series = Nothing
        Dim XLSrc As Microsoft.Office.Interop.Excel.SeriesCollection = Nothing

        ' Defined names in the active workbook, looked up as the chart prefix plus a fixed suffix.
        ' Most are re-pointed with RefersTo once the new rows are written, and that is how the
        ' chart series follow the rebuilt data.
        Dim XLNameWkDataFrontP As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataAxis As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkfData As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataLabelFrontShow As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWksData As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataLabelFrontPositive As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataLabelFrontNegative As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataScaleMin As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataScaleMax As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataScaleMinEdit As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataScaleMaxEdit As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataFrontHighLightColor As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataFrontHighLightAlpha As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataFrontHighLightRed As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataFrontHighLightGreen As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataFrontHighLightBlue As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkbData As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkChart As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataFrontN As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataLineColor As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataLinePatt As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataSwitch As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataValuesPositive As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataValuesNegative As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataFrontPInput As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataFrontNInput As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataAxisInput As Microsoft.Office.Interop.Excel.Name = Nothing

        ' XLRngDatVal is the MAIN range as it stood before this refresh. The Variable and
        ' FrontHighLight ranges read the last old row of each highlight name, so new rows can
        ' inherit its colour.
        Dim XLRngDatVal As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngVariable1 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngVariable2 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngVariable3 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngVariable4 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngVariable5 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngFrontHighLightAlpha As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngFrontHighLightRed As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngFrontHighLightGreen As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngFrontHighLightBlue As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngFrontHighLightColor As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngVariable6 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngVariable7 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngVariable8 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngVariable9 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngVariable10 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngFrontMarkersHighLightAlpha As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngFrontMarkersHighLightRed As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngFrontMarkersHighLightGreen As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngFrontMarkersHighLightBlue As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngFrontMarkersHighLightPattern As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngPrep As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngNumberFormat As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngChartLabels As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngChartFirst As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngChartLast As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLWsChart As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim XLRngMarkerFrontCheck As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngMarkerBackCheck As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngMarkerBackLine As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngMarkerFrontLine As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngMarkerFront As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngHighLightBlue As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngHighLightGreen As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngHighLightRed As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngHighLightAlpha As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngHighLightPattern As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLSrsHighLight As Microsoft.Office.Interop.Excel.Series = Nothing

        ' Ranges resolved from the address parameters, followed by their Cells collections, which
        ' are used for counting and iterating.
        Dim XLRngChartFrontP1 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngChartFrontP2 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngChartFrontP3 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngChartFrontP4 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngChartBack1 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngChartBack2 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngChartBack3 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngChartBack4 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngChartAxis1 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngChartAxis2 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngChartAxis3 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngChartAxis4 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngPos As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngNeg As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngDat As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngVal As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngDatAxisInput As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngDatAxisCheck As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngAxisVal As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngBack As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngDataScaleMin As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngDataScaleMax As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngDataScaleMinEdit As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngDataScaleMaxEdit As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim XLRngCell As Microsoft.Office.Interop.Excel.Range = Nothing

        Dim XLFrontAxis As Microsoft.Office.Interop.Excel.Axis = Nothing

        Dim XLNameWkDataLabelKeysAxis As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataLabelKeysPositive As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataLabelKeysNegative As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim DataLabelsMarker1 As Microsoft.Office.Interop.Excel.DataLabel = Nothing
        Dim DataLabelsCollectionMarker1 As Microsoft.Office.Interop.Excel.DataLabels = Nothing
        Dim XLNameWkDataScale1 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataTitleLabelsAxis As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataValues As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataValuesMain As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataValuesNeg As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataValuesPos As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataDataPointsXAxis As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataXAxis As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataSeriesMarkers As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataMarkerFront As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataMarkerFrontCheck As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataFrontMarkersHighLightColor As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataFrontMarkersHighLightAlpha As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataFrontMarkersHighLightRed As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataFrontMarkersHighLightGreen As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataFrontMarkersHighLightBlue As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataFrontMarkersHighLightPattern As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim XLNameWkDataAxisCheck As Microsoft.Office.Interop.Excel.Name = Nothing

        ' Starts from the language defaults. Both are replaced by a value measured from the chart
        ' once the shape name has been accepted, and both are passed to ChangeChartSize at the
        ' end.
        Dim ChartFrontSfx As Double = VELBENO_Language.ChtSizeFront
        Dim ChartBackSfx As Double = VELBENO_Language.ChtSizeBack

        ' Start marker for the log; the numeric argument is passed through as given.
        LoggerExtensions.InfoExtended(Log, "BEG", "RefreshChartDataVARIANCEAREAZERO", 22614)

        'enable performance boost in finally 
        Using New VELBENO_PerformanceBoost(XLA)

            Try
                ' The calculation sheet and the names are taken from the active workbook, so the
                ' chart passed in is expected to belong to it.
                XLWBs = XLA.ActiveWorkbook
                ' Every helper column is written on this sheet. If no sheet has that name, the
                ' lookup fails and the outer Catch logs the error before anything has been
                ' changed.
                XLWSh = CType(XLWBs.Worksheets(VELBENO_Language.CalcSheetName), Microsoft.Office.Interop.Excel.Worksheet)
                XLNms = XLWBs.Names

                XLCht = paramChart
                XLCha = XLCht.ChartArea
                XLPla = XLCht.PlotArea

                XLShp = XLCht.Shapes
                ' With Type.Missing, SeriesCollection returns the whole collection. It is scanned
                ' several times below to find series by a name their formula mentions.
                XLSrc = CType(XLCht.SeriesCollection(Type.Missing), Microsoft.Office.Interop.Excel.SeriesCollection)

                ' The first shape inside the chart carries the encoded name that identifies its
                ' data block. Without it, Exit Try leaves the Try block, so only the Finally
                ' releases and the end log run.
                If XLShp.Item(1) IsNot Nothing Then
                    ''SET ASSOCIATED SHAPE TO CHART
                    XLShs = XLShp.Item(1)
                Else
                    Exit Try
                End If

                ' Only shapes whose name begins with PrefixCht are processed; any other name falls
                ' through with nothing changed.
                If Left(XLShs.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then

                    'VALUE WORKSHEET FOR CHART REFERNCES
                    Dim Chti As Integer = XLShs.Name.IndexOf("_", XLShs.Name.IndexOf("_") + 1)
                    ' The shape name is parsed around its second underscore and its first '#'.
                    ' IndexOf is zero-based while Mid counts from 1, hence the +2. For
                    ' 'ab_cd_ef#g', Chti is 5 and Chtj is 8, so Chtd is 2 and Mid from position 7
                    ' gives 'ef'. Left to 8 keeps 'ab_cd_ef', and CategoryCheck takes 'g', the
                    ' character just after '#'.
                    Dim Chtj As Integer = XLShs.Name.IndexOf("#")

                    Dim Chtd As Integer = Chtj - Chti - 1
                    Dim ChtWorksheetName As String = Mid(XLShs.Name, Chti + 2, Chtd)
                    Dim ChtWorksheetNameComp As String = Left(XLShs.Name, Chtj)

                    ' Swapping PrefixCht for Prefix turns the chart key into the prefix shared by
                    ' all of its workbook names, so the suffixed names below resolve to this
                    ' chart's block. Binary comparison makes the replacement case-sensitive.
                    Dim ChtWorksheetNamePref As String = Replace(ChtWorksheetNameComp, VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, , , CompareMethod.Binary)

                    Dim CategoryCheck As String = Right(Left(XLShs.Name, Chtj + 2), 1)

                    ' The size corrections from VELBENO_Language are replaced by one value measured
                    ' from this chart, used for both front and back.
                    ChartFrontSfx = ReturnInitialChartSizeCorrection(XLCht)
                    ChartBackSfx = ChartFrontSfx

                    ' Column letters at fixed offsets from CalcSheetFirstColumn. Offsets 1-3 hold
                    ' front, back and category inputs; 4-5 hold front and back values on odd rows;
                    ' 6 axis labels; 7 x positions; 8-10 the difference and its negative and
                    ' positive parts; 11 main values; 12 label positions; 13-15 signed
                    ' differences; 16 the label mode; 17-18 label values; 20 axis boundaries; 21
                    ' the scale; 40-50 highlight settings; 60-61 markers.
                    Dim WksFirstColumn As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn))
                    ' One column left of the first. It holds a flag per category that decides
                    ' whether that category's axis label is shown.
                    Dim WksFirstColumn0 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn - 1))
                    Dim WksFirstColumnP1 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 1))
                    Dim WksFirstColumnP2 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 2))
                    Dim WksFirstColumnP3 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 3))
                    Dim WksFirstColumnP4 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 4))
                    Dim WksFirstColumnP5 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 5))
                    Dim WksFirstColumnP6 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 6))
                    Dim WksFirstColumnP7 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 7))
                    Dim WksFirstColumnP8 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 8))
                    Dim WksFirstColumnP9 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 9))
                    Dim WksFirstColumnP10 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 10))
                    Dim WksFirstColumnP11 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 11))
                    Dim WksFirstColumnP12 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 12))
                    Dim WksFirstColumnP13 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 13))
                    Dim WksFirstColumnP14 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 14))
                    Dim WksFirstColumnP15 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 15))
                    Dim WksFirstColumnP16 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 16))
                    Dim WksFirstColumnP17 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 17))
                    Dim WksFirstColumnP18 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 18))
                    Dim WksFirstColumnP19 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 19))
                    Dim WksFirstColumnP20 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 20))
                    Dim WksFirstColumnP21 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 21))
                    ' Offsets with no letter here are neither written nor read by this method.
                    Dim WksFirstColumnP24 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 24))
                    Dim WksFirstColumnP25 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 25))
                    Dim WksFirstColumnP26 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 26))
                    Dim WksFirstColumnP27 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 27))
                    Dim WksFirstColumnP40 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 40))
                    Dim WksFirstColumnP41 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 41))
                    Dim WksFirstColumnP42 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 42))
                    Dim WksFirstColumnP43 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 43))
                    Dim WksFirstColumnP44 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 44))
                    Dim WksFirstColumnP45 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 45))
                    Dim WksFirstColumnP46 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 46))
                    Dim WksFirstColumnP47 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 47))
                    Dim WksFirstColumnP48 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 48))
                    Dim WksFirstColumnP49 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 49))
                    Dim WksFirstColumnP50 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 50))
                    Dim WksFirstColumnP60 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 60))
                    Dim WksFirstColumnP61 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 61))

                    Dim sname1 As String
                    'LOAD DATA
                    sname1 = ChtWorksheetNamePref & "_" & "DATA_AXIS_INPUT"
                    ' Each name string is the chart prefix, an underscore and a suffix.
                    ' strNameWkfData is DATA_AXIS_INPUT, strNameWkbData is DATA_POSITIVE_INPUT and
                    ' strNameWksData is DATA_NEGATIVE_INPUT. They are later bound to the axis,
                    ' front and back input names respectively.
                    Dim strNameWkfData As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "DATA_POSITIVE_INPUT"
                    Dim strNameWkbData As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "DATA_NEGATIVE_INPUT"
                    Dim strNameWksData As String = sname1

                    sname1 = ChtWorksheetNamePref & "_" & "DATA_POSITIVE_INPUT_PT"
                    Dim strNameWkwData As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "DATA_NEGATIVE_INPUT_PT"
                    Dim strNameWkxData As String = sname1

                    ' DATA_POSITIVE is kept in strNameWkBack and DATA_NEGATIVE in strNameWkFront.
                    ' They become XLNameWkDataFrontP and XLNameWkDataFrontN, which point at the
                    ' odd-row front and back columns at offsets 4 and 5.
                    sname1 = ChtWorksheetNamePref & "_" & "DATA_POSITIVE"
                    Dim strNameWkBack As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "DATA_NEGATIVE"
                    Dim strNameWkFront As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "DATA_AXIS"
                    Dim strNameWkAxis As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "DATA_AXIS_CHECK"
                    Dim strNameWkAxisCheck As String = sname1
                    ' VAL, MAIN, NEG, POS and DAT become, in turn, the difference column, the
                    ' combined main values, the difference's negative and positive parts, and the
                    ' x positions. MAIN is also read first to learn how many points the chart had
                    ' before.
                    sname1 = ChtWorksheetNamePref & "_" & "VAL"
                    Dim strNameWkData As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "MAIN"           'values main
                    Dim strNameWkDataMain As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "NEG"           'values negative
                    Dim strNameWkDataNeg As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "POS"           'values positive
                    Dim strNameWkDataPos As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "DAT"           'data points
                    Dim strNameWkDataDat As String = sname1
                    ' XAXIS names the boundary x values at offset 20, and LABELS_AXIS the
                    ' per-point label x positions at offset 12.
                    sname1 = ChtWorksheetNamePref & "_" & "XAXIS"
                    Dim strNameWkDataXAxis As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "LABELS_AXIS"
                    Dim strNameWkLabelsAxis As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "LAB_FRONT_SWITCH"
                    Dim strNameWkLabelFrontShow As String = sname1
                    ' The positive and negative label rows hold the label values for variances at
                    ' or above zero and below zero. A series whose formula contains either name
                    ' gets its new data labels linked to these cells.
                    sname1 = ChtWorksheetNamePref & "_" & "LAB_FRONT_VAL_PL" 'data labels front positive row
                    Dim strNameWkLabelFrontPositive As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "LAB_FRONT_VAL_MN" 'data labels front negative row
                    Dim strNameWkLabelFrontNegative As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "MARKERS"       'markers
                    Dim strNameWkMarkers As String = sname1
                    ' The four scale names are looked up below, so each must exist. The rows built
                    ' here re-point only DATA_SCALE1.
                    sname1 = ChtWorksheetNamePref & "_" & "DATA_SCALE_MIN"  'data minimum scale
                    Dim strNameWkMin As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "DATA_SCALE_MAX"  'data maximum scale
                    Dim strNameWkMax As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "DATA_SCALE_MIN_EDIT"  'data minimum scale edit
                    Dim strNameWkMinEdit As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "DATA_SCALE_MAX_EDIT"  'data maximum scale edit
                    Dim strNameWkMaxEdit As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "DATA_SCALE1"  'data scale proportion 1
                    Dim strNameWkScale1 As String = sname1
                    ' Front highlight names hold one row per point: a flag plus alpha, red, green
                    ' and blue. The marker variants add a pattern code. The last old row supplies
                    ' the colour given to new points.
                    sname1 = ChtWorksheetNamePref & "_" & "FRONT_HIGHLIGHT_C"  'front high light color
                    Dim strNameFrontHighLightColor As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "FRONT_HIGHLIGHT_A"  'front high light alpha
                    Dim strNameFrontHighLightAlpha As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "FRONT_HIGHLIGHT_R"  'front high light red
                    Dim strNameFrontHighLightRed As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "FRONT_HIGHLIGHT_G"  'front high light green
                    Dim strNameFrontHighLightGreen As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "FRONT_HIGHLIGHT_B"  'front high light blue
                    Dim strNameFrontHighLightBlue As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "FRONT_MARKERS_HIGHLIGHT_C"  'front markers high light color
                    Dim strNameFrontMarkersHighLightColor As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "FRONT_MARKERS_HIGHLIGHT_A"  'front markers high light alpha
                    Dim strNameFrontMarkersHighLightAlpha As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "FRONT_MARKERS_HIGHLIGHT_R"  'front markers high light red
                    Dim strNameFrontMarkersHighLightRed As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "FRONT_MARKERS_HIGHLIGHT_G"  'front markers high light green
                    Dim strNameFrontMarkersHighLightGreen As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "FRONT_MARKERS_HIGHLIGHT_B"  'front markers high light blue
                    Dim strNameFrontMarkersHighLightBlue As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "FRONT_MARKERS_HIGHLIGHT_P"  'front markers high light pattern
                    Dim strNameFrontMarkersHighLightPattern As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "BACK_HIGHLIGHT_C"  'back high light color
                    Dim strNameBackHighLightColor As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "BACK_HIGHLIGHT_A"  'back high light alpha
                    Dim strNameBackHighLightAlpha As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "BACK_HIGHLIGHT_R"  'back high light red
                    Dim strNameBackHighLightRed As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "BACK_HIGHLIGHT_G"  'back high light green
                    Dim strNameBackHighLightGreen As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "BACK_HIGHLIGHT_B"  'back high light blue
                    Dim strNameBackHighLightBlue As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "BACK_MARKERS_HIGHLIGHT_C"  'back markers high light color
                    Dim strNameBackMarkersHighLightColor As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "BACK_MARKERS_HIGHLIGHT_A"  'back markers high light alpha
                    Dim strNameBackMarkersHighLightAlpha As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "BACK_MARKERS_HIGHLIGHT_R"  'back markers high light red
                    Dim strNameBackMarkersHighLightRed As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "BACK_MARKERS_HIGHLIGHT_G" 'back markers high light green
                    Dim strNameBackMarkersHighLightGreen As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "BACK_MARKERS_HIGHLIGHT_B"  'back markers high light blue
                    Dim strNameBackMarkersHighLightBlue As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "BACK_MARKERS_HIGHLIGHT_P"  'back markers high light pattern
                    Dim strNameBackMarkersHighLightPattern As String = sname1
                    ' MARKER_FRONT holds per-point marker values. MARKER_FRONT_CHECK holds the
                    ' flags that decide which points get a marker.
                    sname1 = ChtWorksheetNamePref & "_" & "MARKER_FRONT"
                    Dim strNameMarkerFront As String = sname1
                    sname1 = ChtWorksheetNamePref & "_" & "MARKER_FRONT_CHECK"
                    Dim strNameMarkerFrontCheck As String = sname1

                    sname1 = ChtWorksheetNamePref                            'worksheet reference
                    ' The first assignment is overwritten, so WkShName is the shape name up to
                    ' '#'. That is the name of the range framing this chart's rows on the
                    ' calculation sheet.
                    sname1 = ChtWorksheetNameComp                            'chart name
                    Dim WkShName As String = sname1

                    ' True when the axis names can be used. It gates every use of DATA_AXIS,
                    ' DATA_AXIS_CHECK and DATA_AXIS_INPUT below.
                    Dim blnNameExists As Boolean
                    ' Number of points before this refresh, taken from the MAIN range. Rows and
                    ' points with an index above R11 count as new and inherit formats from row
                    ' R11.
                    Dim R11 As Integer
                    Dim HighLightColor1 As System.Drawing.Color
                    Dim HighLightColor2 As System.Drawing.Color
                    ' Marker pattern code from the last old row. Codes 0 and 1 are handled as
                    ' solid fills; any other code goes through PatternTranslatorColumns.
                    Dim HighLightColor2Markers As Integer
                    Dim MarkersPatternFront As Microsoft.Office.Core.MsoPatternType
                    Dim C1 As Integer
                    Dim C2 As Integer
                    Dim C11 As Integer
                    ' In pivot mode, ListDataScaleMin receives the front field values,
                    ' ListDataScaleMax the back field values and ListNamesDataScale the category
                    ' names.
                    Dim ListDataScaleMin As List(Of Object)
                    Dim ListDataScaleMax As List(Of Object)
                    Dim ListNamesDataScale As List(Of Object)
                    Dim ListDataPt1 As List(Of VELBENO_DataConnector.DataItem)
                    Dim ListDataPt2 As List(Of VELBENO_DataConnector.DataItem)
                    ' iniRow is the first row of the chart's frame range, and data rows start at
                    ' iniRow + 1. finRows and iniRows compare the rows needed against the rows
                    ' available.
                    Dim iniRow As Integer
                    Dim finRows As Integer
                    Dim iniRows As Integer
                    Dim C1Array As String()
                    Dim C1ArrayK As Integer
                    Dim C2Array As String()
                    Dim C2ArrayK As Integer
                    Dim C11Array As String()
                    Dim C11ArrayK As Integer
                    Dim HightLightInterior1 As Integer()
                    Dim InitialHighlight As Integer
                    Dim BorderDataScale As Integer
                    Dim LineWidth1 As Single
                    Dim LineDashStyle1 As Microsoft.Office.Core.MsoLineDashStyle
                    Dim LineStyle1 As Microsoft.Office.Core.MsoLineStyle
                    Dim S1 As Integer
                    Dim MDS As Excel.XlMarkerStyle
                    Dim NumFormat As String
                    Dim AxisTextString As String
                    Dim AxisPoint As Integer
                    Dim ErrorDetected As Boolean

                    ' Probes both axis names. If either lookup throws, the axis columns are left
                    ' alone for the rest of the refresh.
                    Try
                        XLNameWkDataAxis = XLNms.Item(strNameWkAxis)
                        XLNameWkDataAxisCheck = XLNms.Item(strNameWkAxisCheck)
                        blnNameExists = True

                    Catch ex As Exception
                        blnNameExists = False

                    End Try

                    ' In pivot mode with PtAxisBool set, the axis names are treated as present
                    ' even if the probe failed.
                    If PivotCheck Then
                        If PtAxisBool Then
                            blnNameExists = True
                        End If
                    End If

                    ' The remaining names are looked up without their own handling. A missing one
                    ' raises into the outer Catch before anything on the sheet has been changed,
                    ' since all writes come later.
                    XLNameWkDataFrontP = XLNms.Item(strNameWkBack)
                    If blnNameExists Then
                        XLNameWkDataAxis = XLNms.Item(strNameWkAxis)
                    End If
                    XLNameWkDataLabelFrontShow = XLNms.Item(strNameWkLabelFrontShow)
                    XLNameWkDataLabelFrontPositive = XLNms.Item(strNameWkLabelFrontPositive)
                    XLNameWkDataLabelFrontNegative = XLNms.Item(strNameWkLabelFrontNegative)
                    XLNameWkDataScaleMin = XLNms.Item(strNameWkMin)
                    XLNameWkDataScaleMax = XLNms.Item(strNameWkMax)
                    XLNameWkDataScaleMinEdit = XLNms.Item(strNameWkMinEdit)
                    XLNameWkDataScaleMaxEdit = XLNms.Item(strNameWkMaxEdit)
                    XLNameWkDataScale1 = XLNms.Item(strNameWkScale1)
                    XLNameWkDataTitleLabelsAxis = XLNms.Item(strNameWkLabelsAxis)
                    XLNameWkDataValues = XLNms.Item(strNameWkData)
                    XLNameWkDataValuesMain = XLNms.Item(strNameWkDataMain)
                    XLNameWkDataValuesNeg = XLNms.Item(strNameWkDataNeg)
                    XLNameWkDataValuesPos = XLNms.Item(strNameWkDataPos)
                    XLNameWkDataDataPointsXAxis = XLNms.Item(strNameWkDataDat)
                    XLNameWkDataXAxis = XLNms.Item(strNameWkDataXAxis)
                    XLNameWkDataMarkerFront = XLNms.Item(strNameMarkerFront)
                    XLNameWkDataMarkerFrontCheck = XLNms.Item(strNameMarkerFrontCheck)

                    XLNameWkDataFrontHighLightColor = XLNms.Item(strNameFrontHighLightColor)
                    XLNameWkDataFrontHighLightAlpha = XLNms.Item(strNameFrontHighLightAlpha)
                    XLNameWkDataFrontHighLightRed = XLNms.Item(strNameFrontHighLightRed)
                    XLNameWkDataFrontHighLightGreen = XLNms.Item(strNameFrontHighLightGreen)
                    XLNameWkDataFrontHighLightBlue = XLNms.Item(strNameFrontHighLightBlue)
                    XLNameWkDataFrontMarkersHighLightColor = XLNms.Item(strNameFrontMarkersHighLightColor)
                    XLNameWkDataFrontMarkersHighLightAlpha = XLNms.Item(strNameFrontMarkersHighLightAlpha)
                    XLNameWkDataFrontMarkersHighLightRed = XLNms.Item(strNameFrontMarkersHighLightRed)
                    XLNameWkDataFrontMarkersHighLightGreen = XLNms.Item(strNameFrontMarkersHighLightGreen)
                    XLNameWkDataFrontMarkersHighLightBlue = XLNms.Item(strNameFrontMarkersHighLightBlue)
                    XLNameWkDataFrontMarkersHighLightPattern = XLNms.Item(strNameFrontMarkersHighLightPattern)

                    ' The frame name is the shape name up to '#', taken without the prefix swap.
                    XLNameWkChart = XLNms.Item(WkShName)
                    XLNameWkDataFrontPInput = XLNms.Item(strNameWkbData)
                    XLNameWkDataFrontNInput = XLNms.Item(strNameWksData)
                    If blnNameExists Then
                        XLNameWkDataAxisInput = XLNms.Item(strNameWkfData)
                    End If
                    XLNameWkDataFrontN = XLNms.Item(strNameWkFront)

                    ' R11 is read before MAIN is re-pointed at the new rows, so it holds the old
                    ' point count. For example, if MAIN covered 5 cells and the source now has 7,
                    ' rows 6 and 7 are new.
                    XLRngDatVal = XLNameWkDataValuesMain.RefersToRange
                    R11 = XLRngDatVal.Count

                    ' Row R11 of each highlight name is the last existing point, and its ARGB
                    ' values become HighLightColor1. FromArgb throws if any value is outside
                    ' 0-255, which lands in the outer Catch.
                    XLRngVariable1 = XLNameWkDataFrontHighLightAlpha.RefersToRange
                    XLRngVariable2 = XLNameWkDataFrontHighLightRed.RefersToRange
                    XLRngVariable3 = XLNameWkDataFrontHighLightGreen.RefersToRange
                    XLRngVariable4 = XLNameWkDataFrontHighLightBlue.RefersToRange
                    XLRngFrontHighLightAlpha = CType(XLRngVariable1.Item(R11, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                    XLRngFrontHighLightRed = CType(XLRngVariable2.Item(R11, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                    XLRngFrontHighLightGreen = CType(XLRngVariable3.Item(R11, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                    XLRngFrontHighLightBlue = CType(XLRngVariable4.Item(R11, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                    HighLightColor1 = System.Drawing.Color.FromArgb(CInt(XLRngFrontHighLightAlpha.Value), CInt(XLRngFrontHighLightRed.Value), CInt(XLRngFrontHighLightGreen.Value), CInt(XLRngFrontHighLightBlue.Value))

                    ' The marker highlight colour is read the same way, plus the pattern code from
                    ' the pattern name.
                    XLRngVariable6 = XLNameWkDataFrontMarkersHighLightAlpha.RefersToRange
                    XLRngVariable7 = XLNameWkDataFrontMarkersHighLightRed.RefersToRange
                    XLRngVariable8 = XLNameWkDataFrontMarkersHighLightGreen.RefersToRange
                    XLRngVariable9 = XLNameWkDataFrontMarkersHighLightBlue.RefersToRange
                    XLRngVariable10 = XLNameWkDataFrontMarkersHighLightPattern.RefersToRange
                    XLRngFrontMarkersHighLightAlpha = CType(XLRngVariable6.Item(R11, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                    XLRngFrontMarkersHighLightRed = CType(XLRngVariable7.Item(R11, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                    XLRngFrontMarkersHighLightGreen = CType(XLRngVariable8.Item(R11, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                    XLRngFrontMarkersHighLightBlue = CType(XLRngVariable9.Item(R11, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                    XLRngFrontMarkersHighLightPattern = CType(XLRngVariable10.Item(R11, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                    HighLightColor2 = System.Drawing.Color.FromArgb(CInt(XLRngFrontMarkersHighLightAlpha.Value), CInt(XLRngFrontMarkersHighLightRed.Value), CInt(XLRngFrontMarkersHighLightGreen.Value), CInt(XLRngFrontMarkersHighLightBlue.Value))

                    HighLightColor2Markers = CInt(XLRngFrontMarkersHighLightPattern.Value)
                    ' Translates the stored pattern code into an Office pattern type. It is used
                    ' only when the code is neither 0 nor 1.
                    MarkersPatternFront = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(HighLightColor2Markers)

                    ' Each non-empty address is resolved through Application.Range. An address
                    ' without a sheet name therefore refers to the active sheet.
                    If Front1 <> "" Then XLRngChartFrontP1 = XLA.Range(Front1)
                    If Front2 <> "" Then XLRngChartFrontP2 = XLA.Range(Front2)
                    If Front3 <> "" Then XLRngChartFrontP3 = XLA.Range(Front3)
                    If Front4 <> "" Then XLRngChartFrontP4 = XLA.Range(Front4)
                    If Back1 <> "" Then XLRngChartBack1 = XLA.Range(Back1)
                    If Back2 <> "" Then XLRngChartBack2 = XLA.Range(Back2)
                    If Back3 <> "" Then XLRngChartBack3 = XLA.Range(Back3)
                    If Back4 <> "" Then XLRngChartBack4 = XLA.Range(Back4)
                    If Axis1 <> "" Then XLRngChartAxis1 = XLA.Range(Axis1)
                    If Axis2 <> "" Then XLRngChartAxis2 = XLA.Range(Axis2)
                    If Axis3 <> "" Then XLRngChartAxis3 = XLA.Range(Axis3)
                    If Axis4 <> "" Then XLRngChartAxis4 = XLA.Range(Axis4)

                    ' C1 totals the cells of all front ranges in parameter order. For example, a
                    ' 4-cell Front1 and a 3-cell Front2 give C1 = 7, and the 7 references are
                    ' later listed in that order.
                    C1 = 0
                    If Front1 <> "" Then
                        XLRngPos = XLRngChartFrontP1.Cells
                        C1 = XLRngPos.Count
                    End If
                    If Front2 <> "" Then
                        XLRngNeg = XLRngChartFrontP2.Cells
                        C1 = C1 + XLRngNeg.Count
                    End If
                    If Front3 <> "" Then
                        XLRngDat = XLRngChartFrontP3.Cells
                        C1 = C1 + XLRngDat.Count
                    End If
                    If Front4 <> "" Then
                        XLRngVal = XLRngChartFrontP4.Cells
                        C1 = C1 + XLRngVal.Count
                    End If

                    ' C2 totals the back cells the same way. Note that the difference formulas
                    ' below still index the back column for every row up to C1.
                    C2 = 0
                    If Back1 <> "" Then
                        XLRngDatAxisInput = XLRngChartBack1.Cells
                        C2 = C2 + XLRngDatAxisInput.Count
                    End If
                    If Back2 <> "" Then
                        XLRngDatAxisCheck = XLRngChartBack2.Cells
                        C2 = C2 + XLRngDatAxisCheck.Count
                    End If
                    If Back3 <> "" Then
                        XLRngAxisVal = XLRngChartBack3.Cells
                        C2 = C2 + XLRngAxisVal.Count
                    End If
                    If Back4 <> "" Then
                        XLRngBack = XLRngChartBack4.Cells
                        C2 = C2 + XLRngBack.Count
                    End If

                    ' C11 totals the category label cells from the four axis ranges.
                    C11 = 0
                    If Axis1 <> "" Then
                        XLRngDataScaleMin = XLRngChartAxis1.Cells
                        C11 = C11 + XLRngDataScaleMin.Count
                    End If
                    If Axis2 <> "" Then
                        XLRngDataScaleMax = XLRngChartAxis2.Cells
                        C11 = C11 + XLRngDataScaleMax.Count
                    End If
                    If Axis3 <> "" Then
                        XLRngDataScaleMinEdit = XLRngChartAxis3.Cells
                        C11 = C11 + XLRngDataScaleMinEdit.Count
                    End If
                    If Axis4 <> "" Then
                        XLRngDataScaleMaxEdit = XLRngChartAxis4.Cells
                        C11 = C11 + XLRngDataScaleMaxEdit.Count
                    End If

                    ListDataScaleMin = New List(Of Object)
                    ListDataScaleMax = New List(Of Object)
                    ListNamesDataScale = New List(Of Object)

                    ListDataPt1 = New List(Of VELBENO_DataConnector.DataItem)
                    ListDataPt2 = New List(Of VELBENO_DataConnector.DataItem)

                    ' Pivot mode replaces the cell sources. Each non-empty data-field name is read
                    ' with ReadPivotData, honouring the grand total and smart sort flags.
                    If PivotCheck Then
                        If PtDataFieldFrontName <> "" Then
                            ListDataPt1 = VELBENO_DataConnector.ReadPivotData(PtShName, PtName, PtDataFieldFrontName, PtGrandTotal, PtSmartSort)
                        End If
                        If PtDataFieldBackName <> "" Then
                            ListDataPt2 = VELBENO_DataConnector.ReadPivotData(PtShName, PtName, PtDataFieldBackName, PtGrandTotal, PtSmartSort)
                        End If

                        If PtDataFieldFrontName <> "" Then
                            For Each Item As VELBENO_DataConnector.DataItem In ListDataPt1
                                ListDataScaleMin.Add(Item.Value)
                            Next
                        End If
                        If PtDataFieldBackName <> "" Then
                            For Each Item As VELBENO_DataConnector.DataItem In ListDataPt2
                                ListDataScaleMax.Add(Item.Value)
                            Next
                        End If

                        ' Category names come from the front field when it is set, otherwise from
                        ' the back field.
                        If PtDataFieldFrontName <> "" Then
                            For Each Item As VELBENO_DataConnector.DataItem In ListDataPt1
                                ListNamesDataScale.Add(Item.Name)
                            Next
                        ElseIf PtDataFieldBackName <> "" Then
                            For Each Item As VELBENO_DataConnector.DataItem In ListDataPt2
                                ListNamesDataScale.Add(Item.Name)
                            Next
                        End If

                        ' The counts now come from the pivot lists, overriding the cell counts
                        ' above. C11 is the longer of the two value lists.
                        C1 = ListDataPt1.Count
                        C2 = ListDataPt2.Count

                        C11 = System.Math.Max(ListDataScaleMin.Count, ListDataScaleMax.Count)

                    End If

                    ' The frame range named after the chart fixes where the rows live. iniRow is
                    ' its first row, and its last cell is the anchor for inserting or clearing
                    ' rows.
                    XLRngChartLabels = XLNameWkChart.RefersToRange
                    XLRngChartFirst = CType(XLRngChartLabels.Item(1, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                    iniRow = XLRngChartFirst.Row
                    XLRngChartLast = CType(XLRngChartLabels.Item(XLRngChartLabels.Count, Type.Missing), Microsoft.Office.Interop.Excel.Range)

                    ' Three rows are reserved per point, which covers the 2*C1-1 interleaved rows.
                    ' With a 12-cell frame, iniRows is 10; if the largest count is 5, finRows is
                    ' 15 and 5 rows are inserted.
                    finRows = Math.Max(C11, Math.Max(C1, C2)) * 3
                    iniRows = XLRngChartLabels.Count - 2

                    If finRows > iniRows Then
                        For i As Integer = finRows - iniRows To 1 Step -1
                            ' Each insert goes above the frame's last cell, so the new rows land
                            ' inside the frame and its name stretches to cover them.
                            XLRngChartLast.EntireRow.Insert()
                        Next

                    Else
                        ' Surplus rows are cleared, not deleted, so the frame keeps its size. With
                        ' iniRows 10 and finRows 6, i runs from 4 down to 1 and clears the four
                        ' rows just above the last cell.
                        For i As Integer = iniRows - finRows To 1 Step -1
                            XLRngChartLast.Offset(-i, 0).EntireRow.Clear()
                        Next

                    End If

                    'SET FORMULAS
                    '------------

                    C1Array = New String(C1 - 1) {}
                    ' C1Array lists one sheet-qualified absolute reference per front cell; with C1
                    ' = 0 the array is empty. The K counter carries on across all four ranges, so
                    ' the second range continues where the first stopped.
                    C1ArrayK = 1

                    If Front1 <> "" Then
                        For i1 As Integer = 1 To XLRngPos.Count
                            XLRngCell = CType(XLRngChartFrontP1(i1, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                            XLWsChart = XLRngCell.Worksheet : Dim XLWsChartName As String = XLWsChart.Name
                            ' Sheet names are always quoted and inner apostrophes doubled, so a
                            ' sheet called Data's gives 'Data''s'!$B$4. Address(, , 1) yields an
                            ' absolute A1 address.
                            C1Array(C1ArrayK - 1) = "'" & XLWsChartName.Replace("'", "''") & "'" & "!" & XLRngCell.Address(, , 1)
                            C1ArrayK = C1ArrayK + 1

                            ' Dropping the per-cell references on each pass keeps only the current
                            ' cell alive; the Finally block releases whatever is left.
                            XLRngCell = Nothing : XLWsChart = Nothing
                        Next
                    End If

                    If Front2 <> "" Then
                        For i1 As Integer = 1 To XLRngNeg.Count
                            XLRngCell = CType(XLRngChartFrontP2(i1, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                            XLWsChart = XLRngCell.Worksheet : Dim XLWsChartName As String = XLWsChart.Name
                            C1Array(C1ArrayK - 1) = "'" & XLWsChartName.Replace("'", "''") & "'" & "!" & XLRngCell.Address(, , 1)
                            C1ArrayK = C1ArrayK + 1

                            XLRngCell = Nothing : XLWsChart = Nothing
                        Next
                    End If

                    If Front3 <> "" Then
                        For i1 As Integer = 1 To XLRngDat.Count
                            XLRngCell = CType(XLRngChartFrontP3(i1, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                            XLWsChart = XLRngCell.Worksheet : Dim XLWsChartName As String = XLWsChart.Name
                            C1Array(C1ArrayK - 1) = "'" & XLWsChartName.Replace("'", "''") & "'" & "!" & XLRngCell.Address(, , 1)
                            C1ArrayK = C1ArrayK + 1

                            XLRngCell = Nothing : XLWsChart = Nothing
                        Next
                    End If

                    If Front4 <> "" Then
                        For i1 As Integer = 1 To XLRngVal.Count
                            XLRngCell = CType(XLRngChartFrontP4(i1, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                            XLWsChart = XLRngCell.Worksheet : Dim XLWsChartName As String = XLWsChart.Name
                            C1Array(C1ArrayK - 1) = "'" & XLWsChartName.Replace("'", "''") & "'" & "!" & XLRngCell.Address(, , 1)
                            C1ArrayK = C1ArrayK + 1

                            XLRngCell = Nothing : XLWsChart = Nothing
                        Next
                    End If

                    ' Back references are collected into C2Array in the same way and in the same
                    ' Back1-to-Back4 order.
                    C2Array = New String(C2 - 1) {}
                    C2ArrayK = 1
                    If Back1 <> "" Then
                        For i1 As Integer = 1 To XLRngDatAxisInput.Count
                            XLRngCell = CType(XLRngChartBack1(i1, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                            XLWsChart = XLRngCell.Worksheet : Dim XLWsChartName As String = XLWsChart.Name
                            C2Array(C2ArrayK - 1) = "'" & XLWsChartName.Replace("'", "''") & "'" & "!" & XLRngCell.Address(, , 1)
                            C2ArrayK = C2ArrayK + 1

                            XLRngCell = Nothing : XLWsChart = Nothing
                        Next
                    End If

                    If Back2 <> "" Then
                        For i1 As Integer = 1 To XLRngDatAxisCheck.Count
                            XLRngCell = CType(XLRngChartBack2(i1, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                            XLWsChart = XLRngCell.Worksheet : Dim XLWsChartName As String = XLWsChart.Name
                            C2Array(C2ArrayK - 1) = "'" & XLWsChartName.Replace("'", "''") & "'" & "!" & XLRngCell.Address(, , 1)
                            C2ArrayK = C2ArrayK + 1

                            XLRngCell = Nothing : XLWsChart = Nothing
                        Next
                    End If

                    If Back3 <> "" Then
                        For i1 As Integer = 1 To XLRngAxisVal.Count
                            XLRngCell = CType(XLRngChartBack3(i1, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                            XLWsChart = XLRngCell.Worksheet : Dim XLWsChartName As String = XLWsChart.Name
                            C2Array(C2ArrayK - 1) = "'" & XLWsChartName.Replace("'", "''") & "'" & "!" & XLRngCell.Address(, , 1)
                            C2ArrayK = C2ArrayK + 1

                            XLRngCell = Nothing : XLWsChart = Nothing
                        Next
                    End If

                    If Back4 <> "" Then
                        For i1 As Integer = 1 To XLRngBack.Count
                            XLRngCell = CType(XLRngChartBack4(i1, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                            XLWsChart = XLRngCell.Worksheet : Dim XLWsChartName As String = XLWsChart.Name
                            C2Array(C2ArrayK - 1) = "'" & XLWsChartName.Replace("'", "''") & "'" & "!" & XLRngCell.Address(, , 1)
                            C2ArrayK = C2ArrayK + 1

                            XLRngCell = Nothing : XLWsChart = Nothing
                        Next
                    End If

                    ' Category references are collected into C11Array in Axis1-to-Axis4 order.
                    C11Array = New String(C11 - 1) {}
                    C11ArrayK = 1

                    If Axis1 <> "" Then
                        For i1 As Integer = 1 To XLRngDataScaleMin.Count
                            XLRngCell = CType(XLRngChartAxis1(i1, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                            XLWsChart = XLRngCell.Worksheet : Dim XLWsChartName As String = XLWsChart.Name
                            C11Array(C11ArrayK - 1) = "'" & XLWsChartName.Replace("'", "''") & "'" & "!" & XLRngCell.Address(, , 1)
                            C11ArrayK = C11ArrayK + 1

                            XLRngCell = Nothing : XLWsChart = Nothing
                        Next
                    End If

                    If Axis2 <> "" Then
                        For i1 As Integer = 1 To XLRngDataScaleMax.Count
                            XLRngCell = CType(XLRngChartAxis2(i1, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                            XLWsChart = XLRngCell.Worksheet : Dim XLWsChartName As String = XLWsChart.Name
                            C11Array(C11ArrayK - 1) = "'" & XLWsChartName.Replace("'", "''") & "'" & "!" & XLRngCell.Address(, , 1)
                            C11ArrayK = C11ArrayK + 1

                            XLRngCell = Nothing : XLWsChart = Nothing
                        Next
                    End If

                    If Axis3 <> "" Then
                        For i1 As Integer = 1 To XLRngDataScaleMinEdit.Count
                            XLRngCell = CType(XLRngChartAxis3(i1, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                            XLWsChart = XLRngCell.Worksheet : Dim XLWsChartName As String = XLWsChart.Name
                            C11Array(C11ArrayK - 1) = "'" & XLWsChartName.Replace("'", "''") & "'" & "!" & XLRngCell.Address(, , 1)
                            C11ArrayK = C11ArrayK + 1

                            XLRngCell = Nothing : XLWsChart = Nothing
                        Next
                    End If

                    If Axis4 <> "" Then
                        For i1 As Integer = 1 To XLRngDataScaleMaxEdit.Count
                            XLRngCell = CType(XLRngChartAxis4(i1, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                            XLWsChart = XLRngCell.Worksheet : Dim XLWsChartName As String = XLWsChart.Name
                            C11Array(C11ArrayK - 1) = "'" & XLWsChartName.Replace("'", "''") & "'" & "!" & XLRngCell.Address(, , 1)
                            C11ArrayK = C11ArrayK + 1

                            XLRngCell = Nothing : XLWsChart = Nothing
                        Next
                    End If

                    ' Pivot values are written as constants: front values to offset 1, back values
                    ' to offset 2 and category names to offset 3, all starting at iniRow + 1.
                    If PivotCheck Then

                        C1 = ListDataPt1.Count
                        C2 = ListDataPt2.Count
                        C11 = System.Math.Max(ListDataScaleMin.Count, ListDataScaleMax.Count)

                        ' A zero count leaves that column and its input name as they were. For C1
                        ' = 4 and iniRow 10, DATA_POSITIVE_INPUT ends up covering offset-1 rows 11
                        ' to 14.
                        If C1 <> 0 Then
                            For Ci As Integer = 1 To C1
                                XLRngPrep = XLWSh.Range(WksFirstColumnP1 & CStr(iniRow + Ci))
                                XLRngPrep.Value = ListDataScaleMin(Ci - 1)
                                XLRngPrep = Nothing
                            Next
                            XLNameWkDataFrontPInput.RefersTo = XLWSh.Range(WksFirstColumnP1 & CStr(iniRow + 1) & ":" & WksFirstColumnP1 & CStr(iniRow + C1))
                        End If

                        If C2 <> 0 Then
                            For Ci As Integer = 1 To C2
                                XLRngPrep = XLWSh.Range(WksFirstColumnP2 & CStr(iniRow + Ci))
                                XLRngPrep.Value = ListDataScaleMax(Ci - 1)
                                XLRngPrep = Nothing
                            Next
                            XLNameWkDataFrontNInput.RefersTo = XLWSh.Range(WksFirstColumnP2 & CStr(iniRow + 1) & ":" & WksFirstColumnP2 & CStr(iniRow + C2))
                        End If

                        ' Pivot sources rebuild the axis labels from the category names written
                        ' here whenever both axis names exist.
                        blnNameExists = XLNameWkDataAxis IsNot Nothing AndAlso XLNameWkDataAxisCheck IsNot Nothing
                        ' Category names are written whether or not the axis names exist. The axis
                        ' input name is re-pointed only when it was looked up.
                        For Ci As Integer = 1 To C11
                            XLRngPrep = XLWSh.Range(WksFirstColumnP3 & CStr(iniRow + Ci))
                            XLRngPrep.Value = ListNamesDataScale(Ci - 1)
                            XLRngPrep = Nothing
                        Next

                        If XLNameWkDataAxisInput IsNot Nothing Then
                            XLNameWkDataAxisInput.RefersTo = XLWSh.Range(WksFirstColumnP3 & CStr(iniRow + 1) & ":" & WksFirstColumnP3 & CStr(iniRow + C11)) 'axis cat titles
                        End If

                    Else
                        ' Cell sources are linked by formula, so later edits flow through on
                        ' recalculation. Each input cell shows the source value, or an empty
                        ' string when the source is blank or text.
                        For Ci As Integer = 1 To C1
                            XLRngPrep = XLWSh.Range(WksFirstColumnP1 & CStr(iniRow + Ci))
                            ' For a source 'Data'!$B$4 the cell gets
                            ' =IF(OR(ISBLANK('Data'!$B$4),ISTEXT('Data'!$B$4)),"",'Data'!$B$4).
                            XLRngPrep.Formula = "=IF(OR(ISBLANK(" & C1Array(Ci - 1) & "),ISTEXT(" & C1Array(Ci - 1) & ")),""""," & C1Array(Ci - 1) & ")"
                            XLRngPrep = Nothing
                        Next
                        XLNameWkDataFrontPInput.RefersTo = XLWSh.Range(WksFirstColumnP1 & CStr(iniRow + 1) & ":" & WksFirstColumnP1 & CStr(iniRow + C1))

                        For Ci As Integer = 1 To C2
                            XLRngPrep = XLWSh.Range(WksFirstColumnP2 & CStr(iniRow + Ci))
                            XLRngPrep.Formula = "=IF(OR(ISBLANK(" & C2Array(Ci - 1) & "),ISTEXT(" & C2Array(Ci - 1) & ")),""""," & C2Array(Ci - 1) & ")"
                            XLRngPrep = Nothing
                        Next
                        XLNameWkDataFrontNInput.RefersTo = XLWSh.Range(WksFirstColumnP2 & CStr(iniRow + 1) & ":" & WksFirstColumnP2 & CStr(iniRow + C2))

                        For Ci As Integer = 1 To C11
                            XLRngPrep = XLWSh.Range(WksFirstColumnP3 & CStr(iniRow + Ci))
                            XLRngPrep.Formula = "=IF(OR(ISBLANK(" & C11Array(Ci - 1) & "),ISTEXT(" & C11Array(Ci - 1) & ")),""""," & C11Array(Ci - 1) & ")"
                            XLRngPrep = Nothing
                        Next
                        If XLNameWkDataAxisInput IsNot Nothing Then
                            XLNameWkDataAxisInput.RefersTo = XLWSh.Range(WksFirstColumnP3 & CStr(iniRow + 1) & ":" & WksFirstColumnP3 & CStr(iniRow + C11)) 'axis cat titles
                        End If
                    End If

                    ' Front values are spread to odd rows of offset 4 (iniRow+1, +3, +5...),
                    ' leaving even rows for the bridge values computed below. Empty strings count
                    ' as text, so missing inputs become #N/A here.
                    For Ci As Integer = 1 To C1
                        XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP1 & CStr(iniRow + Ci))
                        XLRngPrep = XLWSh.Range(WksFirstColumnP4 & CStr(iniRow + (Ci * 2 - 1)))
                        XLRngPrep.Formula = "=IF(OR(ISBLANK(" & XLRngMarkerFrontCheck.Address & "),ISTEXT(" & XLRngMarkerFrontCheck.Address & ")),NA()," & XLRngMarkerFrontCheck.Address & ")"
                        XLRngPrep = Nothing
                        XLRngMarkerFrontCheck = Nothing
                    Next
                    ' DATA_POSITIVE spans 2*C1-1 rows, so its even rows are empty gaps. For C1 = 3
                    ' that is rows iniRow+1 to iniRow+5.
                    XLNameWkDataFrontP.RefersTo = XLWSh.Range(WksFirstColumnP4 & CStr(iniRow + 1) & ":" & WksFirstColumnP4 & CStr(iniRow + (C1 * 2 - 1)))

                    ' Back values go to odd rows of offset 5 in the same way, and DATA_NEGATIVE
                    ' spans 2*C2-1 rows.
                    For Ci As Integer = 1 To C2
                        XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP2 & CStr(iniRow + Ci))
                        XLRngPrep = XLWSh.Range(WksFirstColumnP5 & CStr(iniRow + (Ci * 2 - 1)))
                        XLRngPrep.Formula = "=IF(OR(ISBLANK(" & XLRngMarkerFrontCheck.Address & "),ISTEXT(" & XLRngMarkerFrontCheck.Address & ")),NA()," & XLRngMarkerFrontCheck.Address & ")"
                        XLRngPrep = Nothing
                        XLRngMarkerFrontCheck = Nothing
                    Next
                    XLNameWkDataFrontN.RefersTo = XLWSh.Range(WksFirstColumnP5 & CStr(iniRow + 1) & ":" & WksFirstColumnP5 & CStr(iniRow + (C2 * 2 - 1)))

                    ' Offset 60 shows the main value from offset 11 only where the offset-61 flag
                    ' equals 1, and #N/A otherwise. MARKER_FRONT therefore carries values only for
                    ' flagged points.
                    For Ci As Integer = 1 To C1
                        XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP61 & CStr(iniRow + Ci))
                        XLRngMarkerBackCheck = XLWSh.Range(WksFirstColumnP11 & CStr(iniRow + Ci))
                        XLRngPrep = XLWSh.Range(WksFirstColumnP60 & CStr(iniRow + Ci))
                        XLRngPrep.Formula = "=IF(" & XLRngMarkerFrontCheck.Address & "<>1,NA(),IF(OR(ISBLANK(" & XLRngMarkerBackCheck.Address & "),ISTEXT(" & XLRngMarkerBackCheck.Address & ")),NA()," & XLRngMarkerBackCheck.Address & "))"
                        XLRngPrep = Nothing
                        XLRngMarkerFrontCheck = Nothing
                        XLRngMarkerBackCheck = Nothing
                    Next
                    XLNameWkDataMarkerFront.RefersTo = XLWSh.Range(WksFirstColumnP60 & CStr(iniRow + 1) & ":" & WksFirstColumnP60 & CStr(iniRow + C1))

                    ' Offset 8 holds front minus back on odd rows. On the even row after each
                    ' point except the last, it holds a bridge value toward the next point.
                    For Ci As Integer = 1 To C1
                        If Ci = C1 Then
                            XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP4 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngMarkerBackCheck = XLWSh.Range(WksFirstColumnP5 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngPrep = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngPrep.Formula = "=" & XLRngMarkerFrontCheck.Address & "-" & XLRngMarkerBackCheck.Address
                            XLRngMarkerFrontCheck = Nothing
                            XLRngMarkerBackCheck = Nothing
                            XLRngPrep = Nothing

                        Else
                            XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP4 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngMarkerBackCheck = XLWSh.Range(WksFirstColumnP5 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngPrep = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngPrep.Formula = "=" & XLRngMarkerFrontCheck.Address & "-" & XLRngMarkerBackCheck.Address
                            XLRngMarkerFrontCheck = Nothing
                            XLRngMarkerBackCheck = Nothing
                            XLRngPrep = Nothing

                            XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngMarkerBackCheck = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + (Ci * 2 + 1)))
                            XLRngPrep = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + Ci * 2))
                            ' If the two neighbouring differences have opposite signs, their
                            ' product is negative and the bridge is 0, the crossing; otherwise it
                            ' is their average. For 4 and -2 the bridge is 0; for 4 and 2 it is 3.
                            XLRngPrep.Formula = "=IF(" & XLRngMarkerFrontCheck.Address & "*" & XLRngMarkerBackCheck.Address & "<0,0,(" & XLRngMarkerFrontCheck.Address & "+" & XLRngMarkerBackCheck.Address & ")/2)"
                            XLRngMarkerFrontCheck = Nothing
                            XLRngMarkerBackCheck = Nothing
                            XLRngPrep = Nothing
                        End If
                    Next
                    ' VAL covers all 2*C1-1 rows of offset 8, bridges included.
                    XLNameWkDataValues.RefersTo = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + 1) & ":" & WksFirstColumnP8 & CStr(iniRow + (C1 * 2 - 1)))

                    ' Offset 9 keeps the part of each offset-8 row at or below zero, and offset 10
                    ' below keeps the part at or above zero. For 4, 0, -2 they give 0, 0, -2 and
                    ' 4, 0, 0.
                    For Ci As Integer = 1 To C1
                        If Ci = C1 Then
                            XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngPrep = XLWSh.Range(WksFirstColumnP9 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngPrep.Formula = "=MIN(0," & XLRngMarkerFrontCheck.Address & ")"
                            XLRngMarkerFrontCheck = Nothing
                            XLRngPrep = Nothing

                        Else
                            XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngPrep = XLWSh.Range(WksFirstColumnP9 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngPrep.Formula = "=MIN(0," & XLRngMarkerFrontCheck.Address & ")"
                            XLRngMarkerFrontCheck = Nothing
                            XLRngPrep = Nothing

                            XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + Ci * 2))
                            XLRngPrep = XLWSh.Range(WksFirstColumnP9 & CStr(iniRow + Ci * 2))
                            XLRngPrep.Formula = "=MIN(0," & XLRngMarkerFrontCheck.Address & ")"
                            XLRngMarkerFrontCheck = Nothing
                            XLRngPrep = Nothing
                        End If
                    Next
                    ' NEG spans the same 2*C1-1 rows as VAL.
                    XLNameWkDataValuesNeg.RefersTo = XLWSh.Range(WksFirstColumnP9 & CStr(iniRow + 1) & ":" & WksFirstColumnP9 & CStr(iniRow + (C1 * 2 - 1)))

                    For Ci As Integer = 1 To C1
                        If Ci = C1 Then
                            XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngPrep = XLWSh.Range(WksFirstColumnP10 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngPrep.Formula = "=MAX(0," & XLRngMarkerFrontCheck.Address & ")"
                            XLRngMarkerFrontCheck = Nothing
                            XLRngPrep = Nothing

                        Else
                            XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngPrep = XLWSh.Range(WksFirstColumnP10 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngPrep.Formula = "=MAX(0," & XLRngMarkerFrontCheck.Address & ")"
                            XLRngMarkerFrontCheck = Nothing
                            XLRngPrep = Nothing

                            XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + Ci * 2))
                            XLRngPrep = XLWSh.Range(WksFirstColumnP10 & CStr(iniRow + Ci * 2))
                            XLRngPrep.Formula = "=MAX(0," & XLRngMarkerFrontCheck.Address & ")"
                            XLRngMarkerFrontCheck = Nothing
                            XLRngPrep = Nothing
                        End If
                    Next
                    ' POS spans the same 2*C1-1 rows as VAL.
                    XLNameWkDataValuesPos.RefersTo = XLWSh.Range(WksFirstColumnP10 & CStr(iniRow + 1) & ":" & WksFirstColumnP10 & CStr(iniRow + (C1 * 2 - 1)))

                    ' Offset 7 gives each row an x position. Odd rows step by 100 per point (1,
                    ' 101, 201...), and each even row is interpolated between its neighbours.
                    For Ci As Integer = 1 To C1
                        If Ci = 1 Then
                            XLRngPrep = XLWSh.Range(WksFirstColumnP7 & CStr(iniRow + Ci))
                            XLRngPrep.Value = 1
                            XLRngPrep = Nothing

                        Else
                            XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP7 & CStr(iniRow + (Ci * 2 - 3)))
                            XLRngPrep = XLWSh.Range(WksFirstColumnP7 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngPrep.Formula = "=" & XLRngMarkerFrontCheck.Address & "+100"
                            XLRngMarkerFrontCheck = Nothing
                            XLRngPrep = Nothing

                            XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP7 & CStr(iniRow + (Ci * 2 - 3)))
                            XLRngMarkerBackCheck = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + (Ci * 2 - 3)))
                            XLRngMarkerBackLine = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + (Ci * 2 - 2)))
                            XLRngMarkerFrontLine = XLWSh.Range(WksFirstColumnP8 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngMarkerFront = XLWSh.Range(WksFirstColumnP7 & CStr(iniRow + (Ci * 2 - 1)))
                            XLRngPrep = XLWSh.Range(WksFirstColumnP7 & CStr(iniRow + (Ci * 2 - 2)))
                            ' The even-row x lies (bridge - previous)/(next - previous) of the way
                            ' from the previous x to the next. With 4, a bridge of 0 and -2, the
                            ' fraction is 4/6, so x is 1 + 66.7 = 67.7. An average bridge gives
                            ' the midpoint; equal neighbours divide by zero, and IFERROR uses 1,
                            ' the next x.
                            XLRngPrep.Formula = "=IFERROR((" & XLRngMarkerBackLine.Address & "-" & XLRngMarkerBackCheck.Address & ")/(" & XLRngMarkerFrontLine.Address & "-" & XLRngMarkerBackCheck.Address & "),1)*(" & XLRngMarkerFront.Address & "-" & XLRngMarkerFrontCheck.Address & ")+" & XLRngMarkerFrontCheck.Address
                            XLRngMarkerFrontCheck = Nothing
                            XLRngMarkerBackCheck = Nothing
                            XLRngMarkerBackLine = Nothing
                            XLRngMarkerFrontLine = Nothing
                            XLRngMarkerFront = Nothing
                            XLRngPrep = Nothing
                        End If
                    Next
                    ' DAT covers the same 2*C1-1 rows as VAL, so x positions and values stay
                    ' aligned row for row.
                    XLNameWkDataDataPointsXAxis.RefersTo = XLWSh.Range(WksFirstColumnP7 & CStr(iniRow + 1) & ":" & WksFirstColumnP7 & CStr(iniRow + (C1 * 2 - 1)))

                    ' In pivot mode every axis flag is reset to 1. With cell sources, only rows
                    ' past the earlier category count get 1, so flags set by hand on existing rows
                    ' survive a refresh.
                    If blnNameExists Then
                        If PivotCheck Then
                            For Ci As Integer = C11 To 1 Step -1
                                XLRngMarkerFrontLine = XLWSh.Range(WksFirstColumn0 & CStr(iniRow + Ci))
                                XLRngMarkerFrontLine.Value = 1
                                XLRngMarkerFrontLine = Nothing
                            Next

                            ' Axis label for each category: an empty string when its flag is 0, a
                            ' single space when the name cell is blank, otherwise the name. Pivot
                            ' mode reads the names written to offset 3.
                            For Ci As Integer = 1 To C11
                                XLRngMarkerFrontLine = XLWSh.Range(WksFirstColumn0 & CStr(iniRow + Ci))
                                XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP3 & CStr(iniRow + Ci))
                                XLRngPrep = XLWSh.Range(WksFirstColumnP6 & CStr(iniRow + Ci))
                                XLRngPrep.Formula = "=IF(" & XLRngMarkerFrontLine.Address & "=0,"""",IF(ISBLANK(" & XLRngMarkerFrontCheck.Address & "),"" ""," & XLRngMarkerFrontCheck.Address & "))"
                                XLRngPrep = Nothing
                                XLRngMarkerFrontCheck = Nothing
                                XLRngMarkerFrontLine = Nothing
                            Next

                            XLNameWkDataAxis.RefersTo = XLWSh.Range(WksFirstColumnP6 & CStr(iniRow + 1) & ":" & WksFirstColumnP6 & CStr(iniRow + C11))
                            XLNameWkDataAxisCheck.RefersTo = XLWSh.Range(WksFirstColumn0 & CStr(iniRow + 1) & ":" & WksFirstColumn0 & CStr(iniRow + C11))

                        Else
                            ' Runs from C11 down to one past the old flag count. With 4 old flags
                            ' and C11 = 6, only rows 6 and 5 are set to 1; when C11 is not larger,
                            ' nothing is written.
                            For Ci As Integer = C11 To XLNameWkDataAxisCheck.RefersToRange.Count + 1 Step -1
                                XLRngMarkerFrontLine = XLWSh.Range(WksFirstColumn0 & CStr(iniRow + Ci))
                                XLRngMarkerFrontLine.Value = 1
                                XLRngMarkerFrontLine = Nothing
                            Next

                            For Ci As Integer = 1 To C11
                                XLRngMarkerFrontLine = XLWSh.Range(WksFirstColumn0 & CStr(iniRow + Ci))
                                XLRngPrep = XLWSh.Range(WksFirstColumnP6 & CStr(iniRow + Ci))
                                ' With cell sources, the label links straight to the source cell
                                ' instead of offset 3, so a blank source shows as a space.
                                XLRngPrep.Formula = "=IF(" & XLRngMarkerFrontLine.Address & "=0,"""",IF(ISBLANK(" & C11Array(Ci - 1) & "),"" ""," & C11Array(Ci - 1) & "))"
                                XLRngPrep = Nothing
                                XLRngMarkerFrontLine = Nothing
                            Next

                            ' Both axis names are resized to C11 rows. That size is what the next
                            ' refresh counts to find the existing flag rows.
                            XLNameWkDataAxis.RefersTo = XLWSh.Range(WksFirstColumnP6 & CStr(iniRow + 1) & ":" & WksFirstColumnP6 & CStr(iniRow + C11))
                            XLNameWkDataAxisCheck.RefersTo = XLWSh.Range(WksFirstColumn0 & CStr(iniRow + 1) & ":" & WksFirstColumn0 & CStr(iniRow + C11))

                        End If
                    End If

                    ' Offset 20 holds C1+1 boundary values, each 50 below a point's x: -49, 51,
                    ' 151... Every point at 1, 101, 201 sits midway between two boundaries.
                    For Ci As Integer = 1 To C1 + 1
                        XLRngPrep = XLWSh.Range(WksFirstColumnP20 & CStr(iniRow + Ci))
                        XLRngPrep.Value = -49 + 100 * (Ci - 1)
                        XLRngPrep = Nothing
                    Next
                    ' XAXIS therefore has one more row than there are points. The series bound to
                    ' it later gets C1+1 zero values.
                    XLNameWkDataXAxis.RefersTo = XLWSh.Range(WksFirstColumnP20 & CStr(iniRow + 1) & ":" & WksFirstColumnP20 & CStr(iniRow + C1 + 1))

                    ' Offset 12 repeats the odd-row x positions, one per point, for LABELS_AXIS.
                    ' The Ci = 1 branch gives the same 1 the general expression would.
                    For Ci As Integer = 1 To C1
                        XLRngPrep = XLWSh.Range(WksFirstColumnP12 & CStr(iniRow + Ci))
                        If Ci = 1 Then
                            XLRngPrep.Value = 1

                        Else
                            XLRngPrep.Value = 1 + (Ci - 1) * 100
                        End If

                        XLRngPrep = Nothing
                    Next
                    XLNameWkDataTitleLabelsAxis.RefersTo = XLWSh.Range(WksFirstColumnP12 & CStr(iniRow + 1) & ":" & WksFirstColumnP12 & CStr(iniRow + C1))

                    ' Offset 13 keeps front minus back when it is zero or above, otherwise an
                    ' empty string. A missing front or back makes the subtraction an error.
                    For Ci As Integer = 1 To C1
                        XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP4 & CStr(iniRow + (Ci * 2 - 1)))
                        XLRngMarkerBackCheck = XLWSh.Range(WksFirstColumnP5 & CStr(iniRow + (Ci * 2 - 1)))
                        XLRngPrep = XLWSh.Range(WksFirstColumnP13 & CStr(iniRow + Ci))
                        XLRngPrep.Formula = "=IF(" & XLRngMarkerFrontCheck.Address & "-" & XLRngMarkerBackCheck.Address & ">=0," & XLRngMarkerFrontCheck.Address & "-" & XLRngMarkerBackCheck.Address & ","""")"
                        XLRngMarkerFrontCheck = Nothing
                        XLRngMarkerBackCheck = Nothing
                        XLRngPrep = Nothing
                    Next

                    ' Offset 14 keeps the difference only when it is below zero; this loop runs
                    ' over C2 rows.
                    For Ci As Integer = 1 To C2
                        XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP4 & CStr(iniRow + (Ci * 2 - 1)))
                        XLRngMarkerBackCheck = XLWSh.Range(WksFirstColumnP5 & CStr(iniRow + (Ci * 2 - 1)))
                        XLRngPrep = XLWSh.Range(WksFirstColumnP14 & CStr(iniRow + Ci))
                        XLRngPrep.Formula = "=IF(" & XLRngMarkerFrontCheck.Address & "-" & XLRngMarkerBackCheck.Address & "<0," & XLRngMarkerFrontCheck.Address & "-" & XLRngMarkerBackCheck.Address & ","""")"
                        XLRngMarkerFrontCheck = Nothing
                        XLRngMarkerBackCheck = Nothing
                        XLRngPrep = Nothing
                    Next

                    ' Offset 15 merges the two: the non-negative value if present, otherwise the
                    ' negative one, and an empty string on error. For front 7 and back 10 it is
                    ' -3.
                    For Ci As Integer = 1 To C1
                        XLRngPrep = XLWSh.Range(WksFirstColumnP15 & CStr(iniRow + Ci))
                        XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP13 & CStr(iniRow + Ci))
                        XLRngMarkerBackCheck = XLWSh.Range(WksFirstColumnP14 & CStr(iniRow + Ci))
                        XLRngPrep.Formula = "=IFERROR(IF(" & XLRngMarkerFrontCheck.Address & "=""""," & XLRngMarkerBackCheck.Address & "," & XLRngMarkerFrontCheck.Address & "),"""")"
                        XLRngMarkerBackCheck = Nothing
                        XLRngMarkerFrontCheck = Nothing
                        XLRngPrep = Nothing
                    Next

                    ' Label values for variances at or above zero. The mode in the first row of
                    ' offset 16 picks, through CHOOSE, which rows show a label; an empty string
                    ' compares above 0, so the inner test turns it into #N/A.
                    For Ci As Integer = 1 To C1
                        XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP16 & CStr(iniRow + 1))
                        XLRngMarkerBackCheck = XLWSh.Range(WksFirstColumnP15 & CStr(iniRow + Ci))
                        XLRngMarkerBackLine = XLWSh.Range(WksFirstColumnP15 & CStr(iniRow + 1) & ":" & WksFirstColumnP15 & CStr(iniRow + C1))
                        XLRngMarkerFrontLine = XLWSh.Range(WksFirstColumnP15 & CStr(iniRow + 1) & ":" & WksFirstColumnP15 & CStr(iniRow + Ci))
                        XLRngPrep = XLWSh.Range(WksFirstColumnP17 & CStr(iniRow + Ci))
                        ' CHOOSE modes: 1 every value, 2 only the column minimum, 3 only the
                        ' maximum, 4 minimum or maximum, 5 rows where the running count of numbers
                        ' is odd, 6 the first numeric row, 7 the last, 8 first or last, 9 none.
                        ' Hidden rows give #N/A. COUNT skips empty strings, so gaps do not shift
                        ' mode 5.
                        XLRngPrep.Formula = "=IF(" & XLRngMarkerBackCheck.Address & ">=0,IF(" & XLRngMarkerBackCheck.Address & "="""",NA(),CHOOSE(" & XLRngMarkerFrontCheck.Address & "," & XLRngMarkerBackCheck.Address & ",IF(" & XLRngMarkerBackCheck.Address & "=MIN(" & XLRngMarkerBackLine.Address & ")," & XLRngMarkerBackCheck.Address & ",NA()),IF(" & XLRngMarkerBackCheck.Address & "=MAX(" & XLRngMarkerBackLine.Address & ")," & XLRngMarkerBackCheck.Address & ",NA()),IF(OR(" & XLRngMarkerBackCheck.Address & "=MAX(" & XLRngMarkerBackLine.Address & ")," & XLRngMarkerBackCheck.Address & "=MIN(" & XLRngMarkerBackLine.Address & "))," & XLRngMarkerBackCheck.Address & ",NA()),IF(ISODD(COUNT(" & XLRngMarkerFrontLine.Address & "))," & XLRngMarkerBackCheck.Address & ",NA()),IF(COUNT(" & XLRngMarkerFrontLine.Address & ")=1," & XLRngMarkerBackCheck.Address & ",NA()),IF(COUNT(" & XLRngMarkerFrontLine.Address & ")=COUNT(" & XLRngMarkerBackLine.Address & ")," & XLRngMarkerBackCheck.Address & ",NA()),IF(OR(COUNT(" & XLRngMarkerFrontLine.Address & ")=1,COUNT(" & XLRngMarkerFrontLine.Address & ")=COUNT(" & XLRngMarkerBackLine.Address & "))," & XLRngMarkerBackCheck.Address & ",NA()),NA())),NA())"
                        XLRngPrep = Nothing
                        XLRngMarkerFrontCheck = Nothing
                        XLRngMarkerBackCheck = Nothing
                        XLRngMarkerBackLine = Nothing
                        XLRngMarkerFrontLine = Nothing
                    Next
                    ' LAB_FRONT_VAL_PL spans C1 rows of offset 17.
                    XLNameWkDataLabelFrontPositive.RefersTo = XLWSh.Range(WksFirstColumnP17 & CStr(iniRow + 1) & ":" & WksFirstColumnP17 & CStr(iniRow + C1))

                    ' Offset 18 applies the same modes to negative variances. Here an empty string
                    ' is not below 0, so it fails the outer test and gives #N/A directly.
                    For Ci As Integer = 1 To C1
                        XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP16 & CStr(iniRow + 1))
                        XLRngMarkerBackCheck = XLWSh.Range(WksFirstColumnP15 & CStr(iniRow + Ci))
                        XLRngMarkerBackLine = XLWSh.Range(WksFirstColumnP15 & CStr(iniRow + 1) & ":" & WksFirstColumnP15 & CStr(iniRow + C1))
                        XLRngMarkerFrontLine = XLWSh.Range(WksFirstColumnP15 & CStr(iniRow + 1) & ":" & WksFirstColumnP15 & CStr(iniRow + Ci))
                        XLRngPrep = XLWSh.Range(WksFirstColumnP18 & CStr(iniRow + Ci))
                        XLRngPrep.Formula = "=IF(" & XLRngMarkerBackCheck.Address & "<0,IF(" & XLRngMarkerBackCheck.Address & "="""",NA(),CHOOSE(" & XLRngMarkerFrontCheck.Address & "," & XLRngMarkerBackCheck.Address & ",IF(" & XLRngMarkerBackCheck.Address & "=MIN(" & XLRngMarkerBackLine.Address & ")," & XLRngMarkerBackCheck.Address & ",NA()),IF(" & XLRngMarkerBackCheck.Address & "=MAX(" & XLRngMarkerBackLine.Address & ")," & XLRngMarkerBackCheck.Address & ",NA()),IF(OR(" & XLRngMarkerBackCheck.Address & "=MAX(" & XLRngMarkerBackLine.Address & ")," & XLRngMarkerBackCheck.Address & "=MIN(" & XLRngMarkerBackLine.Address & "))," & XLRngMarkerBackCheck.Address & ",NA()),IF(ISODD(COUNT(" & XLRngMarkerFrontLine.Address & "))," & XLRngMarkerBackCheck.Address & ",NA()),IF(COUNT(" & XLRngMarkerFrontLine.Address & ")=1," & XLRngMarkerBackCheck.Address & ",NA()),IF(COUNT(" & XLRngMarkerFrontLine.Address & ")=COUNT(" & XLRngMarkerBackLine.Address & ")," & XLRngMarkerBackCheck.Address & ",NA()),IF(OR(COUNT(" & XLRngMarkerFrontLine.Address & ")=1,COUNT(" & XLRngMarkerFrontLine.Address & ")=COUNT(" & XLRngMarkerBackLine.Address & "))," & XLRngMarkerBackCheck.Address & ",NA()),NA())),NA())"
                        XLRngPrep = Nothing
                        XLRngMarkerFrontCheck = Nothing
                        XLRngMarkerBackCheck = Nothing
                        XLRngMarkerBackLine = Nothing
                        XLRngMarkerFrontLine = Nothing
                    Next
                    ' LAB_FRONT_VAL_MN spans C1 rows of offset 18.
                    XLNameWkDataLabelFrontNegative.RefersTo = XLWSh.Range(WksFirstColumnP18 & CStr(iniRow + 1) & ":" & WksFirstColumnP18 & CStr(iniRow + C1))

                    ' Offset 11 is the main series value, with #N/A where offset 15 is empty, so
                    ' such a point is not plotted as zero.
                    For Ci As Integer = 1 To C1
                        XLRngPrep = XLWSh.Range(WksFirstColumnP11 & CStr(iniRow + Ci))
                        XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP15 & CStr(iniRow + Ci))
                        XLRngPrep.Formula = "=IF(" & XLRngMarkerFrontCheck.Address & "="""",NA()," & XLRngMarkerFrontCheck.Address & ")"
                        XLRngMarkerFrontCheck = Nothing
                        XLRngPrep = Nothing
                    Next
                    ' MAIN spans C1 rows, and this row count is what the next refresh reads into
                    ' R11.
                    XLNameWkDataValuesMain.RefersTo = XLWSh.Range(WksFirstColumnP11 & CStr(iniRow + 1) & ":" & WksFirstColumnP11 & CStr(iniRow + C1))

                    ' Offset 21 is front minus back, with errors shown as 0; it is named
                    ' DATA_SCALE1.
                    For Ci As Integer = 1 To C1
                        XLRngMarkerFrontCheck = XLWSh.Range(WksFirstColumnP4 & CStr(iniRow + (Ci * 2 - 1)))
                        XLRngMarkerBackCheck = XLWSh.Range(WksFirstColumnP5 & CStr(iniRow + (Ci * 2 - 1)))
                        XLRngPrep = XLWSh.Range(WksFirstColumnP21 & CStr(iniRow + Ci))
                        XLRngPrep.Formula = "=IFERROR(" & XLRngMarkerFrontCheck.Address & "-" & XLRngMarkerBackCheck.Address & ",0)"
                        XLRngMarkerFrontCheck = Nothing
                        XLRngMarkerBackCheck = Nothing
                        XLRngPrep = Nothing
                    Next
                    XLNameWkDataScale1.RefersTo = XLWSh.Range(WksFirstColumnP21 & CStr(iniRow + 1) & ":" & WksFirstColumnP21 & CStr(iniRow + C1))

                    ' Only new rows (R11+1 to C1) get a highlight flag of 0 and the colour of the
                    ' last old point, so highlights already set on existing points survive. With
                    ' R11 = 5 and C1 = 7, rows 6 and 7 are filled.
                    For Ci As Integer = R11 + 1 To C1
                        XLRngPrep = XLWSh.Range(WksFirstColumnP40 & CStr(iniRow + Ci))
                        XLRngHighLightAlpha = XLWSh.Range(WksFirstColumnP41 & CStr(iniRow + Ci))
                        XLRngHighLightRed = XLWSh.Range(WksFirstColumnP42 & CStr(iniRow + Ci))
                        XLRngHighLightGreen = XLWSh.Range(WksFirstColumnP43 & CStr(iniRow + Ci))
                        XLRngHighLightBlue = XLWSh.Range(WksFirstColumnP44 & CStr(iniRow + Ci))
                        XLRngPrep.Value = 0
                        XLRngHighLightAlpha.Value = HighLightColor1.A
                        XLRngHighLightRed.Value = HighLightColor1.R
                        XLRngHighLightGreen.Value = HighLightColor1.G
                        XLRngHighLightBlue.Value = HighLightColor1.B
                        XLRngHighLightBlue = Nothing
                        XLRngHighLightGreen = Nothing
                        XLRngHighLightRed = Nothing
                        XLRngHighLightAlpha = Nothing
                        XLRngPrep = Nothing
                    Next

                    ' The front highlight names are resized to C1 rows. Shrinking leaves the cells
                    ' beyond the new end as they were.
                    If XLNameWkDataFrontHighLightColor IsNot Nothing Then
                        XLNameWkDataFrontHighLightColor.RefersTo = XLWSh.Range(WksFirstColumnP40 & CStr(iniRow + 1) & ":" & WksFirstColumnP40 & CStr(iniRow + C1))
                    End If
                    If XLNameWkDataFrontHighLightAlpha IsNot Nothing Then
                        XLNameWkDataFrontHighLightAlpha.RefersTo = XLWSh.Range(WksFirstColumnP41 & CStr(iniRow + 1) & ":" & WksFirstColumnP41 & CStr(iniRow + C1))
                    End If
                    If XLNameWkDataFrontHighLightRed IsNot Nothing Then
                        XLNameWkDataFrontHighLightRed.RefersTo = XLWSh.Range(WksFirstColumnP42 & CStr(iniRow + 1) & ":" & WksFirstColumnP42 & CStr(iniRow + C1))
                    End If
                    If XLNameWkDataFrontHighLightGreen IsNot Nothing Then
                        XLNameWkDataFrontHighLightGreen.RefersTo = XLWSh.Range(WksFirstColumnP43 & CStr(iniRow + 1) & ":" & WksFirstColumnP43 & CStr(iniRow + C1))
                    End If
                    If XLNameWkDataFrontHighLightBlue IsNot Nothing Then
                        XLNameWkDataFrontHighLightBlue.RefersTo = XLWSh.Range(WksFirstColumnP44 & CStr(iniRow + 1) & ":" & WksFirstColumnP44 & CStr(iniRow + C1))
                    End If

                    ' Marker highlights of new rows get the same treatment, including the pattern
                    ' code.
                    For Ci As Integer = R11 + 1 To C1
                        XLRngPrep = XLWSh.Range(WksFirstColumnP45 & CStr(iniRow + Ci))
                        XLRngHighLightAlpha = XLWSh.Range(WksFirstColumnP46 & CStr(iniRow + Ci))
                        XLRngHighLightRed = XLWSh.Range(WksFirstColumnP47 & CStr(iniRow + Ci))
                        XLRngHighLightGreen = XLWSh.Range(WksFirstColumnP48 & CStr(iniRow + Ci))
                        XLRngHighLightBlue = XLWSh.Range(WksFirstColumnP49 & CStr(iniRow + Ci))
                        XLRngHighLightPattern = XLWSh.Range(WksFirstColumnP50 & CStr(iniRow + Ci))
                        XLRngPrep.Value = 0
                        XLRngHighLightAlpha.Value = HighLightColor2.A
                        XLRngHighLightRed.Value = HighLightColor2.R
                        XLRngHighLightGreen.Value = HighLightColor2.G
                        XLRngHighLightBlue.Value = HighLightColor2.B
                        XLRngHighLightPattern.Value = HighLightColor2Markers
                        XLRngHighLightBlue = Nothing
                        XLRngHighLightGreen = Nothing
                        XLRngHighLightRed = Nothing
                        XLRngHighLightAlpha = Nothing
                        XLRngHighLightPattern = Nothing
                        XLRngPrep = Nothing
                    Next

                    ' The marker highlight names are resized to C1 rows in the same way.
                    If XLNameWkDataFrontMarkersHighLightColor IsNot Nothing Then
                        XLNameWkDataFrontMarkersHighLightColor.RefersTo = XLWSh.Range(WksFirstColumnP45 & CStr(iniRow + 1) & ":" & WksFirstColumnP45 & CStr(iniRow + C1))
                    End If
                    If XLNameWkDataFrontMarkersHighLightAlpha IsNot Nothing Then
                        XLNameWkDataFrontMarkersHighLightAlpha.RefersTo = XLWSh.Range(WksFirstColumnP46 & CStr(iniRow + 1) & ":" & WksFirstColumnP46 & CStr(iniRow + C1))
                    End If
                    If XLNameWkDataFrontMarkersHighLightRed IsNot Nothing Then
                        XLNameWkDataFrontMarkersHighLightRed.RefersTo = XLWSh.Range(WksFirstColumnP47 & CStr(iniRow + 1) & ":" & WksFirstColumnP47 & CStr(iniRow + C1))
                    End If
                    If XLNameWkDataFrontMarkersHighLightGreen IsNot Nothing Then
                        XLNameWkDataFrontMarkersHighLightGreen.RefersTo = XLWSh.Range(WksFirstColumnP48 & CStr(iniRow + 1) & ":" & WksFirstColumnP48 & CStr(iniRow + C1))
                    End If
                    If XLNameWkDataFrontMarkersHighLightBlue IsNot Nothing Then
                        XLNameWkDataFrontMarkersHighLightBlue.RefersTo = XLWSh.Range(WksFirstColumnP49 & CStr(iniRow + 1) & ":" & WksFirstColumnP49 & CStr(iniRow + C1))
                    End If
                    If XLNameWkDataFrontMarkersHighLightPattern IsNot Nothing Then
                        XLNameWkDataFrontMarkersHighLightPattern.RefersTo = XLWSh.Range(WksFirstColumnP50 & CStr(iniRow + 1) & ":" & WksFirstColumnP50 & CStr(iniRow + C1))
                    End If

                    ' C1+1 zeros, matching the number of XAXIS boundaries; assigned to that
                    ' series' values near the end.
                    HightLightInterior1 = New Integer(C1) {}
                    For Ci As Integer = 0 To C1
                        HightLightInterior1(Ci) = 0
                    Next

                    ' The first new XAXIS point serves as the template for new boundaries. If the
                    ' series has fewer than R11+1 points, its last point is used instead: for 5
                    ' points and R11 = 5, that is point 5.
                    InitialHighlight = R11 + 1
                    For Ci As Integer = 1 To XLSrc.Count
                        XLSrs = XLSrc.Item(Ci)

                        If XLSrs.Formula.Contains(strNameWkDataXAxis) Then
                            XLPts = CType(XLSrs.Points(Type.Missing), Microsoft.Office.Interop.Excel.Points)

                            If (R11 + 1) > XLPts.Count Then
                                InitialHighlight = XLPts.Count
                            End If

                            XLPt = XLPts.Item(InitialHighlight)
                            Dim XLLineFmt As Microsoft.Office.Interop.Excel.LineFormat = XLPt.Format.Line
                            dblWidth1 = XLLineFmt.Weight
                            dshStyle1 = XLLineFmt.DashStyle
                            lnStyle1 = XLLineFmt.Style
                            lcolor1 = XLLineFmt.ForeColor.RGB
                            XLPt = Nothing : XLPts = Nothing

                        End If

                        ' A series named exactly 'Axis support' gets C1 zeros as fixed values, one
                        ' per point.
                        If XLSrs.Name = "Axis support" Then
                            Dim Column0 As Integer() = New Integer(C1 - 1) {}
                            For CAxis As Integer = 0 To C1 - 1
                                Column0(CAxis) = 0
                            Next

                            XLSrs.Values = Column0
                        End If

                        XLSrs = Nothing
                    Next

                    ''CORRECT SCALE MIN LINE    
                    XLRngPrep = XLNameWkDataMarkerFrontCheck.RefersToRange
                    ' The marker flag of the last old point is read through the name before it is
                    ' re-pointed.
                    XLRngMarkerFrontCheck = CType(XLRngPrep.Item(R11, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                    BorderDataScale = CInt(XLRngMarkerFrontCheck.Value)
                    XLRngMarkerFrontCheck = Nothing

                    ' Item with an index past the end of a range reaches the cells below it. New
                    ' rows therefore get the same flag before the name grows to cover them; when
                    ' C1 is not above R11, the loop does nothing.
                    For Ci As Integer = C1 To R11 + 1 Step -1
                        XLRngMarkerFrontCheck = CType(XLRngPrep.Item(Ci, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                        XLRngMarkerFrontCheck.Value = BorderDataScale
                        XLRngMarkerFrontCheck = Nothing
                    Next

                    ' MARKER_FRONT_CHECK is resized to C1 rows of offset 61, after its new rows
                    ' have been filled.
                    If XLNameWkDataMarkerFrontCheck IsNot Nothing Then
                        XLNameWkDataMarkerFrontCheck.RefersTo = XLWSh.Range(WksFirstColumnP61 & CStr(iniRow + 1) & ":" & WksFirstColumnP61 & CStr(iniRow + C1))
                    End If

                    ' Recalculates so that every formula and name written above has values before
                    ' points and data labels are addressed by index.
                    XLA.Calculate()

                    For Ci As Integer = 1 To XLSrc.Count
                        XLSrs = XLSrc.Item(Ci)

                        ' Main series: the line format of point R11 is copied to each new point in
                        ' the front highlight colour. Any failure, such as an index past the point
                        ' count, is swallowed and the series keeps its current look.
                        If XLSrs.Formula.Contains(strNameWkDataMain) Then
                            XLPts = CType(XLSrs.Points(Type.Missing), Microsoft.Office.Interop.Excel.Points)
                            Try
                                XLPt = XLPts.Item(R11)
                                Dim XLLineFmtMain As Microsoft.Office.Interop.Excel.LineFormat = XLPt.Format.Line
                                LineWidth1 = XLLineFmtMain.Weight
                                LineDashStyle1 = XLLineFmtMain.DashStyle
                                LineStyle1 = XLLineFmtMain.Style
                                XLPt = Nothing

                                ' Runs from C1 down to R11+1, so when the chart did not grow, no
                                ' point is restyled.
                                For Cj As Integer = C1 To R11 + 1 Step -1
                                    XLPt = XLPts.Item(Cj)
                                    XLPt = XLPts.Item(Cj)
                                    With XLPt
                                        .Format.Line.Weight = LineWidth1
                                        .Format.Line.DashStyle = LineDashStyle1
                                        .Format.Line.Style = LineStyle1
                                        ' RGB takes only red, green and blue, so the alpha of the
                                        ' highlight colour does not reach the line.
                                        .Format.Line.ForeColor.RGB = RGB(HighLightColor1.R, HighLightColor1.G, HighLightColor1.B)
                                    End With
                                    XLPt = Nothing
                                    XLPt = Nothing
                                Next
                            Catch ex As Exception

                            End Try
                        End If

                        ' Formulas are matched as substrings, so a series whose formula mentions
                        ' MARKER_FRONT_CHECK also matches here. New markers copy size and style
                        ' from point R11 and get no border line.
                        If XLSrs.Formula.Contains(strNameMarkerFront) Then
                            XLPts = CType(XLSrs.Points(Type.Missing), Microsoft.Office.Interop.Excel.Points)
                            Try
                                XLPt = XLPts.Item(R11)
                                S1 = XLPt.MarkerSize
                                MDS = XLPt.MarkerStyle
                                XLPt = Nothing

                                For Cj As Integer = C1 To R11 + 1 Step -1
                                    XLPt = XLPts.Item(Cj)
                                    With XLPt
                                        .MarkerSize = S1
                                        .MarkerStyle = MDS
                                        .Format.Line.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                                        ' Pattern code 0 fills the marker solidly in the highlight
                                        ' colour. Code 1 uses the highlight colour on a white
                                        ' background. Any other code applies the translated
                                        ' pattern in the highlight colour.
                                        If HighLightColor2Markers = 0 Then
                                            .Format.Fill.Solid()
                                            .MarkerForegroundColor = RGB(HighLightColor2.R, HighLightColor2.G, HighLightColor2.B)
                                            .MarkerBackgroundColor = RGB(HighLightColor2.R, HighLightColor2.G, HighLightColor2.B)
                                        ElseIf HighLightColor2Markers = 1 Then
                                            .Format.Fill.Solid()
                                            .MarkerForegroundColor = RGB(HighLightColor2.R, HighLightColor2.G, HighLightColor2.B)
                                            .MarkerBackgroundColor = RGB(255, 255, 255)
                                        Else
                                            .Format.Fill.Patterned(MarkersPatternFront)
                                            .MarkerForegroundColor = RGB(HighLightColor2.R, HighLightColor2.G, HighLightColor2.B)
                                            .MarkerBackgroundColor = RGB(HighLightColor2.R, HighLightColor2.G, HighLightColor2.B)
                                        End If
                                    End With
                                    XLPt = Nothing
                                Next
                            Catch ex As Exception
                                ' On failure the captured size and style are reset; points already
                                ' restyled keep their new look.
                                S1 = 0
                                MDS = Nothing
                            End Try
                        End If

                        ' XAXIS points from C1+1 down to R11+2 are the new boundaries. They get
                        ' the line format captured from the first new point before recalculation.
                        If XLSrs.Formula.Contains(strNameWkDataXAxis) Then
                            XLPts = CType(XLSrs.Points(Type.Missing), Microsoft.Office.Interop.Excel.Points)
                            Try
                                For Cj As Integer = C1 + 1 To R11 + 2 Step -1
                                    XLPt = XLPts.Item(Cj)
                                    XLPt = XLPts.Item(Cj)
                                    With XLPt
                                        .Format.Line.Weight = dblWidth1
                                        .Format.Line.DashStyle = dshStyle1
                                        .Format.Line.Style = lnStyle1
                                        .Format.Line.ForeColor.RGB = lcolor1
                                    End With
                                    XLPt = Nothing
                                    XLPt = Nothing
                                Next
                            Catch ex As Exception

                            End Try
                        End If
                    Next

                    ' The number format of label row R11 is copied to rows R11 through C1, so new
                    ' labels read like the old ones.
                    If XLNameWkDataLabelFrontPositive IsNot Nothing Then
                        XLRngMarkerFrontCheck = XLNameWkDataLabelFrontPositive.RefersToRange
                        XLRngMarkerBackLine = CType(XLRngMarkerFrontCheck.Item(R11, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                        NumFormat = CStr(XLRngMarkerBackLine.NumberFormat)
                        XLRngMarkerBackLine = Nothing
                        For Cj As Integer = R11 To C1
                            XLRngNumberFormat = CType(XLRngMarkerFrontCheck.Item(Cj, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                            XLRngNumberFormat.NumberFormat = NumFormat
                            XLRngNumberFormat = Nothing
                        Next
                        XLRngMarkerFrontCheck = Nothing
                    End If

                    If XLNameWkDataLabelFrontNegative IsNot Nothing Then
                        XLRngMarkerFrontCheck = XLNameWkDataLabelFrontNegative.RefersToRange
                        XLRngMarkerBackLine = CType(XLRngMarkerFrontCheck.Item(R11, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                        NumFormat = CStr(XLRngMarkerBackLine.NumberFormat)
                        XLRngMarkerBackLine = Nothing
                        For Cj As Integer = R11 To C1
                            XLRngNumberFormat = CType(XLRngMarkerFrontCheck.Item(Cj, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                            XLRngNumberFormat.NumberFormat = NumFormat
                            XLRngNumberFormat = Nothing
                        Next
                        XLRngMarkerFrontCheck = Nothing
                    End If

                    ' Records whether the font capture failed. It is cleared before each label
                    ' block, so one failure does not suppress fonts on the next series.
                    ErrorDetected = False
                    Try
                        For Ci As Integer = 1 To XLSrc.Count
                            XLSrs = XLSrc.Item(Ci)

                            ' For the series bound to the positive label row, each new point's
                            ' data label is linked to its cell on the calculation sheet and given
                            ' the look of the last old label.
                            If XLSrs.Formula.Contains(strNameWkLabelFrontPositive) Then
                                DataLabelsCollectionMarker1 = CType(XLSrs.DataLabels(Type.Missing), Microsoft.Office.Interop.Excel.DataLabels)

                                ' The template label is number R11, or the last label if the
                                ' series has fewer. Restyling starts at the template itself, so
                                ' that label is relinked too.
                                If DataLabelsCollectionMarker1.Count < R11 Then
                                    AxisPoint = DataLabelsCollectionMarker1.Count
                                Else
                                    AxisPoint = R11
                                End If
                                DataLabelsMarker1 = DataLabelsCollectionMarker1.Item(AxisPoint)
                                'PIPE - BEGIN ASSIGMENT OF LABEL FORMATS
                                Try
                                    ' If any of these reads fails, fonts are left alone on the new
                                    ' labels, but position and transparency are still applied.
                                    fontname = DataLabelsMarker1.Font.Name
                                    fontsize = DataLabelsMarker1.Font.Size
                                    fontbold = DataLabelsMarker1.Font.Bold
                                    fontitalic = DataLabelsMarker1.Font.Italic
                                    fontunderline = DataLabelsMarker1.Font.Underline
                                    fontstrikethrough = DataLabelsMarker1.Font.Strikethrough
                                    fontcolor = DataLabelsMarker1.Font.Color
                                    pos = DataLabelsMarker1.Position
                                    tran = DataLabelsMarker1.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch ex As Exception
                                    ErrorDetected = True
                                End Try 'handle a number format retrieval error on object
                                'PIPE - END ASSIGMENT OF LABEL FORMATS

                                DataLabelsMarker1 = Nothing
                                ' Relinks labels AxisPoint through C1; label index i8 matches row
                                ' i8 of the label name.
                                For i8 As Integer = AxisPoint To C1
                                    DataLabelsMarker1 = DataLabelsCollectionMarker1.Item(i8)
                                    XLRngPrep = XLNameWkDataLabelFrontPositive.RefersToRange
                                    XLRngMarkerFrontCheck = CType(XLRngPrep.Item(i8, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                                    AxisTextString = XLRngMarkerFrontCheck.Address(, , 1)
                                    ' The label text comes from the cell by formula, so it follows
                                    ' the sheet. AxisTextString is the absolute address of the
                                    ' matching row.
                                    DataLabelsMarker1.Formula = "=" & XLWSh.Name & "!" & AxisTextString
                                    'PIPE - BEGIN ASSIGMENT OF LABEL FORMATS
                                    DataLabelsMarker1.Format.TextFrame2.TextRange.Font.Fill.Transparency = tran
                                    DataLabelsMarker1.Position = pos
                                    DataLabelsMarker1.ShowCategoryName = True
                                    DataLabelsMarker1.ShowValue = False
                                    ' Fonts are copied only when every capture above succeeded.
                                    If ErrorDetected = False Then
                                        With DataLabelsMarker1.Font
                                            .Name = fontname
                                            .Size = fontsize
                                            .Bold = fontbold
                                            .Italic = fontitalic
                                            .Underline = fontunderline
                                            .Strikethrough = fontstrikethrough
                                            .Color = fontcolor
                                        End With
                                    End If

                                    'PIPE - END ASSIGMENT OF LABEL FORMATS
                                    XLRngMarkerFrontCheck = Nothing : XLRngPrep = Nothing : DataLabelsMarker1 = Nothing
                                Next
                                DataLabelsCollectionMarker1 = Nothing
                            End If

                            ErrorDetected = False
                            ' The negative label series is handled the same way, using the
                            ' negative label row and its own captured template.
                            If XLSrs.Formula.Contains(strNameWkLabelFrontNegative) Then
                                DataLabelsCollectionMarker1 = CType(XLSrs.DataLabels(Type.Missing), Microsoft.Office.Interop.Excel.DataLabels)

                                If DataLabelsCollectionMarker1.Count < R11 Then
                                    AxisPoint = DataLabelsCollectionMarker1.Count
                                Else
                                    AxisPoint = R11
                                End If
                                DataLabelsMarker1 = DataLabelsCollectionMarker1.Item(AxisPoint)
                                'PIPE - BEGIN ASSIGMENT OF LABEL FORMATS
                                Try
                                    fontname = DataLabelsMarker1.Font.Name
                                    fontsize = DataLabelsMarker1.Font.Size
                                    fontbold = DataLabelsMarker1.Font.Bold
                                    fontitalic = DataLabelsMarker1.Font.Italic
                                    fontunderline = DataLabelsMarker1.Font.Underline
                                    fontstrikethrough = DataLabelsMarker1.Font.Strikethrough
                                    fontcolor = DataLabelsMarker1.Font.Color
                                    pos = DataLabelsMarker1.Position
                                    tran = DataLabelsMarker1.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch ex As Exception
                                    ErrorDetected = True
                                End Try 'handle a number format retrieval error on object
                                'PIPE - END ASSIGMENT OF LABEL FORMATS

                                DataLabelsMarker1 = Nothing
                                For i8 As Integer = AxisPoint To C1
                                    DataLabelsMarker1 = DataLabelsCollectionMarker1.Item(i8)
                                    XLRngPrep = XLNameWkDataLabelFrontNegative.RefersToRange
                                    XLRngMarkerFrontCheck = CType(XLRngPrep.Item(i8, Type.Missing), Microsoft.Office.Interop.Excel.Range)
                                    AxisTextString = XLRngMarkerFrontCheck.Address(, , 1)
                                    DataLabelsMarker1.Formula = "=" & XLWSh.Name & "!" & AxisTextString
                                    'PIPE - BEGIN ASSIGMENT OF LABEL FORMATS
                                    DataLabelsMarker1.Format.TextFrame2.TextRange.Font.Fill.Transparency = tran
                                    DataLabelsMarker1.Position = pos
                                    DataLabelsMarker1.ShowCategoryName = True
                                    DataLabelsMarker1.ShowValue = False
                                    If ErrorDetected = False Then
                                        With DataLabelsMarker1.Font
                                            .Name = fontname
                                            .Size = fontsize
                                            .Bold = fontbold
                                            .Italic = fontitalic
                                            .Underline = fontunderline
                                            .Strikethrough = fontstrikethrough
                                            .Color = fontcolor
                                        End With
                                    End If

                                    'PIPE - END ASSIGMENT OF LABEL FORMATS
                                    XLRngMarkerFrontCheck = Nothing : XLRngPrep = Nothing
                                    DataLabelsMarker1 = Nothing
                                Next
                                DataLabelsCollectionMarker1 = Nothing
                            End If

                            ErrorDetected = False
                            XLSrs = Nothing

                        Next
                    Catch ex As Exception
                        ' Any failure while relinking labels logs only a warning. It also ends the
                        ' series loop, so later series are not processed, while the steps after
                        ' this block still run.
                        Log.Warn("Warn in label formatting")

                    End Try

                    ' The XAXIS series gets C1+1 zeros as fixed values, one per boundary.
                    For Ci As Integer = 1 To XLSrc.Count
                        XLSrs = XLSrc.Item(Ci)
                        If XLSrs.Formula.Contains(strNameWkDataXAxis) Then
                            XLSrs.Values = HightLightInterior1
                        End If
                        XLSrs = Nothing
                    Next

                    ' If the chart has no secondary category axis, this call throws; XLFrontAxis
                    ' stays Nothing and the tick-label step is skipped.
                    Try
                        XLFrontAxis = CType(XLCht.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlSecondary), Microsoft.Office.Interop.Excel.Axis)

                    Catch ex As Exception

                    End Try

                    ' Only pivot mode changes the tick labels: next to the axis when PtAxisBool is
                    ' set, hidden otherwise. Charts fed from cells keep their current setting.
                    If PivotCheck Then
                        If PtAxisBool Then
                            If XLFrontAxis IsNot Nothing Then
                                XLFrontAxis.TickLabelPosition = Excel.XlTickLabelPosition.xlTickLabelPositionNextToAxis
                            End If

                        Else
                            If XLFrontAxis IsNot Nothing Then
                                XLFrontAxis.TickLabelPosition = Excel.XlTickLabelPosition.xlTickLabelPositionNone
                            End If

                        End If

                    End If
                    ' Resizes the chart using the correction measured from the chart itself for
                    ' both front and back. The remaining arguments are fixed values.
                    ChangeChartSize(XLCht, ChartFrontSfx, ChartBackSfx, False, "", 0, False, False, "")

                End If

            Catch ex As Exception
                ' Any failure after the lookups can leave the sheet partly rebuilt. It is logged
                ' and not rethrown.
                Log.Error(ex, "Error in VAR AREA ZERO data source change")

            Finally
                ' Every COM reference declared above goes to the release helper, including ones
                ' never assigned on this path, which are still Nothing.
                VELBENO_COM.Release(XLNameWkDataAxisCheck)
                VELBENO_COM.Release(XLNameWkDataScale1)
                VELBENO_COM.Release(XLNameWkDataTitleLabelsAxis)
                VELBENO_COM.Release(XLNameWkDataValues)
                VELBENO_COM.Release(XLNameWkDataValuesMain)
                VELBENO_COM.Release(XLNameWkDataValuesNeg)
                VELBENO_COM.Release(XLNameWkDataValuesPos)
                VELBENO_COM.Release(XLNameWkDataDataPointsXAxis)
                VELBENO_COM.Release(XLNameWkDataXAxis)
                VELBENO_COM.Release(XLNameWkDataSeriesMarkers)
                VELBENO_COM.Release(XLNameWkDataMarkerFront)
                VELBENO_COM.Release(XLNameWkDataMarkerFrontCheck)
                VELBENO_COM.Release(XLNameWkDataFrontMarkersHighLightColor)
                VELBENO_COM.Release(XLNameWkDataFrontMarkersHighLightAlpha)
                VELBENO_COM.Release(XLNameWkDataFrontMarkersHighLightRed)
                VELBENO_COM.Release(XLNameWkDataFrontMarkersHighLightGreen)
                VELBENO_COM.Release(XLNameWkDataFrontMarkersHighLightBlue)
                VELBENO_COM.Release(XLNameWkDataFrontMarkersHighLightPattern)
                VELBENO_COM.Release(DataLabelsMarker1)
                VELBENO_COM.Release(DataLabelsCollectionMarker1)
                VELBENO_COM.Release(XLNameWkDataLabelKeysNegative)
                VELBENO_COM.Release(XLNameWkDataLabelKeysAxis)
                VELBENO_COM.Release(XLNameWkDataLabelKeysPositive)
                VELBENO_COM.Release(XLFrontAxis)
                ' paramChart goes to the same release helper as XLCht, which holds the same chart
                ' object.
                VELBENO_COM.Release(paramChart)
                VELBENO_COM.Release(XLRngCell)
                VELBENO_COM.Release(XLRngDataScaleMaxEdit)
                VELBENO_COM.Release(XLRngDataScaleMinEdit)
                VELBENO_COM.Release(XLRngDataScaleMax)
                VELBENO_COM.Release(XLRngDataScaleMin)
                VELBENO_COM.Release(XLRngBack)
                VELBENO_COM.Release(XLRngAxisVal)
                VELBENO_COM.Release(XLRngDatAxisCheck)
                VELBENO_COM.Release(XLRngDatAxisInput)
                VELBENO_COM.Release(XLRngVal)
                VELBENO_COM.Release(XLRngDat)
                VELBENO_COM.Release(XLRngNeg)
                VELBENO_COM.Release(XLRngPos)
                VELBENO_COM.Release(XLRngChartAxis4)
                VELBENO_COM.Release(XLRngChartAxis3)
                VELBENO_COM.Release(XLRngChartAxis2)
                VELBENO_COM.Release(XLRngChartAxis1)
                VELBENO_COM.Release(XLRngChartBack4)
                VELBENO_COM.Release(XLRngChartBack3)
                VELBENO_COM.Release(XLRngChartBack2)
                VELBENO_COM.Release(XLRngChartBack1)
                VELBENO_COM.Release(XLRngChartFrontP4)
                VELBENO_COM.Release(XLRngChartFrontP3)
                VELBENO_COM.Release(XLRngChartFrontP2)
                VELBENO_COM.Release(XLRngChartFrontP1)
                VELBENO_COM.Release(XLSrsHighLight)
                VELBENO_COM.Release(XLRngHighLightPattern)
                VELBENO_COM.Release(XLRngHighLightAlpha)
                VELBENO_COM.Release(XLRngHighLightRed)
                VELBENO_COM.Release(XLRngHighLightGreen)
                VELBENO_COM.Release(XLRngHighLightBlue)
                VELBENO_COM.Release(XLRngMarkerFront)
                VELBENO_COM.Release(XLRngMarkerFrontLine)
                VELBENO_COM.Release(XLRngMarkerBackLine)
                VELBENO_COM.Release(XLRngMarkerBackCheck)
                VELBENO_COM.Release(XLRngMarkerFrontCheck)
                VELBENO_COM.Release(XLWsChart)
                VELBENO_COM.Release(XLRngChartLast)
                VELBENO_COM.Release(XLRngChartFirst)
                VELBENO_COM.Release(XLRngChartLabels)
                VELBENO_COM.Release(XLRngNumberFormat)
                VELBENO_COM.Release(XLRngPrep)
                VELBENO_COM.Release(XLNameWkDataAxisInput)
                VELBENO_COM.Release(XLNameWkDataFrontNInput)
                VELBENO_COM.Release(XLNameWkDataFrontPInput)
                VELBENO_COM.Release(XLRngFrontMarkersHighLightPattern)
                VELBENO_COM.Release(XLRngFrontMarkersHighLightBlue)
                VELBENO_COM.Release(XLRngFrontMarkersHighLightGreen)
                VELBENO_COM.Release(XLRngFrontMarkersHighLightRed)
                VELBENO_COM.Release(XLRngFrontMarkersHighLightAlpha)
                VELBENO_COM.Release(XLRngVariable10)
                VELBENO_COM.Release(XLRngVariable9)
                VELBENO_COM.Release(XLRngVariable8)
                VELBENO_COM.Release(XLRngVariable7)
                VELBENO_COM.Release(XLRngVariable6)
                VELBENO_COM.Release(XLRngFrontHighLightColor)
                VELBENO_COM.Release(XLRngFrontHighLightBlue)
                VELBENO_COM.Release(XLRngFrontHighLightGreen)
                VELBENO_COM.Release(XLRngFrontHighLightRed)
                VELBENO_COM.Release(XLRngFrontHighLightAlpha)
                VELBENO_COM.Release(XLRngVariable5)
                VELBENO_COM.Release(XLRngVariable4)
                VELBENO_COM.Release(XLRngVariable3)
                VELBENO_COM.Release(XLRngVariable2)
                VELBENO_COM.Release(XLRngVariable1)
                VELBENO_COM.Release(XLRngDatVal)
                VELBENO_COM.Release(XLNameWkDataValuesNegative)
                VELBENO_COM.Release(XLNameWkDataValuesPositive)
                VELBENO_COM.Release(XLNameWkDataSwitch)
                VELBENO_COM.Release(XLNameWkDataLinePatt)
                VELBENO_COM.Release(XLNameWkDataLineColor)
                VELBENO_COM.Release(XLNameWkDataFrontN)
                VELBENO_COM.Release(XLNameWkChart)
                VELBENO_COM.Release(XLNameWkbData)
                VELBENO_COM.Release(XLNameWkDataFrontHighLightBlue)
                VELBENO_COM.Release(XLNameWkDataFrontHighLightGreen)
                VELBENO_COM.Release(XLNameWkDataFrontHighLightRed)
                VELBENO_COM.Release(XLNameWkDataFrontHighLightAlpha)
                VELBENO_COM.Release(XLNameWkDataFrontHighLightColor)
                VELBENO_COM.Release(XLNameWkDataScaleMaxEdit)
                VELBENO_COM.Release(XLNameWkDataScaleMinEdit)
                VELBENO_COM.Release(XLNameWkDataScaleMax)
                VELBENO_COM.Release(XLNameWkDataScaleMin)
                VELBENO_COM.Release(XLNameWkDataLabelFrontNegative)
                VELBENO_COM.Release(XLNameWkDataLabelFrontPositive)
                VELBENO_COM.Release(XLNameWksData)
                VELBENO_COM.Release(XLNameWkDataLabelFrontShow)
                VELBENO_COM.Release(XLNameWkfData)
                VELBENO_COM.Release(XLNameWkDataAxis)
                VELBENO_COM.Release(XLNameWkDataFrontP)
                VELBENO_COM.Release(XLSrc)
                VELBENO_COM.Release(XLSrs)
                VELBENO_COM.Release(XLPt)
                VELBENO_COM.Release(XLPts)
                VELBENO_COM.Release(XLNms)
                VELBENO_COM.Release(XLPla)
                VELBENO_COM.Release(XLCha)
                VELBENO_COM.Release(XLShs)
                VELBENO_COM.Release(XLShp)
                VELBENO_COM.Release(XLCht)
                VELBENO_COM.Release(XLWSh)
                VELBENO_COM.Release(XLWBC)
                VELBENO_COM.Release(XLWBs)

                ' Clean runs after the individual releases, still inside the performance-boost
                ' scope.
                VELBENO_COM.Clean()
            End Try

        End Using

        ' End marker, written once the Using scope has closed; it also runs after a logged failure
        ' or an early exit.
        LoggerExtensions.InfoExtended(Log, "END", "RefreshChartDataVARIANCEAREAZERO", 24061)
    End Sub

#End Region

End Class
