' Rebuilds the calculation-sheet data block behind a horizontal floating-bar chart after its
' source cells or pivot table change, then reformats the chart to match. The one shared method
' decodes a template stem from the name of the chart's first embedded shape and looks up a fixed
' family of workbook names built from that stem. It resizes the row block and writes input values
' or formulas, followed by derived low, high, difference, axis, label and highlight columns. It
' then repoints each name at the new rows, recalculates, styles the added bars and labels from the
' last existing row, and shows or removes the category axis. The COM objects it obtains are
' released together in one Finally block.
Partial Public Class VELBENO_DataUpdateRefresh

    ''' <summary>
    ''' Front, Back and Axis each take up to four address strings, which xlApp.Range resolves. Their
    ''' cells are joined in slot order 1 to 4 into one low list, one high list and one category
    ''' list, and an empty string skips that slot. With PivotCheck set, the addresses are still
    ''' resolved, but values come from pivot table PtName on sheet PtShName. Field
    ''' PtDataFieldFrontName feeds the low side and PtDataFieldBackName the high side, and
    ''' PtAxisBool alone decides whether the category axis is shown.
    ''' </summary>
    Public Shared Sub RefreshChartDataFOOTBALLHORIZONTAL(ByVal paramChart As Microsoft.Office.Interop.Excel.Chart, Optional ByVal Front1 As String = "", Optional ByVal Front2 As String = "", Optional ByVal Front3 As String = "", Optional ByVal Front4 As String = "", Optional ByVal Back1 As String = "", Optional ByVal Back2 As String = "", Optional ByVal Back3 As String = "", Optional ByVal Back4 As String = "", Optional ByVal Axis1 As String = "", Optional ByVal Axis2 As String = "", Optional ByVal Axis3 As String = "", Optional ByVal Axis4 As String = "", Optional ByVal PivotCheck As Boolean = False, Optional ByVal PtShName As String = "", Optional ByVal PtName As String = "", Optional ByVal PtDataFieldFrontName As String = "", Optional PtDataFieldBackName As String = "", Optional ByVal PtGrandTotal As Boolean = False, Optional ByVal PtSmartSort As Boolean = False, Optional ByVal PtAxisBool As Boolean = False)

        ' Border weight of the last bar that existed before this refresh, read once and copied
        ' onto every bar this refresh adds.
        Dim LineWeight As Double
        ' Font settings read from a template data label and copied to each label this refresh
        ' links. They are typed Object so each property keeps whatever value Excel returned for
        ' it.
        Dim xlNameDataFontName_Value As Object : Dim xlNameDataFontSize_Value As Object : Dim xlNameDataFontBold_Value As Object : Dim xlNameDataFontItalic_Value As Object
        Dim xlNameDataFontUnderline_Value As Object : Dim xlNameDataFontStrikethrough_Value As Object : Dim xlNameDataFontColor_Value As Object
        ' Position and text transparency are applied to the linked labels even when the font read
        ' fails, using whatever these variables hold at that point.
        Dim xlNameDataFontPosition_Value As Microsoft.Office.Interop.Excel.XlDataLabelPosition
        Dim xlNameDataFontTransparency_Value As Single

        Dim xlApp As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim xlBk As Microsoft.Office.Interop.Excel.Workbook = Nothing : Dim xlLang As Object = Nothing
        Dim Calc_Sheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing : Dim xlCht As Microsoft.Office.Interop.Excel.Chart = Nothing
        Dim xlShps As Microsoft.Office.Interop.Excel.Shapes = Nothing : Dim xlShp As Microsoft.Office.Interop.Excel.Shape = Nothing
        Dim xlChtArea As Microsoft.Office.Interop.Excel.ChartArea = Nothing : Dim xlChtPlotArea As Microsoft.Office.Interop.Excel.PlotArea = Nothing
        Dim xlNames As Microsoft.Office.Interop.Excel.Names = Nothing : Dim xlPts As Microsoft.Office.Interop.Excel.Points = Nothing : Dim xlPt As Microsoft.Office.Interop.Excel.Point = Nothing
        Dim xlSer As Microsoft.Office.Interop.Excel.Series = Nothing : Dim xlSerColl As Microsoft.Office.Interop.Excel.SeriesCollection = Nothing
        Dim xlNameDataDataLow As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameDataAxis As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameDataVL0F As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim xlNameF2 As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameF3 As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameF4 As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameB1 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim xlNameScaleMin As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameScaleMax As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim xlNameScaleMinEdit As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameScaleMaxEdit As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim xlNameHC As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameHA As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameHR As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim xlNameHG As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameHB As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameHP As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim xlNameLV As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameDataDataHigh As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameDataVL0B As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim xlNameDataLowInput As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameDataHighInput As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameDataAxisInput As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim xlRng1 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng2 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng3 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng4 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlRng5 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng6 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng7 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng8 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlRng9 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng10 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng11 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlNameHBfA As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameHBfR As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameHBfG As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim xlNameHBfB As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameHBfLP As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameHBfLS As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim xlRng16 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng17 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng18 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlRng19 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng20 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng21 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlRng22 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng23 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng24 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlRng25 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng26 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng27 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlRng31 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng30 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng12 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlRngLV1 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRngLVL10 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        Dim xlRng32 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng34 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng35 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng36 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlRng38 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng39 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng40 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlRng41 As Microsoft.Office.Interop.Excel.Range = Nothing : Dim xlRng42 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlMSer As Microsoft.Office.Interop.Excel.Series = Nothing
        Dim Front1Rng As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Front2Rng As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Front3Rng As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Front4Rng As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim Back1Rng As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Back2Rng As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Back3Rng As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Back4Rng As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim Axis1Rng As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Axis2Rng As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Axis3Rng As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Axis4Rng As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim Front1Cells As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Front2Cells As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Front3Cells As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Front4Cells As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim Back1Cells As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Back2Cells As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Back3Cells As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Back4Cells As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim Axis1Cells As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Axis2Cells As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Axis3Cells As Microsoft.Office.Interop.Excel.Range = Nothing : Dim Axis4Cells As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlCell As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim xlAx As Microsoft.Office.Interop.Excel.Axis = Nothing : Dim xlDlbl As Microsoft.Office.Interop.Excel.DataLabel = Nothing : Dim xlDls As Microsoft.Office.Interop.Excel.DataLabels = Nothing
        Dim xlNameFrontSwitch As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameFrontPos As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameFrontVal As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim xlNameBackSwitch As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameBackPos As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameBackVal As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim xlNameDataDataDiff As Microsoft.Office.Interop.Excel.Name = Nothing : Dim xlNameDataAxisCheck As Microsoft.Office.Interop.Excel.Name = Nothing

        ' These start at the language defaults. Both are replaced with the chart's own size
        ' correction once the template name is recognised, and both are passed to ChangeChartSize
        ' at the end.
        Dim ChtSizeF As Double = VELBENO_Language.ChtSizeFront : Dim ChtSizeB As Double = VELBENO_Language.ChtSizeBack

        Log.InfoExtended("BEG", "RefreshChartDataFOOTBALLHORIZONTAL")

        ' Leaving the Using block by any path disposes the performance helper before the END log
        ' line is written. That includes the GoTo to Level4 and exceptions that the inner Catch
        ' logs.
        Using opt As New VELBENO_PerformanceBoost(xlApp)
            Try
                ' The calculation sheet is taken from the active workbook by its language-defined
                ' name. Every workbook name below is also resolved through that workbook's Names
                ' collection, not through paramChart's parent.
                xlBk = xlApp.ActiveWorkbook : Calc_Sheet = xlBk.Worksheets(VELBENO_Language.CalcSheetName)
                xlNames = xlBk.Names : xlCht = paramChart : xlChtArea = xlCht.ChartArea : xlChtPlotArea = xlCht.PlotArea : xlShps = xlCht.Shapes : xlSerColl = xlCht.SeriesCollection
                ' Only the first shape embedded in the chart is examined, because its name carries
                ' the template that ties the chart to its workbook names.
                If Not xlShps.Item(1) Is Nothing Then
                    xlShp = xlShps.Item(1)
                Else
                    ' With no shape there is no template to decode. The whole refresh is skipped
                    ' and only the END log line is written.
                    GoTo Level4
                End If
                ' A chart whose first shape name lacks the chart prefix is left unchanged. The
                ' Finally block still releases the objects fetched so far.
                If Left(xlShp.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                    ' The text between the second underscore and the first "#" is the chart name.
                    ' For a shape named AA_BB_Sales#2, the second "_" is at index 5 and "#" at
                    ' index 11, so the length is 11-5-1 = 5. Mid then starts at 1-based position 7
                    ' and yields "Sales", and ChtTemplate is everything before "#", giving
                    ' "AA_BB_Sales".
                    Dim Shp_BeginPos As Integer = xlShp.Name.IndexOf("_", xlShp.Name.IndexOf("_") + 1) : Dim Shp_EndPos As Integer = xlShp.Name.IndexOf("#")
                    Dim Shp_LenPos As Integer = Shp_EndPos - Shp_BeginPos - 1 : Dim ChtName As String = Mid(xlShp.Name, Shp_BeginPos + 2, Shp_LenPos) : Dim ChtTemplate As String = Left(xlShp.Name, Shp_EndPos)
                    ' ChtTemplate06 swaps the chart prefix for the plain prefix and becomes the
                    ' stem of each workbook name used below. Shp_DefName is the single character
                    ' after "#", which is "2" in the example above. The front and back sizes both
                    ' take the chart's own initial size correction.
                    Dim ChtTemplate06 As String = Replace(ChtTemplate, VELBENO_Language.PrefixCht, VELBENO_Language.Prefix) : Dim Shp_DefName As String = Right(Left(xlShp.Name, Shp_EndPos + 2), 1) : ChtSizeF = ReturnInitialChartSizeCorrection(xlCht) : ChtSizeB = ChtSizeF

                    ' Column letters are offsets from the calculation sheet's first column. C5
                    ' (+0) holds the difference and CH4 (-1) the axis show flags. CI5, Cj5 and Ck5
                    ' (+1 to +3) hold the low, high and category inputs, and CL5 to CN5 (+4 to +6)
                    ' the cleaned low, high and category values.
                    Dim C5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn) : Dim CH4 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn - 1)
                    Dim CI5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 1) : Dim Cj5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 2)
                    Dim Ck5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 3) : Dim CL5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 4)
                    Dim CM5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 5) : Dim CN5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 6)
                    ' CO5 and CP5 (+7, +8) hold the zero-filled low and high values. CQ5 to CS5
                    ' (+9 to +11) hold the front label mode, position and value, and CT5 to CV5
                    ' (+12 to +14) the same three for the back labels.
                    Dim CO5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 7) : Dim CP5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 8)
                    Dim CQ5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 9) : Dim CR5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 10)
                    Dim CS5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 11) : Dim CT5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 12)
                    Dim CU5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 13) : Dim CV5 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 14)
                    ' Columns +28 to +33 (CO25 to CT25) store per-bar highlight flag, fill ARGB
                    ' and fill code. Columns +40 to +45 (DF25 to DK25) store per-bar border ARGB,
                    ' dash code and line style code.
                    Dim CK25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 24) : Dim CL25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 25)
                    Dim CM25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 26) : Dim CN25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 27)
                    Dim CO25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 28) : Dim CP25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 29)
                    Dim CQ25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 30) : Dim CR25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 31)
                    Dim CS25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 32) : Dim CT25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 33)
                    Dim DF25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 40) : Dim DG25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 41)
                    Dim DH25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 42) : Dim DI25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 43)
                    Dim DJ25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 44) : Dim DK25 As String = VELBENO_ChartsMisc.GetExcelColumnName(VELBENO_Language.CalcSheetFirstColumn + 45)

                    ' Each name is the template stem plus a fixed suffix. The highlight names
                    ' extend the DATA_DIFF name in turn, so with stem X the alpha name becomes
                    ' X_DATA_DIFF_HIGHLIGHT_A.
                    Dim xlNameDataAxisInput_Value As String = ChtTemplate06 & "_DATA_AXIS_INPUT" : Dim xlNameDataLowInput_Value As String = ChtTemplate06 & "_DATA_LOW_INPUT"
                    Dim xlNameDataHighInput_Value As String = ChtTemplate06 & "_DATA_HIGH_INPUT" : Dim xlNameDataDataLowPT_Value As String = ChtTemplate06 & "_DATA_LOW_INPUT_PT"
                    Dim xlNameDataDataHighPT_Value As String = ChtTemplate06 & "_DATA_HIGH_INPUT_PT" : Dim xlNameDataDataLow_Value As String = ChtTemplate06 & "_DATA_LOW"
                    Dim xlNameDataDataHigh_Value As String = ChtTemplate06 & "_DATA_HIGH" : Dim xlNameDataDataDiff_Value As String = ChtTemplate06 & "_DATA_DIFF"
                    Dim xlNameDataVL0F_Value As String = ChtTemplate06 & "_VL0_F" : Dim xlNameDataVL0B_Value As String = ChtTemplate06 & "_VL0_B"
                    Dim xlNameDataAxis_Value As String = ChtTemplate06 & "_DATA_AXIS" : Dim xlNameDataAxisCheck_Value As String = ChtTemplate06 & "_DATA_AXIS_CHECK"
                    Dim xlNameFrontSwitch_Value As String = ChtTemplate06 & "_LAB_FRONT_SWITCH" : Dim xlNameFrontPos_Value As String = ChtTemplate06 & "_LAB_FRONT_POS"
                    Dim xlNameFrontVal_Value As String = ChtTemplate06 & "_LAB_FRONT_VAL" : Dim xlNameBackSwitch_Value As String = ChtTemplate06 & "_LAB_BACK_SWITCH"
                    Dim xlNameBackPos_Value As String = ChtTemplate06 & "_LAB_BACK_POS" : Dim xlNameBackVal_Value As String = ChtTemplate06 & "_LAB_BACK_VAL"
                    Dim xlNameScaleMin_Value As String = ChtTemplate06 & "_DATA_SCALE_MIN" : Dim xlNameScaleMax_Value As String = ChtTemplate06 & "_DATA_SCALE_MAX"
                    Dim xlNameScaleMinEdit_Value As String = ChtTemplate06 & "_DATA_SCALE_MIN_EDIT" : Dim xlNameScaleMaxEdit_Value As String = ChtTemplate06 & "_DATA_SCALE_MAX_EDIT"
                    Dim xlNameHC_Value As String = xlNameDataDataDiff_Value & "_HIGHLIGHT_C" : Dim xlNameHA_Value As String = xlNameDataDataDiff_Value & "_HIGHLIGHT_A"
                    Dim xlNameHR_Value As String = xlNameDataDataDiff_Value & "_HIGHLIGHT_R" : Dim xlNameHG_Value As String = xlNameDataDataDiff_Value & "_HIGHLIGHT_G"
                    Dim xlNameHB_Value As String = xlNameDataDataDiff_Value & "_HIGHLIGHT_B" : Dim xlNameHP_Value As String = xlNameDataDataDiff_Value & "_HIGHLIGHT_P"

                    Dim xlNameHBfA_Value As String = xlNameDataDataDiff_Value & "_HIGHLIGHT_BF_A" : Dim xlNameHBfR_Value As String = xlNameDataDataDiff_Value & "_HIGHLIGHT_BF_R"
                    Dim xlNameHBfG_Value As String = xlNameDataDataDiff_Value & "_HIGHLIGHT_BF_G" : Dim xlNameHBfB_Value As String = xlNameDataDataDiff_Value & "_HIGHLIGHT_BF_B"
                    Dim xlNameHBfLP_Value As String = xlNameDataDataDiff_Value & "_HIGHLIGHT_BF_LP" : Dim xlNameHBfLS_Value As String = xlNameDataDataDiff_Value & "_HIGHLIGHT_BF_LS"
                    ' The name equal to the template itself covers the whole row block on the
                    ' calculation sheet. It supplies the header row, the last row and the current
                    ' row capacity.
                    Dim xlNameLV_Value As String = ChtTemplate
                    Dim PresentChart As Boolean
                    ' PresentChart records whether the chart was built with a category axis. Both
                    ' axis names must resolve, and a lookup of a missing name raises, which is
                    ' caught here and read as no axis.
                    Try
                        xlNameDataAxis = xlNames.Item(xlNameDataAxis_Value) : xlNameDataAxisCheck = xlNames.Item(xlNameDataAxisCheck_Value) : PresentChart = True
                    Catch ex As Exception
                        PresentChart = False
                    End Try

                    ' For pivot sources, the caller's PtAxisBool can switch the axis path on even
                    ' when the axis names were not found.
                    If PivotCheck = True Then
                        If PtAxisBool = True Then PresentChart = True
                    End If

                    ' The axis names are looked up only on the axis path. The remaining lookups
                    ' have no guard, so any missing name raises into the outer Catch before any
                    ' cell is written.
                    If PresentChart = True Then : xlNameDataAxisInput = xlNames.Item(xlNameDataAxisInput_Value) : End If
                    xlNameDataLowInput = xlNames.Item(xlNameDataLowInput_Value) : xlNameDataHighInput = xlNames.Item(xlNameDataHighInput_Value) : xlNameDataDataLow = xlNames.Item(xlNameDataDataLow_Value) : xlNameDataDataHigh = xlNames.Item(xlNameDataDataHigh_Value) : xlNameDataDataDiff = xlNames.Item(xlNameDataDataDiff_Value) : xlNameDataVL0F = xlNames.Item(xlNameDataVL0F_Value) : xlNameDataVL0B = xlNames.Item(xlNameDataVL0B_Value)

                    If PresentChart = True Then : xlNameDataAxis = xlNames.Item(xlNameDataAxis_Value) : End If
                    xlNameFrontSwitch = xlNames.Item(xlNameFrontSwitch_Value) : xlNameFrontPos = xlNames.Item(xlNameFrontPos_Value) : xlNameFrontVal = xlNames.Item(xlNameFrontVal_Value) : xlNameBackSwitch = xlNames.Item(xlNameBackSwitch_Value)
                    xlNameBackPos = xlNames.Item(xlNameBackPos_Value) : xlNameBackVal = xlNames.Item(xlNameBackVal_Value) : xlNameScaleMin = xlNames.Item(xlNameScaleMin_Value) : xlNameScaleMax = xlNames.Item(xlNameScaleMax_Value)
                    xlNameScaleMinEdit = xlNames.Item(xlNameScaleMinEdit_Value) : xlNameScaleMaxEdit = xlNames.Item(xlNameScaleMaxEdit_Value) : xlNameHC = xlNames.Item(xlNameHC_Value) : xlNameHA = xlNames.Item(xlNameHA_Value) : xlNameHR = xlNames.Item(xlNameHR_Value) : xlNameHG = xlNames.Item(xlNameHG_Value) : xlNameHB = xlNames.Item(xlNameHB_Value)
                    xlNameHP = xlNames.Item(xlNameHP_Value)

                    xlNameHBfA = xlNames.Item(xlNameHBfA_Value) : xlNameHBfR = xlNames.Item(xlNameHBfR_Value) : xlNameHBfG = xlNames.Item(xlNameHBfG_Value) : xlNameHBfB = xlNames.Item(xlNameHBfB_Value) : xlNameHBfLP = xlNames.Item(xlNameHBfLP_Value) : xlNameHBfLS = xlNames.Item(xlNameHBfLS_Value)
                    xlNameLV = xlNames.Item(xlNameLV_Value)

                    ' xlRngCount is the number of rows the chart had before this refresh, taken
                    ' from the current DATA_LOW range before it is repointed. The highlight cells
                    ' in that last old row are the template for each row added now.
                    xlRng1 = xlNameDataDataLow.RefersToRange : Dim xlRngCount As Int32 = xlRng1.Count : xlRng2 = xlNameHA.RefersToRange : xlRng3 = xlNameHR.RefersToRange : xlRng4 = xlNameHG.RefersToRange
                    ' The Item calls pick the cell at position xlRngCount inside each highlight
                    ' column. With 6 old rows, the sixth alpha, red, green, blue and pattern cells
                    ' are used.
                    xlRng5 = xlNameHB.RefersToRange : xlRng6 = xlNameHP.RefersToRange : xlRng7 = xlRng2.Item(xlRngCount) : xlRng8 = xlRng3.Item(xlRngCount) : xlRng9 = xlRng4.Item(xlRngCount) : xlRng10 = xlRng5.Item(xlRngCount) : xlRng11 = xlRng6.Item(xlRngCount)
                    ' Alpha, red, green and blue come from the HA, HR, HG and HB cells of that
                    ' row. The HP cell holds the fill code, which later chooses solid, white or
                    ' patterned fill, and it is translated here to an Office pattern.
                    Dim xlFillR As System.Drawing.Color = System.Drawing.Color.FromArgb(CInt(xlRng7.Value), CInt(xlRng8.Value), CInt(xlRng9.Value), CInt(xlRng10.Value)) : Dim xlFillF As Int32 = xlRng11.Value : Dim xlPattern As Microsoft.Office.Core.MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(xlFillF)

                    xlRng16 = xlNameHBfA.RefersToRange : xlRng17 = xlNameHBfR.RefersToRange : xlRng18 = xlNameHBfG.RefersToRange : xlRng19 = xlNameHBfB.RefersToRange : xlRng20 = xlNameHBfLP.RefersToRange : xlRng21 = xlNameHBfLS.RefersToRange
                    xlRng22 = xlRng16.Item(xlRngCount) : xlRng23 = xlRng17.Item(xlRngCount) : xlRng24 = xlRng18.Item(xlRngCount) : xlRng25 = xlRng19.Item(xlRngCount) : xlRng26 = xlRng20.Item(xlRngCount) : xlRng27 = xlRng21.Item(xlRngCount)
                    ' The border template is read the same way. ARGB comes from the BF_A to BF_B
                    ' cells, a dash code from BF_LP and a line style code from BF_LS, and each
                    ' code is translated to its Office enumeration.
                    Dim xlLineStyleR As System.Drawing.Color = System.Drawing.Color.FromArgb(CInt(xlRng22.Value), CInt(xlRng23.Value), CInt(xlRng24.Value), CInt(xlRng25.Value)) : Dim xlLineStyleF As Int32 = xlRng26.Value : Dim xlLinePattern As Microsoft.Office.Core.MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(xlLineStyleF)
                    Dim xlLineStyleFF As Int32 = xlRng27.Value : Dim xlLineStyle As Microsoft.Office.Core.MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(xlLineStyleFF)

                    ' Each non-empty address string is resolved through the application object, so
                    ' Excel interprets it as written. An empty string leaves that slot's range as
                    ' Nothing, and later loops skip it by testing the string again.
                    If Front1 <> "" Then : Front1Rng = xlApp.Range(Front1) : End If : If Front2 <> "" Then : Front2Rng = xlApp.Range(Front2) : End If : If Front3 <> "" Then : Front3Rng = xlApp.Range(Front3) : End If : If Front4 <> "" Then : Front4Rng = xlApp.Range(Front4) : End If
                    If Back1 <> "" Then : Back1Rng = xlApp.Range(Back1) : End If : If Back2 <> "" Then : Back2Rng = xlApp.Range(Back2) : End If : If Back3 <> "" Then : Back3Rng = xlApp.Range(Back3) : End If : If Back4 <> "" Then : Back4Rng = xlApp.Range(Back4) : End If
                    If Axis1 <> "" Then : Axis1Rng = xlApp.Range(Axis1) : End If : If Axis2 <> "" Then : Axis2Rng = xlApp.Range(Axis2) : End If : If Axis3 <> "" Then : Axis3Rng = xlApp.Range(Axis3) : End If : If Axis4 <> "" Then : Axis4Rng = xlApp.Range(Axis4) : End If

                    ' Each size is the summed cell count of the slots in its group. For example,
                    ' Front1 with 5 cells and Front2 with 3 cells give FrontSize 8. Axis1Size
                    ' totals all four axis slots despite its name.
                    Dim FrontSize As Int32 = 0
                    If Front1 <> "" Then : Front1Cells = Front1Rng.Cells : FrontSize = Front1Cells.Count : End If
                    If Front2 <> "" Then : Front2Cells = Front2Rng.Cells : FrontSize = FrontSize + Front2Cells.Count : End If
                    If Front3 <> "" Then : Front3Cells = Front3Rng.Cells : FrontSize = FrontSize + Front3Cells.Count : End If
                    If Front4 <> "" Then : Front4Cells = Front4Rng.Cells : FrontSize = FrontSize + Front4Cells.Count : End If
                    Dim BackSize As Int32 = 0
                    If Back1 <> "" Then : Back1Cells = Back1Rng.Cells : BackSize = BackSize + Back1Cells.Count : End If
                    If Back2 <> "" Then : Back2Cells = Back2Rng.Cells : BackSize = BackSize + Back2Cells.Count : End If
                    If Back3 <> "" Then : Back3Cells = Back3Rng.Cells : BackSize = BackSize + Back3Cells.Count : End If
                    If Back4 <> "" Then : Back4Cells = Back4Rng.Cells : BackSize = BackSize + Back4Cells.Count : End If
                    Dim Axis1Size As Int32 = 0
                    If Axis1 <> "" Then : Axis1Cells = Axis1Rng.Cells : Axis1Size = Axis1Size + Axis1Cells.Count : End If
                    If Axis2 <> "" Then : Axis2Cells = Axis2Rng.Cells : Axis1Size = Axis1Size + Axis2Cells.Count : End If
                    If Axis3 <> "" Then : Axis3Cells = Axis3Rng.Cells : Axis1Size = Axis1Size + Axis3Cells.Count : End If
                    If Axis4 <> "" Then : Axis4Cells = Axis4Rng.Cells : Axis1Size = Axis1Size + Axis4Cells.Count : End If

                    Dim xlValsColF As New List(Of Object) : Dim xlValsColB As New List(Of Object) : Dim xlValsCatXName As New List(Of Object) : Dim Dataset1 As New List(Of VELBENO_DataConnector.DataItem) : Dim Dataset2 As New List(Of VELBENO_DataConnector.DataItem)
                    ' With a pivot source, values come from the pivot's data items instead of the
                    ' address cells. Each named field is read with the caller's grand-total and
                    ' smart-sort options, and an unnamed field leaves its dataset empty.
                    If PivotCheck = True Then

                        If PtDataFieldFrontName <> "" Then : Dataset1 = VELBENO_DataConnector.ReadPivotData(PtShName, PtName, PtDataFieldFrontName, PtGrandTotal, PtSmartSort) : End If
                        If PtDataFieldBackName <> "" Then : Dataset2 = VELBENO_DataConnector.ReadPivotData(PtShName, PtName, PtDataFieldBackName, PtGrandTotal, PtSmartSort) : End If

                        If PtDataFieldFrontName <> "" Then ' Insert values for Field 1
                            For Each xlItemVal As VELBENO_DataConnector.DataItem In Dataset1
                                xlValsColF.Add(xlItemVal.Value)
                            Next xlItemVal
                        End If
                        If PtDataFieldBackName <> "" Then ' Insert values for Field 2
                            For Each xlItemVal As VELBENO_DataConnector.DataItem In Dataset2
                                xlValsColB.Add(xlItemVal.Value)
                            Next xlItemVal
                        End If

                        ' Category labels come from the front field's item names when that field
                        ' is named, and otherwise from the back field's. When both fields are
                        ' named, the back items' names are not used.
                        If PtDataFieldFrontName <> "" Then
                            For Each xlItemCat As VELBENO_DataConnector.DataItem In Dataset1
                                xlValsCatXName.Add(xlItemCat.Name) ' Insert Category Values for Source 1
                            Next xlItemCat
                        ElseIf PtDataFieldBackName <> "" Then
                            For Each xlItemCat As VELBENO_DataConnector.DataItem In Dataset2
                                xlValsCatXName.Add(xlItemCat.Name) ' Insert Category Values for Source 2
                            Next xlItemCat
                        End If

                        ' Pivot item counts replace the address-based sizes, and the axis length
                        ' is the longer of the two value lists. For example, 6 front items and 4
                        ' back items give sizes 6, 4 and 6.
                        FrontSize = Dataset1.Count : BackSize = Dataset2.Count : Axis1Size = Math.Max(xlValsColF.Count, xlValsColB.Count)
                    End If
                    ' Original_Row is the block's first row, and data rows start at Original_Row +
                    ' 1. The block's last cell anchors inserts and clears, and InitialRowsSize
                    ' leaves out the block's first and last rows.
                    xlRng12 = xlNameLV.RefersToRange : xlRngLV1 = xlRng12.Item(1) : Dim Original_Row As Integer = xlRngLV1.Row : xlRngLVL10 = xlRng12.Item(xlRng12.Count)
                    ' A block of 12 cells gives 10 usable rows. Sources of 7 front, 7 back and 7
                    ' axis cells give NewRowsSize 7, the largest of the three.
                    Dim NewRowsSize As Int32 = Math.Max(Axis1Size, Math.Max(FrontSize, BackSize)) : Dim InitialRowsSize As Int32 = xlRng12.Count - 2

                    ' Growing inserts one whole row per missing row at the block's last row, which
                    ' pushes that row down so the new rows land inside the block. Shrinking clears
                    ' the surplus rows just above the last row rather than deleting them. With 10
                    ' old rows and 7 new, the rows at offsets -3, -2 and -1 are cleared.
                    If NewRowsSize > InitialRowsSize Then
                        For iii As Int32 = NewRowsSize - InitialRowsSize To 1 Step -1 : xlRngLVL10.EntireRow.Insert() : Next
                    Else
                        For iii As Int32 = InitialRowsSize - NewRowsSize To 1 Step -1 : xlRngLVL10.Offset(-iii, 0).EntireRow.Clear() : Next
                    End If
                    ' The variance-line overlay is repositioned for the new row count before any
                    ' data is written.
                    VELBENO_ChartsMisc.VELBENO_VarianceLine.RePositionVL(xlCht, NewRowsSize)

                    ' Each source cell becomes an absolute, sheet-qualified reference, with any
                    ' apostrophe in the sheet name doubled. Cell B3 on sheet Q1's becomes
                    ' 'Q1''s'!$B$3. Slots fill the array in order 1 to 4, so indexes follow the
                    ' joined order, and a size of 0 gives an empty array.
                    Dim xlCellsF1(FrontSize - 1) As String : Dim indx2 As Int32 = 1
                    If Front1 <> "" Then : For i As Int32 = 1 To Front1Cells.Count : xlCell = Front1Rng(i) : xlSheet = xlCell.Worksheet : Dim xlSheetName_02 As String = xlSheet.Name : xlCellsF1(indx2 - 1) = "'" & xlSheetName_02.Replace("'", "''") & "'!" & xlCell.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) : indx2 = indx2 + 1 : xlCell = Nothing : xlSheet = Nothing : Next : End If
                    If Front2 <> "" Then : For i As Int32 = 1 To Front2Cells.Count : xlCell = Front2Rng(i) : xlSheet = xlCell.Worksheet : Dim xlSheetName_02 As String = xlSheet.Name : xlCellsF1(indx2 - 1) = "'" & xlSheetName_02.Replace("'", "''") & "'!" & xlCell.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) : indx2 = indx2 + 1 : xlCell = Nothing : xlSheet = Nothing : Next : End If
                    If Front3 <> "" Then : For i As Int32 = 1 To Front3Cells.Count : xlCell = Front3Rng(i) : xlSheet = xlCell.Worksheet : Dim xlSheetName_02 As String = xlSheet.Name : xlCellsF1(indx2 - 1) = "'" & xlSheetName_02.Replace("'", "''") & "'!" & xlCell.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) : indx2 = indx2 + 1 : xlCell = Nothing : xlSheet = Nothing : Next : End If
                    If Front4 <> "" Then : For i As Int32 = 1 To Front4Cells.Count : xlCell = Front4Rng(i) : xlSheet = xlCell.Worksheet : Dim xlSheetName_02 As String = xlSheet.Name : xlCellsF1(indx2 - 1) = "'" & xlSheetName_02.Replace("'", "''") & "'!" & xlCell.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) : indx2 = indx2 + 1 : xlCell = Nothing : xlSheet = Nothing : Next : End If

                    ' The high-side references are built the same way and in the same slot order,
                    ' so entry i pairs with row i of the block.
                    Dim xlCellsB1(BackSize - 1) As String : Dim indx3 As Int32 = 1
                    If Back1 <> "" Then : For i As Int32 = 1 To Back1Cells.Count : xlCell = Back1Rng(i) : xlSheet = xlCell.Worksheet : Dim xlSheetName_02 As String = xlSheet.Name : xlCellsB1(indx3 - 1) = "'" & xlSheetName_02.Replace("'", "''") & "'!" & xlCell.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) : indx3 = indx3 + 1 : xlCell = Nothing : xlSheet = Nothing : Next : End If
                    If Back2 <> "" Then : For i As Int32 = 1 To Back2Cells.Count : xlCell = Back2Rng(i) : xlSheet = xlCell.Worksheet : Dim xlSheetName_02 As String = xlSheet.Name : xlCellsB1(indx3 - 1) = "'" & xlSheetName_02.Replace("'", "''") & "'!" & xlCell.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) : indx3 = indx3 + 1 : xlCell = Nothing : xlSheet = Nothing : Next : End If
                    If Back3 <> "" Then : For i As Int32 = 1 To Back3Cells.Count : xlCell = Back3Rng(i) : xlSheet = xlCell.Worksheet : Dim xlSheetName_02 As String = xlSheet.Name : xlCellsB1(indx3 - 1) = "'" & xlSheetName_02.Replace("'", "''") & "'!" & xlCell.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) : indx3 = indx3 + 1 : xlCell = Nothing : xlSheet = Nothing : Next : End If
                    If Back4 <> "" Then : For i As Int32 = 1 To Back4Cells.Count : xlCell = Back4Rng(i) : xlSheet = xlCell.Worksheet : Dim xlSheetName_02 As String = xlSheet.Name : xlCellsB1(indx3 - 1) = "'" & xlSheetName_02.Replace("'", "''") & "'!" & xlCell.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) : indx3 = indx3 + 1 : xlCell = Nothing : xlSheet = Nothing : Next : End If

                    ' Category references are built from the axis slots in the same way. The range
                    ' path uses them for the axis input formulas and again for the axis label
                    ' formulas.
                    Dim xlCellsC1(Axis1Size - 1) As String : Dim indx4 As Int32 = 1
                    If Axis1 <> "" Then : For i As Int32 = 1 To Axis1Cells.Count : xlCell = Axis1Rng(i) : xlSheet = xlCell.Worksheet : Dim xlSheetName_02 As String = xlSheet.Name : xlCellsC1(indx4 - 1) = "'" & xlSheetName_02.Replace("'", "''") & "'!" & xlCell.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) : indx4 = indx4 + 1 : xlCell = Nothing : xlSheet = Nothing : Next : End If
                    If Axis2 <> "" Then : For i As Int32 = 1 To Axis2Cells.Count : xlCell = Axis2Rng(i) : xlSheet = xlCell.Worksheet : Dim xlSheetName_02 As String = xlSheet.Name : xlCellsC1(indx4 - 1) = "'" & xlSheetName_02.Replace("'", "''") & "'!" & xlCell.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) : indx4 = indx4 + 1 : xlCell = Nothing : xlSheet = Nothing : Next : End If
                    If Axis3 <> "" Then : For i As Int32 = 1 To Axis3Cells.Count : xlCell = Axis3Rng(i) : xlSheet = xlCell.Worksheet : Dim xlSheetName_02 As String = xlSheet.Name : xlCellsC1(indx4 - 1) = "'" & xlSheetName_02.Replace("'", "''") & "'!" & xlCell.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) : indx4 = indx4 + 1 : xlCell = Nothing : xlSheet = Nothing : Next : End If
                    If Axis4 <> "" Then : For i As Int32 = 1 To Axis4Cells.Count : xlCell = Axis4Rng(i) : xlSheet = xlCell.Worksheet : Dim xlSheetName_02 As String = xlSheet.Name : xlCellsC1(indx4 - 1) = "'" & xlSheetName_02.Replace("'", "''") & "'!" & xlCell.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) : indx4 = indx4 + 1 : xlCell = Nothing : xlSheet = Nothing : Next : End If

                    If PivotCheck = True Then
                        FrontSize = Dataset1.Count : BackSize = Dataset2.Count : Axis1Size = Math.Max(xlValsColF.Count, xlValsColB.Count)
                        ' An integer condition is true when nonzero. A field with no items
                        ' therefore skips this loop and leaves LOW_INPUT pointing at its previous
                        ' cells.
                        If FrontSize Then
                            For f1 As Int32 = 1 To FrontSize
                                xlRng31 = Calc_Sheet.Range(CI5 & CStr(Original_Row + f1))
                                xlRng31.Value = xlValsColF(f1 - 1)
                                xlRng31 = Nothing
                            Next f1
                            ' LOW_INPUT is repointed at exactly the rows just written. With
                            ' Original_Row 4 and 6 items, it covers rows 5 to 10 of the CI5
                            ' column.
                            xlNameDataLowInput.RefersTo = Calc_Sheet.Range(CI5 & CStr(Original_Row + 1) & ":" & CI5 & CStr(Original_Row + FrontSize))
                        End If
                        If BackSize Then
                            For b1 As Int32 = 1 To BackSize
                                xlRng31 = Calc_Sheet.Range(Cj5 & CStr(Original_Row + b1))
                                xlRng31.Value = xlValsColB(b1 - 1)
                                xlRng31 = Nothing
                            Next b1
                            xlNameDataHighInput.RefersTo = Calc_Sheet.Range(Cj5 & CStr(Original_Row + 1) & ":" & Cj5 & CStr(Original_Row + BackSize))
                        End If
                        ' The pivot path builds the axis columns whenever both axis names exist.
                        ' Whether the axis is shown is decided later, by PtAxisBool.
                        PresentChart = xlNameDataAxis IsNot Nothing AndAlso xlNameDataAxisCheck IsNot Nothing
                        ' Category names are written as constants into the axis input column, one
                        ' per axis row. Each category name lands on the same row as its values.
                        For Ca1 As Int32 = 1 To Axis1Size
                            xlRng31 = Calc_Sheet.Range(Ck5 & CStr(Original_Row + Ca1)) : xlRng31.Value = xlValsCatXName(Ca1 - 1) : xlRng31 = Nothing
                        Next Ca1

                        ' The axis input name exists only for charts fetched on the axis path.
                        ' When it was not fetched, the input column is still written but no name
                        ' points at it.
                        If Not xlNameDataAxisInput Is Nothing Then : xlNameDataAxisInput.RefersTo = Calc_Sheet.Range(Ck5 & CStr(Original_Row + 1) & ":" & Ck5 & CStr(Original_Row + Axis1Size)) : End If

                    Else
                        ' Source cells that are blank or hold text become "" so only numbers reach
                        ' the chart. An example formula is
                        ' =IF(OR(ISBLANK('S'!$B$3),ISTEXT('S'!$B$3)),"",'S'!$B$3). The input names
                        ' are then resized to exactly FrontSize and BackSize rows.
                        For C4 As Int32 = 1 To FrontSize
                            xlRng31 = Calc_Sheet.Range(CI5 & CStr(Original_Row + C4)) : xlRng31.Formula = "=IF(OR(ISBLANK(" & xlCellsF1(C4 - 1) & "),ISTEXT(" & xlCellsF1(C4 - 1) & ")),""""," & xlCellsF1(C4 - 1) & ")" : xlRng31 = Nothing
                        Next C4
                        xlNameDataLowInput.RefersTo = Calc_Sheet.Range(CI5 & CStr(Original_Row + 1) & ":" & CI5 & CStr(Original_Row + FrontSize))
                        For C3 As Int32 = 1 To BackSize
                            xlRng31 = Calc_Sheet.Range(Cj5 & CStr(Original_Row + C3)) : xlRng31.Formula = "=IF(OR(ISBLANK(" & xlCellsB1(C3 - 1) & "),ISTEXT(" & xlCellsB1(C3 - 1) & ")),""""," & xlCellsB1(C3 - 1) & ")" : xlRng31 = Nothing
                        Next C3
                        xlNameDataHighInput.RefersTo = Calc_Sheet.Range(Cj5 & CStr(Original_Row + 1) & ":" & Cj5 & CStr(Original_Row + BackSize))
                        ' Axis inputs keep text, and a blank source becomes a single space rather
                        ' than "". This keeps each category slot occupied in the chart.
                        For C6 As Int32 = 1 To Axis1Size
                            xlRng31 = Calc_Sheet.Range(Ck5 & CStr(Original_Row + C6)) : xlRng31.Formula = "=IF(ISBLANK(" & xlCellsC1(C6 - 1) & "),"" ""," & xlCellsC1(C6 - 1) & ")" : xlRng31 = Nothing
                        Next C6
                        If Not xlNameDataAxisInput Is Nothing Then : xlNameDataAxisInput.RefersTo = Calc_Sheet.Range(Ck5 & CStr(Original_Row + 1) & ":" & Ck5 & CStr(Original_Row + Axis1Size)) : End If
                    End If

                    ' The LOW column keeps a front value only when both the front and back inputs
                    ' of that row are numeric, so a bar appears only for complete pairs. For
                    ' example, front 10 with a blank back yields "".
                    For D1 As Int32 = 1 To FrontSize
                        xlRng32 = Calc_Sheet.Range(CI5 & CStr(Original_Row + D1)) : xlRng34 = Calc_Sheet.Range(Cj5 & CStr(Original_Row + D1)) : xlRng31 = Calc_Sheet.Range(CL5 & CStr(Original_Row + D1))
                        xlRng31.Formula = "=IF(OR(ISBLANK(" & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "),ISTEXT(" & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "),ISBLANK(" & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) &
                                            "),ISTEXT(" & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")),""""," & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")"
                        xlRng31 = Nothing : xlRng34 = Nothing : xlRng32 = Nothing
                    Next D1
                    xlNameDataDataLow.RefersTo = Calc_Sheet.Range(CL5 & CStr(Original_Row + 1) & ":" & CL5 & CStr(Original_Row + FrontSize))
                    ' The HIGH column mirrors LOW with the roles swapped. It keeps the back value
                    ' only under the same both-numeric condition, so LOW and HIGH are blank on the
                    ' same rows.
                    For D2 As Int32 = 1 To BackSize
                        xlRng32 = Calc_Sheet.Range(CI5 & CStr(Original_Row + D2)) : xlRng34 = Calc_Sheet.Range(Cj5 & CStr(Original_Row + D2)) : xlRng31 = Calc_Sheet.Range(CM5 & CStr(Original_Row + D2))
                        xlRng31.Formula = "=IF(OR(ISBLANK(" & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "),ISTEXT(" & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "),ISBLANK(" & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) &
                                            "),ISTEXT(" & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")),""""," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")"
                        xlRng31 = Nothing : xlRng34 = Nothing : xlRng32 = Nothing
                    Next D2
                    xlNameDataDataHigh.RefersTo = Calc_Sheet.Range(CM5 & CStr(Original_Row + 1) & ":" & CM5 & CStr(Original_Row + BackSize))
                    ' DIFF in the first column is HIGH minus LOW, clamped at zero. Low 10 and high
                    ' 25 give 15, while low 30 and high 20 give 0, so a reversed pair draws a bar
                    ' of no length.
                    For D1 As Int32 = 1 To FrontSize
                        xlRng32 = Calc_Sheet.Range(CL5 & CStr(Original_Row + D1)) : xlRng34 = Calc_Sheet.Range(CM5 & CStr(Original_Row + D1)) : xlRng31 = Calc_Sheet.Range(C5 & CStr(Original_Row + D1))
                        xlRng31.Formula = "=IF((" & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "-" & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")<0,0," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "-" & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")"
                        xlRng31 = Nothing : xlRng32 = Nothing : xlRng34 = Nothing
                    Next D1
                    xlNameDataDataDiff.RefersTo = Calc_Sheet.Range(C5 & CStr(Original_Row + 1) & ":" & C5 & CStr(Original_Row + FrontSize))
                    If PresentChart = True Then
                        If PivotCheck = True Then
                            ' Pivot sources get a fresh show flag of 1 in the column left of the
                            ' first column on every axis row, so each category label shows. The
                            ' axis formula then gives "" when the flag is 0, a space when the axis
                            ' input is blank, and the category name otherwise.
                            For D21 As Int32 = Axis1Size To 1 Step -1
                                xlRng36 = Calc_Sheet.Range(CH4 & CStr(Original_Row + D21)) : xlRng36.Value = 1 : xlRng36 = Nothing
                            Next D21
                            For D21 As Int32 = 1 To Axis1Size
                                xlRng36 = Calc_Sheet.Range(CH4 & CStr(Original_Row + D21)) : xlRng32 = Calc_Sheet.Range(Ck5 & CStr(Original_Row + D21)) : xlRng31 = Calc_Sheet.Range(CN5 & CStr(Original_Row + D21))
                                xlRng31.Formula = "=IF(" & xlRng36.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "=0,"""",IF(ISBLANK(" & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "),"" ""," & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "))"
                                xlRng31 = Nothing : xlRng32 = Nothing : xlRng36 = Nothing
                            Next D21
                            ' Both axis names are sized to the axis length, which keeps category
                            ' labels and their show flags row-aligned for later edits of the
                            ' flags.
                            xlNameDataAxis.RefersTo = Calc_Sheet.Range(CN5 & CStr(Original_Row + 1) & ":" & CN5 & CStr(Original_Row + Axis1Size))
                            xlNameDataAxisCheck.RefersTo = Calc_Sheet.Range(CH4 & CStr(Original_Row + 1) & ":" & CH4 & CStr(Original_Row + Axis1Size))
                        Else
                            ' The range path sets the show flag to 1 only for rows past the rows
                            ' the axis check name covered before, so flags already present in the
                            ' first rows are kept. With 6 old rows and 9 axis cells, rows 7-9 get
                            ' 1. A flag of 0 turns that row's category label into "".
                            For D21 As Int32 = Axis1Size To xlNameDataAxisCheck.RefersToRange.Count + 1 Step -1
                                xlRng36 = Calc_Sheet.Range(CH4 & CStr(Original_Row + D21)) : xlRng36.Value = 1 : xlRng36 = Nothing
                            Next D21
                            For D21 As Int32 = 1 To Axis1Size
                                xlRng36 = Calc_Sheet.Range(CH4 & CStr(Original_Row + D21)) : xlRng32 = Calc_Sheet.Range(Ck5 & CStr(Original_Row + D21)) : xlRng31 = Calc_Sheet.Range(CN5 & CStr(Original_Row + D21))
                                ' Unlike the pivot path, the label formula links straight to the
                                ' source cell through the prepared reference instead of to the
                                ' axis input column. It still honours the row's show flag first.
                                xlRng31.Formula = "=IF(" & xlRng36.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "=0,"""",IF(ISBLANK(" & xlCellsC1(D21 - 1) & "),"" ""," & xlCellsC1(D21 - 1) & "))"
                                xlRng31 = Nothing : xlRng32 = Nothing : xlRng36 = Nothing
                            Next D21
                            xlNameDataAxis.RefersTo = Calc_Sheet.Range(CN5 & CStr(Original_Row + 1) & ":" & CN5 & CStr(Original_Row + Axis1Size))
                            xlNameDataAxisCheck.RefersTo = Calc_Sheet.Range(CH4 & CStr(Original_Row + 1) & ":" & CH4 & CStr(Original_Row + Axis1Size))
                        End If
                    End If
                    ' VL0_F and VL0_B copy LOW and HIGH with "" replaced by 0, giving fully
                    ' numeric columns. A skipped row reads 0 instead of blank, so these columns
                    ' have no gaps.
                    For D3 As Int32 = 1 To FrontSize
                        xlRng32 = Calc_Sheet.Range(CL5 & CStr(Original_Row + D3)) : xlRng31 = Calc_Sheet.Range(CO5 & CStr(Original_Row + D3))
                        xlRng31.Formula = "=IF(" & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "="""",0," & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")"
                        xlRng31 = Nothing : xlRng32 = Nothing
                    Next D3
                    ' VL0_F covers FrontSize rows and VL0_B covers BackSize rows, each matching
                    ' its own source length.
                    xlNameDataVL0F.RefersTo = Calc_Sheet.Range(CO5 & CStr(Original_Row + 1) & ":" & CO5 & CStr(Original_Row + FrontSize))
                    For D4 As Int32 = 1 To BackSize
                        xlRng32 = Calc_Sheet.Range(CM5 & CStr(Original_Row + D4)) : xlRng31 = Calc_Sheet.Range(CP5 & CStr(Original_Row + D4))
                        xlRng31.Formula = "=IF(" & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "="""",0," & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")"
                        xlRng31 = Nothing : xlRng32 = Nothing
                    Next D4
                    xlNameDataVL0B.RefersTo = Calc_Sheet.Range(CP5 & CStr(Original_Row + 1) & ":" & CP5 & CStr(Original_Row + BackSize))
                    ' The front position column numbers the rows 1 to FrontSize, so each row's
                    ' position equals its index in the block.
                    For D5 As Int32 = 1 To FrontSize
                        xlRng32 = Calc_Sheet.Range(CL5 & CStr(Original_Row + D5) & ":" & CM5 & CStr(Original_Row + D5)) : xlRng31 = Calc_Sheet.Range(CR5 & CStr(Original_Row + D5))
                        xlRng31.Value = D5
                        xlRng31 = Nothing : xlRng32 = Nothing
                    Next D5
                    xlNameFrontPos.RefersTo = Calc_Sheet.Range(CR5 & CStr(Original_Row + 1) & ":" & CR5 & CStr(Original_Row + FrontSize))
                    ' The label mode is read from the first data row of CQ5 and shared by all
                    ' rows. xlRng35 spans all LOW rows, and xlRng36 spans LOW from the first row
                    ' down to the current one. COUNT over xlRng36 is therefore the running count
                    ' of numeric rows.
                    For D6 As Int32 = 1 To FrontSize
                        xlRng32 = Calc_Sheet.Range(CQ5 & CStr(Original_Row + 1)) : xlRng34 = Calc_Sheet.Range(CL5 & CStr(Original_Row + D6))
                        xlRng35 = Calc_Sheet.Range(CL5 & CStr(Original_Row + 1) & ":" & CL5 & CStr(Original_Row + FrontSize)) : xlRng36 = Calc_Sheet.Range(CL5 & CStr(Original_Row + 1) & ":" & CL5 & CStr(Original_Row + D6))
                        xlRng31 = Calc_Sheet.Range(CS5 & CStr(Original_Row + D6))
                        ' A blank LOW gives #N/A. Otherwise mode 1 shows every value, 2 the
                        ' minimum, 3 the maximum and 4 either extreme. Mode 5 shows odd-numbered
                        ' numeric rows, 6 the first, 7 the last, 8 first or last, and 9 none. With
                        ' LOW values 5, blank, 8, 3 under mode 5, the running counts 1, 1, 2, 3
                        ' show 5 and 3, while mode 2 shows only 3.
                        xlRng31.Formula = "=IF(" & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "="""",NA(),CHOOSE(" & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "," &
                                            xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",IF(" & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "=MIN(" & xlRng35.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",NA()),IF(" &
                                            xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "=MAX(" & xlRng35.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",NA()),IF(OR(" &
                                            xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "=MAX(" & xlRng35.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "=MIN(" & xlRng35.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "))," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",NA()),IF(ISODD(COUNT(" &
                                            xlRng36.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "))," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",NA()),IF(COUNT(" & xlRng36.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")=1," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",NA()),IF(COUNT(" &
                                            xlRng36.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")=COUNT(" & xlRng35.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",NA()),IF(OR(COUNT(" &
                                            xlRng36.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")=1,COUNT(" & xlRng36.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")=COUNT(" & xlRng35.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "))," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",NA()),NA()))"
                        xlRng31 = Nothing : xlRng32 = Nothing : xlRng34 = Nothing : xlRng35 = Nothing : xlRng36 = Nothing
                    Next D6
                    xlNameFrontVal.RefersTo = Calc_Sheet.Range(CS5 & CStr(Original_Row + 1) & ":" & CS5 & CStr(Original_Row + FrontSize))
                    ' The back position column repeats the 1-to-N numbering in CU5 for the
                    ' high-side labels.
                    For D7 As Int32 = 1 To FrontSize
                        xlRng32 = Calc_Sheet.Range(CL5 & CStr(Original_Row + D7) & ":" & CM5 & CStr(Original_Row + D7)) : xlRng31 = Calc_Sheet.Range(CU5 & CStr(Original_Row + D7))
                        xlRng31.Value = D7
                        xlRng31 = Nothing : xlRng32 = Nothing
                    Next D7
                    xlNameBackPos.RefersTo = Calc_Sheet.Range(CU5 & CStr(Original_Row + 1) & ":" & CU5 & CStr(Original_Row + FrontSize))
                    ' The high side uses the same label rule, applied to HIGH in CM5 with its mode
                    ' read from the first data row of CT5. The back position and value loops, and
                    ' both names set here, run over FrontSize rows.
                    For D8 As Int32 = 1 To FrontSize
                        xlRng32 = Calc_Sheet.Range(CT5 & CStr(Original_Row + 1)) : xlRng34 = Calc_Sheet.Range(CM5 & CStr(Original_Row + D8))
                        xlRng35 = Calc_Sheet.Range(CM5 & CStr(Original_Row + 1) & ":" & CM5 & CStr(Original_Row + FrontSize)) : xlRng36 = Calc_Sheet.Range(CM5 & CStr(Original_Row + 1) & ":" & CM5 & CStr(Original_Row + D8))
                        xlRng31 = Calc_Sheet.Range(CV5 & CStr(Original_Row + D8))
                        xlRng31.Formula = "=IF(" & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "="""",NA(),CHOOSE(" & xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "," &
                                            xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",IF(" & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "=MIN(" & xlRng35.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",NA()),IF(" &
                                            xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "=MAX(" & xlRng35.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",NA()),IF(OR(" &
                                            xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "=MAX(" & xlRng35.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "=MIN(" & xlRng35.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "))," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",NA()),IF(ISODD(COUNT(" &
                                            xlRng36.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "))," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",NA()),IF(COUNT(" & xlRng36.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")=1," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",NA()),IF(COUNT(" &
                                            xlRng36.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")=COUNT(" & xlRng35.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",NA()),IF(OR(COUNT(" &
                                            xlRng36.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")=1,COUNT(" & xlRng36.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ")=COUNT(" & xlRng35.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & "))," & xlRng34.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1) & ",NA()),NA()))"
                        xlRng31 = Nothing : xlRng32 = Nothing : xlRng34 = Nothing : xlRng35 = Nothing : xlRng36 = Nothing
                    Next D8
                    xlNameBackVal.RefersTo = Calc_Sheet.Range(CV5 & CStr(Original_Row + 1) & ":" & CV5 & CStr(Original_Row + FrontSize))

                    ' Only rows beyond the old count get default settings, so rows that already
                    ' existed keep their per-bar values. Each new row gets flag 0, the template
                    ' fill ARGB, the template fill code and the template border ARGB, dash and
                    ' style codes. With 6 old rows and FrontSize 9, rows 7 to 9 are written, and
                    ' with FrontSize 6 or less nothing is written.
                    For D11 As Int32 = xlRngCount + 1 To FrontSize
                        xlRng31 = Calc_Sheet.Range(CO25 & CStr(Original_Row + D11)) : xlRng41 = Calc_Sheet.Range(CP25 & CStr(Original_Row + D11)) : xlRng40 = Calc_Sheet.Range(CQ25 & CStr(Original_Row + D11))
                        xlRng39 = Calc_Sheet.Range(CR25 & CStr(Original_Row + D11)) : xlRng38 = Calc_Sheet.Range(CS25 & CStr(Original_Row + D11)) : xlRng42 = Calc_Sheet.Range(CT25 & CStr(Original_Row + D11))
                        xlRng31.Value = 0 : xlRng41.Value = xlFillR.A : xlRng40.Value = xlFillR.R : xlRng39.Value = xlFillR.G : xlRng38.Value = xlFillR.B : xlRng42.Value = xlRng11.Value
                        xlRng38 = Nothing : xlRng39 = Nothing : xlRng40 = Nothing : xlRng41 = Nothing : xlRng42 = Nothing : xlRng31 = Nothing

                        xlRng31 = Calc_Sheet.Range(DF25 & CStr(Original_Row + D11)) : xlRng31.Value = xlLineStyleR.A : xlRng31 = Nothing
                        xlRng31 = Calc_Sheet.Range(DG25 & CStr(Original_Row + D11)) : xlRng31.Value = xlLineStyleR.R : xlRng31 = Nothing
                        xlRng31 = Calc_Sheet.Range(DH25 & CStr(Original_Row + D11)) : xlRng31.Value = xlLineStyleR.G : xlRng31 = Nothing
                        xlRng31 = Calc_Sheet.Range(DI25 & CStr(Original_Row + D11)) : xlRng31.Value = xlLineStyleR.B : xlRng31 = Nothing
                        xlRng31 = Calc_Sheet.Range(DJ25 & CStr(Original_Row + D11)) : xlRng31.Value = xlLineStyleF : xlRng31 = Nothing
                        xlRng31 = Calc_Sheet.Range(DK25 & CStr(Original_Row + D11)) : xlRng31.Value = xlLineStyleFF : xlRng31 = Nothing
                    Next D11
                    ' Each highlight and border name is repointed at FrontSize rows of its column,
                    ' so the per-bar settings stay aligned with the DIFF bars they style.
                    If Not xlNameHC Is Nothing Then : xlNameHC.RefersTo = Calc_Sheet.Range(CO25 & CStr(Original_Row + 1) & ":" & CO25 & CStr(Original_Row + FrontSize)) : End If
                    If Not xlNameHA Is Nothing Then : xlNameHA.RefersTo = Calc_Sheet.Range(CP25 & CStr(Original_Row + 1) & ":" & CP25 & CStr(Original_Row + FrontSize)) : End If
                    If Not xlNameHR Is Nothing Then : xlNameHR.RefersTo = Calc_Sheet.Range(CQ25 & CStr(Original_Row + 1) & ":" & CQ25 & CStr(Original_Row + FrontSize)) : End If
                    If Not xlNameHG Is Nothing Then : xlNameHG.RefersTo = Calc_Sheet.Range(CR25 & CStr(Original_Row + 1) & ":" & CR25 & CStr(Original_Row + FrontSize)) : End If
                    If Not xlNameHB Is Nothing Then : xlNameHB.RefersTo = Calc_Sheet.Range(CS25 & CStr(Original_Row + 1) & ":" & CS25 & CStr(Original_Row + FrontSize)) : End If
                    If Not xlNameHP Is Nothing Then : xlNameHP.RefersTo = Calc_Sheet.Range(CT25 & CStr(Original_Row + 1) & ":" & CT25 & CStr(Original_Row + FrontSize)) : End If
                    If Not xlNameHBfA Is Nothing Then : xlNameHBfA.RefersTo = Calc_Sheet.Range(DF25 & CStr(Original_Row + 1) & ":" & DF25 & CStr(Original_Row + FrontSize)) : End If
                    If Not xlNameHBfR Is Nothing Then : xlNameHBfR.RefersTo = Calc_Sheet.Range(DG25 & CStr(Original_Row + 1) & ":" & DG25 & CStr(Original_Row + FrontSize)) : End If
                    If Not xlNameHBfG Is Nothing Then : xlNameHBfG.RefersTo = Calc_Sheet.Range(DH25 & CStr(Original_Row + 1) & ":" & DH25 & CStr(Original_Row + FrontSize)) : End If
                    If Not xlNameHBfB Is Nothing Then : xlNameHBfB.RefersTo = Calc_Sheet.Range(DI25 & CStr(Original_Row + 1) & ":" & DI25 & CStr(Original_Row + FrontSize)) : End If
                    If Not xlNameHBfLP Is Nothing Then : xlNameHBfLP.RefersTo = Calc_Sheet.Range(DJ25 & CStr(Original_Row + 1) & ":" & DJ25 & CStr(Original_Row + FrontSize)) : End If
                    If Not xlNameHBfLS Is Nothing Then : xlNameHBfLS.RefersTo = Calc_Sheet.Range(DK25 & CStr(Original_Row + 1) & ":" & DK25 & CStr(Original_Row + FrontSize)) : End If

                    ' The series named Axis gets two x values that bound the rows by half a row on
                    ' each side. For example, 7 rows give 0.5 and 7.5. Only the first series with
                    ' that exact name is changed.
                    Dim xlAxisVals(1) As Double : xlAxisVals(0) = 0.5 : xlAxisVals(1) = NewRowsSize + 0.5
                    For S1 As Int32 = 1 To xlSerColl.Count
                        xlSer = xlSerColl.Item(S1)
                        If xlSer.Name = "Axis" Then
                            xlMSer = xlSer : xlMSer.XValues = xlAxisVals : xlSer = Nothing
                            Exit For
                        End If
                        xlSer = Nothing
                    Next S1
                    ' A full recalculation makes the new formulas produce values before points and
                    ' labels are formatted. Those points and labels belong to series fed by the
                    ' columns just written.
                    xlApp.Calculate()
                    Dim WeightFound As Boolean = False
                    ' Each series whose formula text contains the DATA_DIFF name is styled. The
                    ' border weight is read once, from the last old point, and only when bars were
                    ' added, which is the only case where the point loop below runs.
                    For S2 As Int32 = 1 To xlSerColl.Count
                        xlSer = xlSerColl.Item(S2)
                        If xlSer.Formula.Contains(xlNameDataDataDiff_Value) Then
                            xlPts = xlSer.Points()
                            If Not WeightFound And FrontSize > xlRngCount Then
                                xlPt = xlPts.Item(xlRngCount) : LineWeight = xlPt.Format.Line.Weight : WeightFound = True : xlPt = Nothing
                            End If
                            ' New points are styled from last to first, and all three cases share
                            ' the template border. Fill code 0 gives a solid fill in the template
                            ' colour, 1 a solid white fill, and any other code the translated
                            ' pattern over white. RGB receives only red, green and blue, so the
                            ' stored alpha values do not reach these points.
                            For P1 As Int32 = FrontSize To xlRngCount + 1 Step -1
                                xlPt = xlPts.Item(P1)
                                With xlPt
                                    Select Case xlFillF
                                        Case 0
                                            .Format.Line.Visible = Microsoft.Office.Core.MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(xlLineStyleR.R, xlLineStyleR.G, xlLineStyleR.B)
                                            .Format.Line.DashStyle = xlLinePattern
                                            .Format.Line.Style = xlLineStyle
                                            .Format.Line.Weight = LineWeight
                                            .Format.Fill.ForeColor.RGB = RGB(xlFillR.R, xlFillR.G, xlFillR.B)
                                            .Format.Fill.Solid()
                                        Case 1
                                            .Format.Line.Visible = Microsoft.Office.Core.MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(xlLineStyleR.R, xlLineStyleR.G, xlLineStyleR.B)
                                            .Format.Line.DashStyle = xlLinePattern
                                            .Format.Line.Style = xlLineStyle
                                            .Format.Line.Weight = LineWeight
                                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.Solid()
                                        Case Else
                                            .Format.Line.Visible = Microsoft.Office.Core.MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(xlLineStyleR.R, xlLineStyleR.G, xlLineStyleR.B)
                                            .Format.Line.DashStyle = xlLinePattern
                                            .Format.Line.Style = xlLineStyle
                                            .Format.Line.Weight = LineWeight
                                            .Format.Fill.Patterned(xlPattern)
                                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.ForeColor.RGB = RGB(xlFillR.R, xlFillR.G, xlFillR.B)
                                    End Select
                                End With
                                xlPt = Nothing
                            Next P1
                        End If
                    Next S2

                    ' The number format of the last old row of each label-value column is copied
                    ' to that row and to every later row up to FrontSize. When the block shrank
                    ' below the old count, the loop runs zero times.
                    Dim NumFormat As String
                    If Not xlNameFrontVal Is Nothing Then
                        xlRng32 = xlNameFrontVal.RefersToRange : xlRng35 = xlRng32.Item(xlRngCount) : NumFormat = CStr(xlRng35.NumberFormat) : xlRng35 = Nothing
                        For labelRow As Int32 = xlRngCount To FrontSize
                            xlRng30 = xlRng32.Item(labelRow) : xlRng30.NumberFormat = NumFormat : xlRng30 = Nothing
                        Next labelRow
                        xlRng32 = Nothing
                    End If
                    If Not xlNameBackVal Is Nothing Then
                        xlRng32 = xlNameBackVal.RefersToRange : xlRng35 = xlRng32.Item(xlRngCount) : NumFormat = CStr(xlRng35.NumberFormat) : xlRng35 = Nothing
                        For labelRow As Int32 = xlRngCount To FrontSize
                            xlRng30 = xlRng32.Item(labelRow) : xlRng30.NumberFormat = NumFormat : xlRng30 = Nothing
                        Next labelRow
                        xlRng32 = Nothing
                    End If

                    ' Labels are linked only from the template position onward, so labels that
                    ' already existed before that point keep their own links and formatting.
                    Dim D12 As String : Dim DlblCnt As Int32
                    Dim FirstError As Boolean = False
                    Try
                        For S3 As Int32 = 1 To xlSerColl.Count
                            xlSer = xlSerColl.Item(S3)
                            If xlSer.Formula.Contains(xlNameFrontVal_Value) Then
                                ' The template label is the last old one, or the last existing
                                ' label when the series has fewer. For example, 6 old rows but
                                ' only 4 labels picks label 4.
                                xlDls = xlSer.DataLabels() : If xlDls.Count < xlRngCount Then : DlblCnt = xlDls.Count : Else : DlblCnt = xlRngCount : End If
                                xlDlbl = xlDls.Item(DlblCnt)
                                ' If any template property cannot be read, FirstError blocks the
                                ' font copy below. Position and transparency are still applied
                                ' with whatever values the variables hold.
                                Try
                                    xlNameDataFontName_Value = xlDlbl.Font.Name : xlNameDataFontSize_Value = xlDlbl.Font.Size : xlNameDataFontBold_Value = xlDlbl.Font.Bold : xlNameDataFontItalic_Value = xlDlbl.Font.Italic
                                    xlNameDataFontUnderline_Value = xlDlbl.Font.Underline : xlNameDataFontStrikethrough_Value = xlDlbl.Font.Strikethrough : xlNameDataFontColor_Value = xlDlbl.Font.Color
                                    xlNameDataFontPosition_Value = xlDlbl.Position : xlNameDataFontTransparency_Value = xlDlbl.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch ex As Exception
                                    FirstError = True
                                End Try
                                xlDlbl = Nothing
                                ' Each label from the template position to FrontSize is linked by
                                ' formula to its FRONT_VAL cell on the calculation sheet. The
                                ' formula takes the form =SheetName!$C$R. Category name display is
                                ' switched on and value display off.
                                For D13 As Int32 = DlblCnt To FrontSize
                                    xlDlbl = xlDls.Item(D13) : xlRng31 = xlNameFrontVal.RefersToRange : xlRng32 = xlRng31.Item(D13) : D12 = xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1)
                                    xlDlbl.Formula = "=" & Calc_Sheet.Name & "!" & D12 : xlDlbl.Format.TextFrame2.TextRange.Font.Fill.Transparency = xlNameDataFontTransparency_Value : xlDlbl.Position = xlNameDataFontPosition_Value
                                    xlDlbl.ShowCategoryName = True : xlDlbl.ShowValue = False
                                    If FirstError = False Then
                                        With xlDlbl.Font
                                            .Name = xlNameDataFontName_Value : .Size = xlNameDataFontSize_Value : .Bold = xlNameDataFontBold_Value : .Italic = xlNameDataFontItalic_Value : .Underline = xlNameDataFontUnderline_Value
                                            .Strikethrough = xlNameDataFontStrikethrough_Value : .Color = xlNameDataFontColor_Value
                                        End With
                                    End If
                                    xlRng32 = Nothing : xlRng31 = Nothing : xlDlbl = Nothing
                                Next D13
                                xlDls = Nothing
                            End If
                            ' FirstError is reset between the front and back checks and after each
                            ' series. A failed template read on one side then does not suppress
                            ' font copying on the other side or on later series.
                            FirstError = False
                            ' The back labels are handled the same way against BACK_VAL, with
                            ' their own template label and their own captured font settings.
                            If xlSer.Formula.Contains(xlNameBackVal_Value) Then
                                xlDls = xlSer.DataLabels() : If xlDls.Count < xlRngCount Then : DlblCnt = xlDls.Count : Else : DlblCnt = xlRngCount : End If
                                xlDlbl = xlDls.Item(DlblCnt)
                                Try
                                    xlNameDataFontName_Value = xlDlbl.Font.Name : xlNameDataFontSize_Value = xlDlbl.Font.Size : xlNameDataFontBold_Value = xlDlbl.Font.Bold : xlNameDataFontItalic_Value = xlDlbl.Font.Italic
                                    xlNameDataFontUnderline_Value = xlDlbl.Font.Underline : xlNameDataFontStrikethrough_Value = xlDlbl.Font.Strikethrough : xlNameDataFontColor_Value = xlDlbl.Font.Color
                                    xlNameDataFontPosition_Value = xlDlbl.Position : xlNameDataFontTransparency_Value = xlDlbl.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch ex As Exception
                                    FirstError = True
                                End Try
                                xlDlbl = Nothing
                                For D13 As Int32 = DlblCnt To FrontSize
                                    xlDlbl = xlDls.Item(D13) : xlRng31 = xlNameBackVal.RefersToRange : xlRng32 = xlRng31.Item(D13) : D12 = xlRng32.Address(, , Microsoft.Office.Interop.Excel.XlReferenceStyle.xlA1)
                                    xlDlbl.Formula = "=" & Calc_Sheet.Name & "!" & D12 : xlDlbl.Format.TextFrame2.TextRange.Font.Fill.Transparency = xlNameDataFontTransparency_Value : xlDlbl.Position = xlNameDataFontPosition_Value
                                    xlDlbl.ShowCategoryName = True : xlDlbl.ShowValue = False
                                    If FirstError = False Then
                                        With xlDlbl.Font
                                            .Name = xlNameDataFontName_Value : .Size = xlNameDataFontSize_Value : .Bold = xlNameDataFontBold_Value : .Italic = xlNameDataFontItalic_Value : .Underline = xlNameDataFontUnderline_Value
                                            .Strikethrough = xlNameDataFontStrikethrough_Value : .Color = xlNameDataFontColor_Value
                                        End With
                                    End If
                                    xlRng32 = Nothing : xlRng31 = Nothing : xlDlbl = Nothing
                                Next D13
                                xlDls = Nothing
                            End If
                            FirstError = False
                            xlSer = Nothing
                        Next S3
                    Catch ex As Exception
                        ' Any failure during label formatting is logged as a warning and ends the
                        ' remaining label work. The axis and size steps below still run.
                        Log.Warn("Warn in label formatting")
                    End Try

                    ' For pivot sources, the caller's flag alone decides whether the category axis
                    ' shows. Otherwise the axis shows when both axis names were found.
                    If PivotCheck = True Then : PresentChart = PtAxisBool : End If
                    If PresentChart = True Then
                        ' Showing the axis turns on the primary category axis and puts its tick
                        ' labels at the low end. Hiding it deletes an existing category axis and
                        ' does nothing when there is none.
                        xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = True
                        xlAx = xlCht.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary)
                        xlAx.TickLabelPosition = Microsoft.Office.Interop.Excel.XlTickLabelPosition.xlTickLabelPositionLow
                    ElseIf xlCht.HasAxis(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary) = True Then
                        xlAx = xlCht.Axes(Microsoft.Office.Interop.Excel.XlAxisType.xlCategory, Microsoft.Office.Interop.Excel.XlAxisGroup.xlPrimary)
                        xlAx.Delete()
                    End If
                    ' The chart is resized with the correction read from the chart itself. This
                    ' step runs only after a recognised template and a completed data rebuild.
                    ChangeChartSize(xlCht, ChtSizeF, ChtSizeB, False, "", 0, False, False, "")
                End If
            Catch ex As Exception
                ' Any unhandled failure, such as a missing workbook name or calculation sheet,
                ' ends the refresh here with an error log. Cells and names already changed stay as
                ' they are.
                Log.Error(ex, "Error in FOOTHOR data source change")
            Finally
                ' Release runs from the narrower objects out to the series, names, chart, sheet
                ' and workbook, and a shared cleanup call comes last. Variables never assigned on
                ' an early exit are still passed in as Nothing.
                VELBENO_COM.Release(xlNameDataAxisCheck) : VELBENO_COM.Release(xlNameDataDataDiff) : VELBENO_COM.Release(xlNameFrontSwitch) : VELBENO_COM.Release(xlNameFrontPos) : VELBENO_COM.Release(xlNameFrontVal) : VELBENO_COM.Release(xlNameBackSwitch) : VELBENO_COM.Release(xlNameBackPos) : VELBENO_COM.Release(xlNameBackVal)
                ' paramChart and xlCht are the same object, and both go through VELBENO_COM.Release,
                ' so the caller's reference is included.
                VELBENO_COM.Release(xlDlbl) : VELBENO_COM.Release(xlDls) : VELBENO_COM.Release(xlAx) : VELBENO_COM.Release(paramChart) : VELBENO_COM.Release(xlCell)
                VELBENO_COM.Release(Axis4Cells) : VELBENO_COM.Release(Axis3Cells) : VELBENO_COM.Release(Axis2Cells) : VELBENO_COM.Release(Axis1Cells) : VELBENO_COM.Release(Back4Cells) : VELBENO_COM.Release(Back3Cells) : VELBENO_COM.Release(Back2Cells) : VELBENO_COM.Release(Back1Cells)
                VELBENO_COM.Release(Front4Cells) : VELBENO_COM.Release(Front3Cells) : VELBENO_COM.Release(Front2Cells) : VELBENO_COM.Release(Front1Cells)
                VELBENO_COM.Release(Axis4Rng) : VELBENO_COM.Release(Axis3Rng) : VELBENO_COM.Release(Axis2Rng) : VELBENO_COM.Release(Axis1Rng) : VELBENO_COM.Release(Back4Rng) : VELBENO_COM.Release(Back3Rng) : VELBENO_COM.Release(Back2Rng) : VELBENO_COM.Release(Back1Rng)
                VELBENO_COM.Release(Front4Rng) : VELBENO_COM.Release(Front3Rng) : VELBENO_COM.Release(Front2Rng) : VELBENO_COM.Release(Front1Rng) : VELBENO_COM.Release(xlMSer)
                VELBENO_COM.Release(xlRng42) : VELBENO_COM.Release(xlRng41) : VELBENO_COM.Release(xlRng40) : VELBENO_COM.Release(xlRng39) : VELBENO_COM.Release(xlRng38) : VELBENO_COM.Release(xlRng36) : VELBENO_COM.Release(xlRng35) : VELBENO_COM.Release(xlRng34) : VELBENO_COM.Release(xlRng32)
                VELBENO_COM.Release(xlSheet) : VELBENO_COM.Release(xlRngLVL10) : VELBENO_COM.Release(xlRngLV1) : VELBENO_COM.Release(xlRng12) : VELBENO_COM.Release(xlRng30) : VELBENO_COM.Release(xlRng31)
                VELBENO_COM.Release(xlNameDataAxisInput) : VELBENO_COM.Release(xlNameDataHighInput) : VELBENO_COM.Release(xlNameDataLowInput)
                VELBENO_COM.Release(xlRng16) : VELBENO_COM.Release(xlRng17) : VELBENO_COM.Release(xlRng18) : VELBENO_COM.Release(xlRng19) : VELBENO_COM.Release(xlRng20) : VELBENO_COM.Release(xlRng21)
                VELBENO_COM.Release(xlRng22) : VELBENO_COM.Release(xlRng23) : VELBENO_COM.Release(xlRng24) : VELBENO_COM.Release(xlRng25) : VELBENO_COM.Release(xlRng26) : VELBENO_COM.Release(xlRng27)
                VELBENO_COM.Release(xlNameHBfA) : VELBENO_COM.Release(xlNameHBfR) : VELBENO_COM.Release(xlNameHBfG) : VELBENO_COM.Release(xlNameHBfB) : VELBENO_COM.Release(xlNameHBfLP) : VELBENO_COM.Release(xlNameHBfLS)
                VELBENO_COM.Release(xlRng11) : VELBENO_COM.Release(xlRng10) : VELBENO_COM.Release(xlRng9) : VELBENO_COM.Release(xlRng8) : VELBENO_COM.Release(xlRng7) : VELBENO_COM.Release(xlRng6) : VELBENO_COM.Release(xlRng5) : VELBENO_COM.Release(xlRng4) : VELBENO_COM.Release(xlRng3) : VELBENO_COM.Release(xlRng2) : VELBENO_COM.Release(xlRng1)
                VELBENO_COM.Release(xlNameDataVL0B) : VELBENO_COM.Release(xlNameDataDataHigh) : VELBENO_COM.Release(xlNameLV) : VELBENO_COM.Release(xlNameHP) : VELBENO_COM.Release(xlNameHB) : VELBENO_COM.Release(xlNameHG) : VELBENO_COM.Release(xlNameHR) : VELBENO_COM.Release(xlNameHA) : VELBENO_COM.Release(xlNameHC)
                VELBENO_COM.Release(xlNameScaleMaxEdit) : VELBENO_COM.Release(xlNameScaleMinEdit) : VELBENO_COM.Release(xlNameScaleMax) : VELBENO_COM.Release(xlNameScaleMin)
                VELBENO_COM.Release(xlNameB1) : VELBENO_COM.Release(xlNameF4) : VELBENO_COM.Release(xlNameF3) : VELBENO_COM.Release(xlNameF2) : VELBENO_COM.Release(xlNameDataVL0F) : VELBENO_COM.Release(xlNameDataAxis) : VELBENO_COM.Release(xlNameDataDataLow)
                VELBENO_COM.Release(xlSerColl) : VELBENO_COM.Release(xlSer) : VELBENO_COM.Release(xlPt) : VELBENO_COM.Release(xlPts) : VELBENO_COM.Release(xlNames) : VELBENO_COM.Release(xlChtPlotArea) : VELBENO_COM.Release(xlChtArea) : VELBENO_COM.Release(xlShp) : VELBENO_COM.Release(xlShps) : VELBENO_COM.Release(xlCht) : VELBENO_COM.Release(Calc_Sheet) : VELBENO_COM.Release(xlLang) : VELBENO_COM.Release(xlBk) : VELBENO_COM.Clean()
            End Try
        End Using
' The GoTo reaches this label directly when the chart has no shape, and normal flow reaches it
' after the Using block ends.
Level4:
        Log.InfoExtended("END", "RefreshChartDataFOOTBALLHORIZONTAL")
    End Sub

End Class
