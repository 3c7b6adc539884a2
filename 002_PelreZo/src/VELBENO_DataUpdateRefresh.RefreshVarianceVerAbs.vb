Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Partial Public Class VELBENO_DataUpdateRefresh

    ''' <summary>
    ''' Refreshes one variance chart from up to four front, back and axis source ranges, given
    ''' as address strings, or from pivot fields when PivotCheck is set. An empty string means
    ''' the slot is unused. The variance is front minus back, split by sign into the positive
    ''' and negative series.
    ''' </summary>
    Public Shared Sub RefreshChartDataVARIANCEVERABS(ByVal paramChart As Excel.Chart, Optional ByVal Front1 As String = "", Optional ByVal Front2 As String = "", Optional ByVal Front3 As String = "", Optional ByVal Front4 As String = "", Optional ByVal Back1 As String = "", Optional ByVal Back2 As String = "", Optional ByVal Back3 As String = "", Optional ByVal Back4 As String = "", Optional ByVal Axis1 As String = "", Optional ByVal Axis2 As String = "", Optional ByVal Axis3 As String = "", Optional ByVal Axis4 As String = "", Optional ByVal PivotCheck As Boolean = False, Optional ByVal PtShName As String = "", Optional ByVal PtName As String = "", Optional ByVal PtDataFieldFrontName As String = "", Optional ByVal PtDataFieldBackName As String = "", Optional ByVal PtGrandTotal As Boolean = False, Optional ByVal PtSmartSort As Boolean = False, Optional ByVal PtAxisBool As Boolean = False)
        ' These hold the axis point line format captured before the axis series values are
        ' replaced.
        Dim ChartAxisPattern As MsoLineDashStyle
        Dim ChartAxisLineStyle As MsoLineStyle
        Dim ChartAxisWeight As Single
        Dim ChartAxisColor As Integer
        ' LineWeightPos and LineWeightNeg are set only when the matching series gained points, and
        ' the value comes from that series' last pre-existing point. When they keep their initial
        ' 0, the restyle loops that would apply them do not run either, because the read and the
        ' loop test the same count comparison, for example RefersAmount1 > PositiveCount on the
        ' positive side.
        Dim LineWeightPos As Double
        Dim LineWeightNeg As Double

        ' Declared as Object because the interop Font properties are typed Object. The values
        ' are copied back to the new labels unchanged.
        Dim fname As Object
        Dim fsize As Object
        Dim fbold As Object
        Dim fitalic As Object
        Dim funderline As Object
        Dim fstrokethrough As Object
        Dim fcolor As Object
        ' Shared by the plus and minus label passes. Each template read overwrites it, and it is
        ' assigned to every relinked label whether or not the font read for that series succeeded.
        Dim fposition As Excel.XlDataLabelPosition

        Dim xlApp1 As Excel.Application = DirectCast(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim xlWkb1 As Excel.Workbook = Nothing
        Dim CalcWb As Object = Nothing
        Dim xlWksCalc As Excel.Worksheet = Nothing
        Dim xlCht1 As Excel.Chart = Nothing
        Dim xlChtShapes As Excel.Shapes = Nothing
        Dim xlShp As Excel.Shape = Nothing
        Dim xlChtArea As Excel.ChartArea = Nothing
        Dim xlChtPlot As Excel.PlotArea = Nothing
        Dim xlNamesCalc As Excel.Names = Nothing
        Dim xlPoints As Excel.Points = Nothing
        Dim xlPoint As Excel.Point = Nothing
        Dim xlSeries As Excel.Series = Nothing
        Dim xlSeriesCollection As Excel.SeriesCollection = Nothing

        Dim DataFieldPositive As Excel.Name = Nothing
        Dim DataFieldAxis As Excel.Name = Nothing
        Dim DataFieldID As Excel.Name = Nothing
        Dim DataFieldLabSwitch As Excel.Name = Nothing
        Dim DataFieldLab1Pos As Excel.Name = Nothing
        Dim DataFieldLab1Val_PLUS As Excel.Name = Nothing
        Dim DataFieldLab1Val_MINUS As Excel.Name = Nothing
        Dim DataFieldScaleMin As Excel.Name = Nothing
        Dim DataFieldScaleMax As Excel.Name = Nothing
        Dim DataFieldScaleMinEDIT As Excel.Name = Nothing
        Dim DataFieldScaleMaxEDIT As Excel.Name = Nothing

        Dim DataFieldForeHiliteColorFillC As Excel.Name = Nothing
        Dim DataFieldForeHiliteColorFillA As Excel.Name = Nothing
        Dim DataFieldForeHiliteColorFillR As Excel.Name = Nothing
        Dim DataFieldForeHiliteColorFillG As Excel.Name = Nothing
        Dim DataFieldForeHiliteColorFillB As Excel.Name = Nothing
        Dim DataFieldForeHiliteColorFillP As Excel.Name = Nothing

        Dim DataFieldOrder As Excel.Name = Nothing
        Dim DataFieldNegative As Excel.Name = Nothing
        Dim DataFieldSelPath As Excel.Name = Nothing
        Dim DataFieldCalcPath As Excel.Name = Nothing
        Dim DataFieldValPlus As Excel.Name = Nothing
        Dim DataFieldValMinus As Excel.Name = Nothing
        Dim DataFieldForeColor As Excel.Name = Nothing

        Dim DataFieldBackHiliteColorFillC As Excel.Name = Nothing
        Dim DataFieldBackHiliteColorFillA As Excel.Name = Nothing
        Dim DataFieldBackHiliteColorFillR As Excel.Name = Nothing
        Dim DataFieldBackHiliteColorFillG As Excel.Name = Nothing
        Dim DataFieldBackHiliteColorFillB As Excel.Name = Nothing
        Dim DataFieldBackHiliteColorFillP As Excel.Name = Nothing

        Dim DataFieldPositiveInput As Excel.Name = Nothing
        Dim DataFieldNegativeInput As Excel.Name = Nothing
        Dim DataFieldAxisInput As Excel.Name = Nothing

        Dim DatafieldPositive_Range As Excel.Range = Nothing
        Dim DatafieldForeHiliteColorFillA_Range As Excel.Range = Nothing
        Dim DatafieldForeHiliteColorFillR_Range As Excel.Range = Nothing
        Dim DatafieldForeHiliteColorFillG_Range As Excel.Range = Nothing
        Dim DatafieldForeHiliteColorFillB_Range As Excel.Range = Nothing
        Dim DatafieldForeHiliteColorFillP_Range As Excel.Range = Nothing
        Dim DatafieldForeHiliteColorFillA_Cell As Excel.Range = Nothing
        Dim DatafieldForeHiliteColorFillR_Cell As Excel.Range = Nothing
        Dim DatafieldForeHiliteColorFillG_Cell As Excel.Range = Nothing
        Dim DatafieldForeHiliteColorFillB_Cell As Excel.Range = Nothing
        Dim DatafieldForeHiliteColorFillP_Cell As Excel.Range = Nothing

        Dim DatafieldNegative_Range As Excel.Range = Nothing
        Dim DatafieldBackHiliteColorFillA_Range As Excel.Range = Nothing
        Dim DatafieldBackHiliteColorFillR_Range As Excel.Range = Nothing
        Dim DatafieldBackHiliteColorFillG_Range As Excel.Range = Nothing
        Dim DatafieldBackHiliteColorFillB_Range As Excel.Range = Nothing
        Dim DatafieldBackHiliteColorFillP_Range As Excel.Range = Nothing
        Dim DatafieldBackHiliteColorFillA_Cell As Excel.Range = Nothing
        Dim DatafieldBackHiliteColorFillR_Cell As Excel.Range = Nothing
        Dim DatafieldBackHiliteColorFillG_Cell As Excel.Range = Nothing
        Dim DatafieldBackHiliteColorFillB_Cell As Excel.Range = Nothing
        Dim DatafieldBackHiliteColorFillP_Cell As Excel.Range = Nothing

        Dim DataFieldForeBorderLineA As Excel.Name = Nothing
        Dim DataFieldForeBorderLineR As Excel.Name = Nothing
        Dim DataFieldForeBorderLineG As Excel.Name = Nothing
        Dim DataFieldForeBorderLineB As Excel.Name = Nothing
        Dim DataFieldForeBorderLineLP As Excel.Name = Nothing
        Dim DataFieldForeBorderLineLS As Excel.Name = Nothing

        Dim DataFieldBackBorderLineA As Excel.Name = Nothing
        Dim DataFieldBackBorderLineR As Excel.Name = Nothing
        Dim DataFieldBackBorderLineG As Excel.Name = Nothing
        Dim DataFieldBackBorderLineB As Excel.Name = Nothing
        Dim DataFieldBackBorderLineLP As Excel.Name = Nothing
        Dim DataFieldBackBorderLineLS As Excel.Name = Nothing

        Dim DatafieldForeBorderLineA_Range As Excel.Range = Nothing
        Dim DatafieldForeBorderLineR_Range As Excel.Range = Nothing
        Dim DatafieldForeBorderLineG_Range As Excel.Range = Nothing
        Dim DatafieldForeBorderLineB_Range As Excel.Range = Nothing
        Dim DatafieldForeBorderLineLP_Range As Excel.Range = Nothing
        Dim DatafieldForeBorderLineLS_Range As Excel.Range = Nothing

        Dim DatafieldBackBorderLineA_Range As Excel.Range = Nothing
        Dim DatafieldBackBorderLineR_Range As Excel.Range = Nothing
        Dim DatafieldBackBorderLineG_Range As Excel.Range = Nothing
        Dim DatafieldBackBorderLineB_Range As Excel.Range = Nothing
        Dim DatafieldBackBorderLineLP_Range As Excel.Range = Nothing
        Dim DatafieldBackBorderLineLS_Range As Excel.Range = Nothing

        Dim DatafieldForeBorderLineA_Cell As Excel.Range = Nothing
        Dim DatafieldForeBorderLineR_Cell As Excel.Range = Nothing
        Dim DatafieldForeBorderLineG_Cell As Excel.Range = Nothing
        Dim DatafieldForeBorderLineB_Cell As Excel.Range = Nothing
        Dim DatafieldForeBorderLineLP_Cell As Excel.Range = Nothing
        Dim DatafieldForeBorderLineLS_Cell As Excel.Range = Nothing

        Dim DatafieldBackBorderLineA_Cell As Excel.Range = Nothing
        Dim DatafieldBackBorderLineR_Cell As Excel.Range = Nothing
        Dim DatafieldBackBorderLineG_Cell As Excel.Range = Nothing
        Dim DatafieldBackBorderLineB_Cell As Excel.Range = Nothing
        Dim DatafieldBackBorderLineLP_Cell As Excel.Range = Nothing
        Dim DatafieldBackBorderLineLS_Cell As Excel.Range = Nothing

        ' TargetRange, FirstRef, SecondRef and the other work ranges below are reassigned across
        ' many loops and set to Nothing after each use. Only what they still hold when the Try
        ' ends is handed to Release in the Finally block. After an exception, that can be a
        ' reference taken in the middle of a loop.
        Dim TargetRange As Excel.Range = Nothing
        Dim HelperRange As Excel.Range = Nothing
        Dim DatafieldOrder_Range As Excel.Range = Nothing
        Dim DatafieldOrder_First As Excel.Range = Nothing
        Dim DatafieldOrder_Last As Excel.Range = Nothing
        Dim DatafieldSelPath_WS As Excel.Worksheet = Nothing
        Dim FirstRef As Excel.Range = Nothing
        Dim SecondRef As Excel.Range = Nothing
        Dim FullColumnRef As Excel.Range = Nothing
        Dim PartialColumnRef As Excel.Range = Nothing
        Dim ColorCellB As Excel.Range = Nothing
        Dim ColorCellG As Excel.Range = Nothing
        Dim ColorCellR As Excel.Range = Nothing
        Dim ColorCellA As Excel.Range = Nothing
        Dim ColorCellP As Excel.Range = Nothing
        Dim xlSeriesSpare As Excel.Series = Nothing

        ' Each RangeFront, RangeBack and RangeAxis slot stays Nothing when its address string is
        ' empty. Every later use of a slot, whether counting its cells or walking it for
        ' addresses, is guarded by the same empty-string test, so an unused slot is never
        ' dereferenced.
        Dim RangeFront1 As Excel.Range = Nothing
        Dim RangeFront2 As Excel.Range = Nothing
        Dim RangeFront3 As Excel.Range = Nothing
        Dim RangeFront4 As Excel.Range = Nothing
        Dim RangeBack1 As Excel.Range = Nothing
        Dim RangeBack2 As Excel.Range = Nothing
        Dim RangeBack3 As Excel.Range = Nothing
        Dim RangeBack4 As Excel.Range = Nothing
        Dim RangeAxis1 As Excel.Range = Nothing
        Dim RangeAxis2 As Excel.Range = Nothing
        Dim RangeAxis3 As Excel.Range = Nothing
        Dim RangeAxis4 As Excel.Range = Nothing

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

        Dim CurrentCell As Excel.Range = Nothing
        Dim yAxisLeft As Excel.Axis = Nothing
        Dim DataLabFrontCalc As Excel.Name = Nothing
        Dim DatafieldAxisPlot As Excel.Name = Nothing
        Dim MarkerShape As Excel.Name = Nothing
        Dim DataFieldTextLine_DataLabel As Excel.DataLabel = Nothing
        Dim DataFieldTextLine_DataLabels As Excel.DataLabels = Nothing
        Dim DatafieldAxisCheck As Excel.Name = Nothing

        ' Both sizes are the arguments later given to ChangeChartSize. That call sits inside the
        ' prefix branch, where both are first overwritten with the correction value, so these
        ' defaults hold only until the branch is entered.
        Dim SizeFrontFloat As Double = VELBENO_Language.ChtSizeFront
        Dim SizeBackFloat As Double = VELBENO_Language.ChtSizeBack

        ' Paired with the END entry after lblend. Because the Catch below does not rethrow, END is
        ' logged on the normal path, on the GoTo path and after a failure that was logged.
        Log.InfoExtended("BEG", "RefreshChartDataVARIANCEVERABS")

        ' The Using block disposes the helper on every exit path, including the GoTo and
        ' exceptions.
        Using New VELBENO_PerformanceBoost(xlApp1)

            ' The Catch logs and swallows every exception. Nothing is rolled back, so rows
            ' inserted, cells written and names re-pointed before a failure stay in the workbook
            ' exactly as they were when the exception was raised.
            Try
                ' The calc sheet and all names are taken from the active workbook, so the
                ' chart passed in is expected to belong to it. A missing calc sheet throws and
                ' is logged by the outer Catch.
                xlWkb1 = xlApp1.ActiveWorkbook
                xlWksCalc = DirectCast(xlWkb1.Worksheets(VELBENO_Language.CalcSheetName), Excel.Worksheet)
                ' Every calc name below is fetched from this collection with Item by its full
                ' text, so each name must be reachable under exactly the string built from
                ' CalcPrefix.
                xlNamesCalc = xlWkb1.Names
                ' From here on xlCht1 and paramChart refer to the same chart object.
                xlCht1 = paramChart
                xlChtArea = xlCht1.ChartArea
                xlChtPlot = xlCht1.PlotArea
                xlChtShapes = xlCht1.Shapes
                ' The collection is walked three times by 1-based index: first to rewrite the axis
                ' series, then to restyle new bar and axis points after recalculation, and last to
                ' relink data labels. Each pass finds its series by a substring test on the series
                ' formula.
                xlSeriesCollection = DirectCast(xlCht1.SeriesCollection(), Excel.SeriesCollection)
                ' The first shape on the chart carries the encoded name that identifies the
                ' calc-sheet names. The GoTo leaves the Try, so Finally and the Using disposal
                ' still run before lblend.
                If CObj(xlChtShapes.Item(1)) IsNot Nothing Then
                    ' Only the shape at index 1 is examined. A chart whose index-1 shape has a
                    ' name without the PrefixCht start is passed over and only goes through
                    ' cleanup.
                    xlShp = xlChtShapes.Item(1)
                Else
                    GoTo lblend
                End If

                ' Only charts whose first shape name starts with PrefixCht are refreshed. Any
                ' other chart only goes through cleanup.
                If Left(xlShp.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                    ' The name is taken apart at the second underscore and the first '#'. For
                    ' a name like "X_1_Sales#V" the underscores sit at 1 and 3 and '#' at 9.
                    ' LabelLength is 9-3-1=5, ChartLabel is "Sales", ChartName is "X_1_Sales",
                    ' and ChartVariant is the one character after '#', "V". A name with no '#'
                    ' gives HashPos = -1, Left then throws, and the outer Catch logs it.
                    Dim UnderscorePos As Integer = xlShp.Name.IndexOf("_", xlShp.Name.IndexOf("_") + 1)
                    ' IndexOf is 0-based while the VB Left and Mid calls below are 1-based. That
                    ' is why Mid starts at UnderscorePos + 2 and why Left takes exactly HashPos
                    ' characters to stop just before the '#'.
                    Dim HashPos As Integer = xlShp.Name.IndexOf("#")
                    ' With only one underscore in the name, the second IndexOf returns -1.
                    ' LabelLength then equals HashPos, and ChartLabel becomes everything before
                    ' the '#'.
                    Dim LabelLength As Integer = HashPos - UnderscorePos - 1
                    Dim ChartLabel As String = Mid(xlShp.Name, UnderscorePos + 2, LabelLength)
                    ' ChartName is everything before the first '#'. Two charts whose names differ
                    ' only after the '#' therefore resolve to the same calc names and the same
                    ' order range.
                    Dim ChartName As String = Left(xlShp.Name, HashPos)
                    ' Replace swaps every occurrence of PrefixCht in ChartName, not only the
                    ' leading one. The result is the stem of every calc-sheet name used below.
                    Dim CalcPrefix As String = Replace(ChartName, VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                    Dim ChartVariant As String = Right(Left(xlShp.Name, HashPos + 2), 1)
                    ' Both sizes take the same correction value, replacing the defaults from
                    ' VELBENO_Language. They are passed to ChangeChartSize at the end.
                    SizeFrontFloat = ReturnInitialChartSizeCorrection(xlCht1)
                    SizeBackFloat = SizeFrontFloat

                    ' Each helper column sits at a fixed offset from CalcSheetFirstColumn,
                    ' with the check column one to its left. The names below are re-pointed
                    ' into these columns, so changing an offset moves the data a series reads.
                    Dim ColBase As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn))
                    ' ColCheck lies one column left of ColBase, so the layout needs at least one
                    ' column before CalcSheetFirstColumn for the axis check flags.
                    Dim ColCheck As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn - 1))
                    ' ColPositive and ColNegative hold the per-row front and back inputs, either
                    ' as mirror formulas or as pivot values. The split outputs at offsets 4 and 5
                    ' read these columns row by row, so item k of both sides must sit in the same
                    ' sheet row.
                    Dim ColPositive As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 1))
                    Dim ColNegative As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 2))
                    ' ColLabels holds the category mirror formulas in address mode and the
                    ' category text in pivot mode. Among the formulas written here, only the
                    ' pivot-mode axis formulas read it. DataFieldAxisInput is pointed at it in
                    ' both modes.
                    Dim ColLabels As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 3))
                    Dim ColPositiveOut As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 4))
                    Dim ColNegativeOut As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 5))
                    ' ColAxisOut receives the visible category text per row, gated by the flag in
                    ' ColCheck, and DataFieldAxis is pointed at this column.
                    Dim ColAxisOut As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 6))
                    ' ColAxisPlot is filled with zeros and backs DatafieldAxisPlot, the name whose
                    ' text identifies the axis series by substring.
                    Dim ColAxisPlot As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 7))
                    ' The label chain runs from ColLabCalc, the signed variance per row, into
                    ' ColLabValPlus and ColLabValMinus, which are filtered by the single switch
                    ' cell in ColLabSwitch. ColLabPos numbers the rows 1 to n.
                    Dim ColLabCalc As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 8))
                    Dim ColLabSwitch As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 9))
                    Dim ColLabPos As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 10))
                    Dim ColLabValPlus As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 11))
                    Dim ColLabValMinus As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 12))
                    Dim ColSpare1 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 24))
                    Dim ColSpare2 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 25))
                    Dim ColSpare3 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 26))
                    Dim ColSpare4 As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 27))
                    ' Offsets 28 to 33 hold the positive flag, A, R, G, B and pattern code, and 34
                    ' to 39 hold the same for the negative side. Offset 40 holds the marker value.
                    ' In these columns, only rows added beyond the old counts are written.
                    Dim ColForeC As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 28))
                    Dim ColForeA As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 29))
                    Dim ColForeR As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 30))
                    Dim ColForeG As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 31))
                    Dim ColForeB As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 32))
                    Dim ColForeP As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 33))
                    Dim ColBackC As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 34))
                    Dim ColBackA As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 35))
                    Dim ColBackR As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 36))
                    Dim ColBackG As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 37))
                    Dim ColBackB As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 38))
                    Dim ColBackP As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 39))
                    Dim ColMark As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 40))
                    ' Offsets 50 to 55 hold the positive border A, R, G, B, dash code and
                    ' line-style code, and 56 to 61 hold the same six values for the negative
                    ' side.
                    Dim ColForeBorderA As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 50))
                    Dim ColForeBorderR As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 51))
                    Dim ColForeBorderG As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 52))
                    Dim ColForeBorderB As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 53))
                    Dim ColForeBorderLP As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 54))
                    Dim ColForeBorderLS As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 55))
                    Dim ColBackBorderA As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 56))
                    Dim ColBackBorderR As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 57))
                    Dim ColBackBorderG As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 58))
                    Dim ColBackBorderB As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 59))
                    Dim ColBackBorderLP As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 60))
                    Dim ColBackBorderLS As String = VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + 61))

                    ' Every calc name derives from CalcPrefix. Highlight and border names hang
                    ' off the positive and negative names.
                    Dim NameAxisInput As String = CalcPrefix & "_DATA_AXIS_INPUT"
                    Dim NamePositiveInput As String = CalcPrefix & "_DATA_POSITIVE_INPUT"
                    Dim NameNegativeInput As String = CalcPrefix & "_DATA_NEGATIVE_INPUT"
                    Dim NamePositiveInputPt As String = CalcPrefix & "_DATA_POSITIVE_INPUT_PT"
                    Dim NameNegativeInputPt As String = CalcPrefix & "_DATA_NEGATIVE_INPUT_PT"
                    ' NamePositive and NameNegative are the output names whose text identifies the
                    ' two variance series. They are also the stems of the highlight and border
                    ' names, so renaming one must keep the suffixes built from it in step.
                    Dim NamePositive As String = CalcPrefix & "_DATA_POSITIVE"
                    Dim NameNegative As String = CalcPrefix & "_DATA_NEGATIVE"
                    Dim NameAxis As String = CalcPrefix & "_DATA_AXIS"
                    Dim NameAxisCheck As String = CalcPrefix & "_DATA_AXIS_CHECK"
                    Dim NameAxisPlot As String = CalcPrefix & "_DATA_AXIS_PLOT"
                    ' The VAL_PL and VAL_MN names are also the substrings used later to find the
                    ' two label series. Neither text contains the other, so each label series is
                    ' matched only by its own name.
                    Dim NameLabFrontCalc As String = CalcPrefix & "_LAB_FRONT_CALC"
                    Dim NameLabFrontSwitch As String = CalcPrefix & "_LAB_FRONT_SWITCH"
                    Dim NameLabFrontPos As String = CalcPrefix & "_LAB_FRONT_POS"
                    Dim NameLabFrontValPl As String = CalcPrefix & "_LAB_FRONT_VAL_PL"
                    Dim NameLabFrontValMn As String = CalcPrefix & "_LAB_FRONT_VAL_MN"
                    Dim NameScaleMin As String = CalcPrefix & "_DATA_SCALE_MIN"
                    Dim NameScaleMax As String = CalcPrefix & "_DATA_SCALE_MAX"
                    Dim NameScaleMinEdit As String = CalcPrefix & "_DATA_SCALE_MIN_EDIT"
                    Dim NameScaleMaxEdit As String = CalcPrefix & "_DATA_SCALE_MAX_EDIT"
                    ' Example: with CalcPrefix "P_1_Sales", NameForeHighlightC is
                    ' "P_1_Sales_DATA_POSITIVE_HIGHLIGHT_C", and its negative counterpart is
                    ' "P_1_Sales_DATA_NEGATIVE_HIGHLIGHT_C".
                    Dim NameForeHighlightC As String = NamePositive & "_HIGHLIGHT_C"
                    Dim NameForeHighlightA As String = NamePositive & "_HIGHLIGHT_A"
                    Dim NameForeHighlightR As String = NamePositive & "_HIGHLIGHT_R"
                    Dim NameForeHighlightG As String = NamePositive & "_HIGHLIGHT_G"
                    Dim NameForeHighlightB As String = NamePositive & "_HIGHLIGHT_B"
                    Dim NameForeHighlightP As String = NamePositive & "_HIGHLIGHT_P"
                    Dim NameBackHighlightC As String = NameNegative & "_HIGHLIGHT_C"
                    Dim NameBackHighlightA As String = NameNegative & "_HIGHLIGHT_A"
                    Dim NameBackHighlightR As String = NameNegative & "_HIGHLIGHT_R"
                    Dim NameBackHighlightG As String = NameNegative & "_HIGHLIGHT_G"
                    Dim NameBackHighlightB As String = NameNegative & "_HIGHLIGHT_B"
                    Dim NameBackHighlightP As String = NameNegative & "_HIGHLIGHT_P"
                    ' The border names put BF on the positive side and BB on the negative side
                    ' between HIGHLIGHT and the channel letter. They therefore never collide with
                    ' the plain highlight names of the same side.
                    Dim NameForeBorderA As String = NamePositive & "_HIGHLIGHT_BF_A"
                    Dim NameForeBorderR As String = NamePositive & "_HIGHLIGHT_BF_R"
                    Dim NameForeBorderG As String = NamePositive & "_HIGHLIGHT_BF_G"
                    Dim NameForeBorderB As String = NamePositive & "_HIGHLIGHT_BF_B"
                    Dim NameForeBorderLP As String = NamePositive & "_HIGHLIGHT_BF_LP"
                    Dim NameForeBorderLS As String = NamePositive & "_HIGHLIGHT_BF_LS"
                    Dim NameBackBorderA As String = NameNegative & "_HIGHLIGHT_BB_A"
                    Dim NameBackBorderR As String = NameNegative & "_HIGHLIGHT_BB_R"
                    Dim NameBackBorderG As String = NameNegative & "_HIGHLIGHT_BB_G"
                    Dim NameBackBorderB As String = NameNegative & "_HIGHLIGHT_BB_B"
                    Dim NameBackBorderLP As String = NameNegative & "_HIGHLIGHT_BB_LP"
                    Dim NameBackBorderLS As String = NameNegative & "_HIGHLIGHT_BB_LS"
                    ' The marker name is not tied to a sign. Its rows follow the positive count,
                    ' RefersAmount1.
                    Dim NameMark As String = CalcPrefix & "_MARK"
                    ' The order range is looked up under the chart name itself.
                    Dim NameOrder As String = ChartName

                    ' AxisCheck is False unless both axis names are found or the pivot flag forces
                    ' it on. In pivot mode it is recomputed before the axis formulas are written
                    ' and set once more from PtAxisBool before axis visibility is decided.
                    Dim AxisCheck As Boolean
                    Try
                        ' Names.Item throws when a name is missing. The axis block is used
                        ' only if both the axis name and the axis check name exist.
                        DataFieldAxis = xlNamesCalc.Item(NameAxis, Reflection.Missing.Value, Reflection.Missing.Value)
                        DatafieldAxisCheck = xlNamesCalc.Item(NameAxisCheck, Reflection.Missing.Value, Reflection.Missing.Value)
                        AxisCheck = True
                    Catch ex As Exception
                        ' When only the axis name exists, DataFieldAxis is already set but
                        ' AxisCheck is False. The pivot-mode presence test later also gives False,
                        ' because the check reference stays Nothing.
                        AxisCheck = False
                    End Try

                    If PivotCheck = True Then
                        ' In pivot mode the caller's flag turns the axis block on regardless
                        ' of what the lookup found.
                        If PtAxisBool = True Then
                            AxisCheck = True
                        End If
                    End If

                    ' Every Names.Item call below throws if its name is absent, and that ends
                    ' the refresh in the outer Catch. The IsNot Nothing checks further down
                    ' therefore only see names that were found.
                    DataFieldPositive = xlNamesCalc.Item(NamePositive, Reflection.Missing.Value, Reflection.Missing.Value)
                    If AxisCheck = True Then
                        ' When PtAxisBool forced AxisCheck on but the earlier lookup failed, this
                        ' second lookup throws, and the refresh stops in the outer Catch before
                        ' anything is written.
                        DataFieldAxis = xlNamesCalc.Item(NameAxis, Reflection.Missing.Value, Reflection.Missing.Value)
                    End If

                    ' The label, scale, highlight and border lookups have no optional path like
                    ' the axis names. Each must exist for the refresh to reach the point where the
                    ' calc sheet is changed.
                    DataLabFrontCalc = xlNamesCalc.Item(NameLabFrontCalc, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldLabSwitch = xlNamesCalc.Item(NameLabFrontSwitch, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldLab1Pos = xlNamesCalc.Item(NameLabFrontPos, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldLab1Val_PLUS = xlNamesCalc.Item(NameLabFrontValPl, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldLab1Val_MINUS = xlNamesCalc.Item(NameLabFrontValMn, Reflection.Missing.Value, Reflection.Missing.Value)

                    DataFieldScaleMin = xlNamesCalc.Item(NameScaleMin, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldScaleMax = xlNamesCalc.Item(NameScaleMax, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldScaleMinEDIT = xlNamesCalc.Item(NameScaleMinEdit, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldScaleMaxEDIT = xlNamesCalc.Item(NameScaleMaxEdit, Reflection.Missing.Value, Reflection.Missing.Value)

                    'Data Field Highlite
                    DataFieldForeHiliteColorFillC = xlNamesCalc.Item(NameForeHighlightC, Reflection.Missing.Value, Reflection.Missing.Value)
                    ' The C name of each side covers the column that added rows receive 0 in. The
                    ' A, R, G, B and P names cover the fill channels and the pattern code.
                    DataFieldForeHiliteColorFillA = xlNamesCalc.Item(NameForeHighlightA, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldForeHiliteColorFillR = xlNamesCalc.Item(NameForeHighlightR, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldForeHiliteColorFillG = xlNamesCalc.Item(NameForeHighlightG, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldForeHiliteColorFillB = xlNamesCalc.Item(NameForeHighlightB, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldForeHiliteColorFillP = xlNamesCalc.Item(NameForeHighlightP, Reflection.Missing.Value, Reflection.Missing.Value)

                    'Data Field Border
                    DataFieldForeBorderLineA = xlNamesCalc.Item(NameForeBorderA, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldForeBorderLineR = xlNamesCalc.Item(NameForeBorderR, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldForeBorderLineG = xlNamesCalc.Item(NameForeBorderG, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldForeBorderLineB = xlNamesCalc.Item(NameForeBorderB, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldForeBorderLineLP = xlNamesCalc.Item(NameForeBorderLP, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldForeBorderLineLS = xlNamesCalc.Item(NameForeBorderLS, Reflection.Missing.Value, Reflection.Missing.Value)

                    ' The order name anchors the layout. Its first cell's row fixes
                    ' DataFieldOrderRow, its last cell is where rows are inserted, and its cell
                    ' count minus two is the number of data rows already reserved.
                    DataFieldOrder = xlNamesCalc.Item(NameOrder, Reflection.Missing.Value, Reflection.Missing.Value)
                    DatafieldAxisPlot = xlNamesCalc.Item(NameAxisPlot, Reflection.Missing.Value, Reflection.Missing.Value)
                    ' The last cell of MarkerShape's current range supplies the marker value
                    ' copied into rows added by this refresh.
                    MarkerShape = xlNamesCalc.Item(NameMark, Reflection.Missing.Value, Reflection.Missing.Value)
                    ' The input names are re-pointed further down to the mirror or pivot cells.
                    ' Each is sized by its own count: front, back or axis.
                    DataFieldPositiveInput = xlNamesCalc.Item(NamePositiveInput, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldNegativeInput = xlNamesCalc.Item(NameNegativeInput, Reflection.Missing.Value, Reflection.Missing.Value)
                    If AxisCheck = True Then
                        ' The axis input name is looked up only when the axis block is on, so
                        ' it can stay Nothing here and is checked before use.
                        DataFieldAxisInput = xlNamesCalc.Item(NameAxisInput, Reflection.Missing.Value, Reflection.Missing.Value)
                    End If
                    ' DataFieldNegative is looked up after the input names, and its current size
                    ' becomes NegativeCount.
                    DataFieldNegative = xlNamesCalc.Item(NameNegative, Reflection.Missing.Value, Reflection.Missing.Value)

                    DataFieldBackHiliteColorFillC = xlNamesCalc.Item(NameBackHighlightC, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldBackHiliteColorFillA = xlNamesCalc.Item(NameBackHighlightA, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldBackHiliteColorFillR = xlNamesCalc.Item(NameBackHighlightR, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldBackHiliteColorFillG = xlNamesCalc.Item(NameBackHighlightG, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldBackHiliteColorFillB = xlNamesCalc.Item(NameBackHighlightB, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldBackHiliteColorFillP = xlNamesCalc.Item(NameBackHighlightP, Reflection.Missing.Value, Reflection.Missing.Value)

                    DataFieldBackBorderLineA = xlNamesCalc.Item(NameBackBorderA, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldBackBorderLineR = xlNamesCalc.Item(NameBackBorderR, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldBackBorderLineG = xlNamesCalc.Item(NameBackBorderG, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldBackBorderLineB = xlNamesCalc.Item(NameBackBorderB, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldBackBorderLineLP = xlNamesCalc.Item(NameBackBorderLP, Reflection.Missing.Value, Reflection.Missing.Value)
                    DataFieldBackBorderLineLS = xlNamesCalc.Item(NameBackBorderLS, Reflection.Missing.Value, Reflection.Missing.Value)

                    ' PositiveCount is how many rows the positive output name covered before
                    ' this refresh. Row PositiveCount of each styling range is the template
                    ' copied into every row added beyond it. All template values are read
                    ' here, before helper rows are inserted or cleared further down.
                    DatafieldPositive_Range = DataFieldPositive.RefersToRange
                    ' Count counts cells, so PositiveCount equals the row count only while the
                    ' name is one column wide. It is read here, before RefersTo is reassigned,
                    ' which is what makes it the size from before this refresh.
                    Dim PositiveCount As Integer = DatafieldPositive_Range.Count

                    DatafieldForeHiliteColorFillA_Range = DataFieldForeHiliteColorFillA.RefersToRange
                    DatafieldForeHiliteColorFillR_Range = DataFieldForeHiliteColorFillR.RefersToRange
                    DatafieldForeHiliteColorFillG_Range = DataFieldForeHiliteColorFillG.RefersToRange
                    DatafieldForeHiliteColorFillB_Range = DataFieldForeHiliteColorFillB.RefersToRange
                    DatafieldForeHiliteColorFillP_Range = DataFieldForeHiliteColorFillP.RefersToRange

                    ' Item(n, Missing) is relative to the start of the range. This picks the
                    ' last template row only if each highlight range starts where the positive
                    ' range starts.
                    DatafieldForeHiliteColorFillA_Cell = DatafieldForeHiliteColorFillA_Range.Item(PositiveCount, Reflection.Missing.Value)
                    DatafieldForeHiliteColorFillR_Cell = DatafieldForeHiliteColorFillR_Range.Item(PositiveCount, Reflection.Missing.Value)
                    DatafieldForeHiliteColorFillG_Cell = DatafieldForeHiliteColorFillG_Range.Item(PositiveCount, Reflection.Missing.Value)
                    DatafieldForeHiliteColorFillB_Cell = DatafieldForeHiliteColorFillB_Range.Item(PositiveCount, Reflection.Missing.Value)
                    DatafieldForeHiliteColorFillP_Cell = DatafieldForeHiliteColorFillP_Range.Item(PositiveCount, Reflection.Missing.Value)

                    ' Color.FromArgb needs each of A, R, G and B in 0..255 and throws
                    ' otherwise. An empty cell converts to 0, and non-numeric text makes CInt
                    ' throw. Either exception aborts the refresh through the outer Catch.
                    Dim ChartForeColor As System.Drawing.Color = System.Drawing.Color.FromArgb(CInt(DatafieldForeHiliteColorFillA_Cell.Value), CInt(DatafieldForeHiliteColorFillR_Cell.Value), CInt(DatafieldForeHiliteColorFillG_Cell.Value), CInt(DatafieldForeHiliteColorFillB_Cell.Value))
                    ' The translated pattern is used only by the Case Else fill branch, when the
                    ' template pattern code is neither 0 nor 1.
                    Dim ChartForeColorPattern As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(CInt(DatafieldForeHiliteColorFillP_Cell.Value))

                    ' NegativeCount is the size of the negative output name before this
                    ' refresh. It plays the same template role for the negative styling
                    ' ranges.
                    DatafieldNegative_Range = DataFieldNegative.RefersToRange
                    ' NegativeCount can differ from PositiveCount when the two output names had
                    ' different lengths, so each side keeps its own template row.
                    Dim NegativeCount As Integer = DatafieldNegative_Range.Count

                    DatafieldBackHiliteColorFillA_Range = DataFieldBackHiliteColorFillA.RefersToRange
                    DatafieldBackHiliteColorFillR_Range = DataFieldBackHiliteColorFillR.RefersToRange
                    DatafieldBackHiliteColorFillG_Range = DataFieldBackHiliteColorFillG.RefersToRange
                    DatafieldBackHiliteColorFillB_Range = DataFieldBackHiliteColorFillB.RefersToRange
                    DatafieldBackHiliteColorFillP_Range = DataFieldBackHiliteColorFillP.RefersToRange

                    ' The negative template row is NegativeCount, counted from the start of each
                    ' negative styling range. This is the same rule the positive side follows with
                    ' PositiveCount.
                    DatafieldBackHiliteColorFillA_Cell = DatafieldBackHiliteColorFillA_Range.Item(NegativeCount, Reflection.Missing.Value)
                    DatafieldBackHiliteColorFillR_Cell = DatafieldBackHiliteColorFillR_Range.Item(NegativeCount, Reflection.Missing.Value)
                    DatafieldBackHiliteColorFillG_Cell = DatafieldBackHiliteColorFillG_Range.Item(NegativeCount, Reflection.Missing.Value)
                    DatafieldBackHiliteColorFillB_Cell = DatafieldBackHiliteColorFillB_Range.Item(NegativeCount, Reflection.Missing.Value)
                    DatafieldBackHiliteColorFillP_Cell = DatafieldBackHiliteColorFillP_Range.Item(NegativeCount, Reflection.Missing.Value)

                    Dim ChartBackColor As System.Drawing.Color = System.Drawing.Color.FromArgb(CInt(DatafieldBackHiliteColorFillA_Cell.Value), CInt(DatafieldBackHiliteColorFillR_Cell.Value), CInt(DatafieldBackHiliteColorFillG_Cell.Value), CInt(DatafieldBackHiliteColorFillB_Cell.Value))
                    Dim ChartBackColorPattern As MsoPatternType = VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(CInt(DatafieldBackHiliteColorFillP_Cell.Value))

                    ' Box border
                    DatafieldForeBorderLineA_Range = DataFieldForeBorderLineA.RefersToRange
                    DatafieldForeBorderLineR_Range = DataFieldForeBorderLineR.RefersToRange
                    DatafieldForeBorderLineG_Range = DataFieldForeBorderLineG.RefersToRange
                    DatafieldForeBorderLineB_Range = DataFieldForeBorderLineB.RefersToRange
                    DatafieldForeBorderLineLP_Range = DataFieldForeBorderLineLP.RefersToRange
                    DatafieldForeBorderLineLS_Range = DataFieldForeBorderLineLS.RefersToRange

                    DatafieldForeBorderLineA_Cell = DatafieldForeBorderLineA_Range.Item(PositiveCount, Reflection.Missing.Value)
                    DatafieldForeBorderLineR_Cell = DatafieldForeBorderLineR_Range.Item(PositiveCount, Reflection.Missing.Value)
                    DatafieldForeBorderLineG_Cell = DatafieldForeBorderLineG_Range.Item(PositiveCount, Reflection.Missing.Value)
                    DatafieldForeBorderLineB_Cell = DatafieldForeBorderLineB_Range.Item(PositiveCount, Reflection.Missing.Value)
                    DatafieldForeBorderLineLP_Cell = DatafieldForeBorderLineLP_Range.Item(PositiveCount, Reflection.Missing.Value)
                    DatafieldForeBorderLineLS_Cell = DatafieldForeBorderLineLS_Range.Item(PositiveCount, Reflection.Missing.Value)

                    ' The same 0 to 255 rule applies as for the fill colors. An out-of-range
                    ' channel or a text cell aborts the refresh at this point, before the axis
                    ' series or the calc sheet has been changed.
                    Dim ForeBorderColor As System.Drawing.Color = System.Drawing.Color.FromArgb(CInt(DatafieldForeBorderLineA_Cell.Value), CInt(DatafieldForeBorderLineR_Cell.Value), CInt(DatafieldForeBorderLineG_Cell.Value), CInt(DatafieldForeBorderLineB_Cell.Value))
                    Dim ForeBorderPatternValue As Integer = CInt(DatafieldForeBorderLineLP_Cell.Value)
                    ' The raw codes are kept to seed new helper rows. The translated values
                    ' format the chart points.
                    Dim ForeBorderDashStyle As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(ForeBorderPatternValue)
                    Dim ForeBorderStyleValue As Integer = CInt(DatafieldForeBorderLineLS_Cell.Value)
                    Dim ForeBorderLineStyle As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(ForeBorderStyleValue)

                    DatafieldBackBorderLineA_Range = DataFieldBackBorderLineA.RefersToRange
                    DatafieldBackBorderLineR_Range = DataFieldBackBorderLineR.RefersToRange
                    DatafieldBackBorderLineG_Range = DataFieldBackBorderLineG.RefersToRange
                    DatafieldBackBorderLineB_Range = DataFieldBackBorderLineB.RefersToRange
                    DatafieldBackBorderLineLP_Range = DataFieldBackBorderLineLP.RefersToRange
                    DatafieldBackBorderLineLS_Range = DataFieldBackBorderLineLS.RefersToRange

                    DatafieldBackBorderLineA_Cell = DatafieldBackBorderLineA_Range.Item(NegativeCount, Reflection.Missing.Value)
                    DatafieldBackBorderLineR_Cell = DatafieldBackBorderLineR_Range.Item(NegativeCount, Reflection.Missing.Value)
                    DatafieldBackBorderLineG_Cell = DatafieldBackBorderLineG_Range.Item(NegativeCount, Reflection.Missing.Value)
                    DatafieldBackBorderLineB_Cell = DatafieldBackBorderLineB_Range.Item(NegativeCount, Reflection.Missing.Value)
                    DatafieldBackBorderLineLP_Cell = DatafieldBackBorderLineLP_Range.Item(NegativeCount, Reflection.Missing.Value)
                    DatafieldBackBorderLineLS_Cell = DatafieldBackBorderLineLS_Range.Item(NegativeCount, Reflection.Missing.Value)

                    Dim BackBorderColor As System.Drawing.Color = System.Drawing.Color.FromArgb(CInt(DatafieldBackBorderLineA_Cell.Value), CInt(DatafieldBackBorderLineR_Cell.Value), CInt(DatafieldBackBorderLineG_Cell.Value), CInt(DatafieldBackBorderLineB_Cell.Value))
                    Dim BackBorderPatternValue As Integer = CInt(DatafieldBackBorderLineLP_Cell.Value)
                    Dim BackBorderDashStyle As MsoLineDashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(BackBorderPatternValue)
                    Dim BackBorderStyleValue As Integer = CInt(DatafieldBackBorderLineLS_Cell.Value)
                    ' All template values have now been read. A failure up to this point leaves
                    ' the chart and the calc sheet untouched, while later steps start changing
                    ' both.
                    Dim BackBorderLineStyle As MsoLineStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(BackBorderStyleValue)

                    ' An address without a sheet qualifier is resolved by Application.Range
                    ' against the active sheet.
                    If Front1 <> "" Then
                        ' An address Excel cannot parse makes Application.Range throw, which ends
                        ' the refresh before anything has been written.
                        RangeFront1 = xlApp1.Range(Front1)
                    End If
                    If Front2 <> "" Then
                        RangeFront2 = xlApp1.Range(Front2)
                    End If
                    If Front3 <> "" Then
                        RangeFront3 = xlApp1.Range(Front3)
                    End If
                    If Front4 <> "" Then
                        RangeFront4 = xlApp1.Range(Front4)
                    End If
                    If Back1 <> "" Then
                        RangeBack1 = xlApp1.Range(Back1)
                    End If
                    If Back2 <> "" Then
                        RangeBack2 = xlApp1.Range(Back2)
                    End If
                    If Back3 <> "" Then
                        RangeBack3 = xlApp1.Range(Back3)
                    End If
                    If Back4 <> "" Then
                        RangeBack4 = xlApp1.Range(Back4)
                    End If
                    If Axis1 <> "" Then
                        RangeAxis1 = xlApp1.Range(Axis1)
                    End If
                    If Axis2 <> "" Then
                        RangeAxis2 = xlApp1.Range(Axis2)
                    End If
                    If Axis3 <> "" Then
                        RangeAxis3 = xlApp1.Range(Axis3)
                    End If
                    If Axis4 <> "" Then
                        RangeAxis4 = xlApp1.Range(Axis4)
                    End If

                    ' Each total is the sum of cell counts over up to four source ranges.
                    ' These totals size the label arrays and the number of helper rows.
                    Dim RefersAmount1 As Integer = 0
                    ' Slot cell counts are summed, so a range of 2 rows by 3 columns contributes 6
                    ' items. The address loops later walk each range with Item(i), which runs left
                    ' to right and then down, so the items take that order.
                    If Front1 <> "" Then
                        CellsFront1 = RangeFront1.Cells
                        RefersAmount1 = CellsFront1.Count
                    End If
                    If Front2 <> "" Then
                        CellsFront2 = RangeFront2.Cells
                        RefersAmount1 = RefersAmount1 + CellsFront2.Count
                    End If
                    If Front3 <> "" Then
                        CellsFront3 = RangeFront3.Cells
                        RefersAmount1 = RefersAmount1 + CellsFront3.Count
                    End If
                    If Front4 <> "" Then
                        CellsFront4 = RangeFront4.Cells
                        RefersAmount1 = RefersAmount1 + CellsFront4.Count
                    End If

                    ' RefersAmount2 counts the back cells. It later sizes the negative output, the
                    ' negative styling names and the axis-plot zeros.
                    Dim RefersAmount2 As Integer = 0
                    If Back1 <> "" Then
                        CellsBack1 = RangeBack1.Cells
                        RefersAmount2 = RefersAmount2 + CellsBack1.Count
                    End If
                    If Back2 <> "" Then
                        CellsBack2 = RangeBack2.Cells
                        RefersAmount2 = RefersAmount2 + CellsBack2.Count
                    End If
                    If Back3 <> "" Then
                        CellsBack3 = RangeBack3.Cells
                        RefersAmount2 = RefersAmount2 + CellsBack3.Count
                    End If
                    If Back4 <> "" Then
                        CellsBack4 = RangeBack4.Cells
                        RefersAmount2 = RefersAmount2 + CellsBack4.Count
                    End If

                    ' RefersAmount3 counts the axis cells. It sizes the axis mirror, the check
                    ' flags and the axis output, and it also takes part in the row count computed
                    ' below.
                    Dim RefersAmount3 As Integer = 0
                    If Axis1 <> "" Then
                        CellsAxis1 = RangeAxis1.Cells
                        RefersAmount3 = RefersAmount3 + CellsAxis1.Count
                    End If
                    If Axis2 <> "" Then
                        CellsAxis2 = RangeAxis2.Cells
                        RefersAmount3 = RefersAmount3 + CellsAxis2.Count
                    End If
                    If Axis3 <> "" Then
                        CellsAxis3 = RangeAxis3.Cells
                        RefersAmount3 = RefersAmount3 + CellsAxis3.Count
                    End If
                    If Axis4 <> "" Then
                        CellsAxis4 = RangeAxis4.Cells
                        RefersAmount3 = RefersAmount3 + CellsAxis4.Count
                    End If

                    ' The three lists are filled only in pivot mode. In address mode they stay
                    ' empty, and the sheet formulas read the source cells directly.
                    Dim SerieList_POSITIVE As List(Of Object) = New List(Of Object)
                    Dim SerieList_NEGATIVE As List(Of Object) = New List(Of Object)
                    Dim SerieList_LABELS As List(Of Object) = New List(Of Object)

                    Dim PtDataFieldFront As List(Of VELBENO_DataConnector.DataItem) = New List(Of VELBENO_DataConnector.DataItem)
                    Dim PtDataFieldBack As List(Of VELBENO_DataConnector.DataItem) = New List(Of VELBENO_DataConnector.DataItem)
                    ' Pivot mode replaces the source cells with values read from the pivot
                    ' table. The front field feeds the positive input column and the back
                    ' field the negative input column.
                    If PivotCheck = True Then
                        If PtDataFieldFrontName <> "" Then
                            ' Items are used in the order ReadPivotData returns them, and that
                            ' order becomes the row order on the calc sheet and in the chart.
                            PtDataFieldFront = VELBENO_DataConnector.ReadPivotData(PtShName, PtName, PtDataFieldFrontName, PtGrandTotal, PtSmartSort)
                        End If
                        If PtDataFieldBackName <> "" Then
                            PtDataFieldBack = VELBENO_DataConnector.ReadPivotData(PtShName, PtName, PtDataFieldBackName, PtGrandTotal, PtSmartSort)
                        End If
                        If PtDataFieldFrontName <> "" Then
                            For Each ptdf In PtDataFieldFront
                                ' Only Value goes into the positive list here. The item names are
                                ' collected separately as category labels below.
                                SerieList_POSITIVE.Add(ptdf.Value)
                            Next
                        End If
                        If PtDataFieldBackName <> "" Then
                            For Each ptdf In PtDataFieldBack
                                SerieList_NEGATIVE.Add(ptdf.Value)
                            Next
                        End If

                        ' Category labels come from the front field, or from the back field
                        ' when no front field is given.
                        If PtDataFieldFrontName <> "" Then
                            ' Names, not values, become the category labels. When both fields are
                            ' given, the back field's names are not used.
                            For Each ptdf In PtDataFieldFront
                                SerieList_LABELS.Add(ptdf.Name)
                            Next
                        ElseIf PtDataFieldBackName <> "" Then
                            For Each ptdf In PtDataFieldBack
                                SerieList_LABELS.Add(ptdf.Name)
                            Next
                        End If

                        ' The cell-based totals are replaced by the pivot item counts. The
                        ' axis count is the longer of the two value lists.
                        RefersAmount1 = PtDataFieldFront.Count
                        RefersAmount2 = PtDataFieldBack.Count
                        ' Example: 5 front items and 3 back items give RefersAmount3 = 5, so the 5
                        ' labels taken from the front field fill every axis row.
                        RefersAmount3 = Math.Max(SerieList_POSITIVE.Count, SerieList_NEGATIVE.Count)
                    End If

                    DatafieldOrder_Range = DataFieldOrder.RefersToRange
                    ' Item(1) is the first cell of the order range, and data rows start in the row
                    ' just below it.
                    DatafieldOrder_First = DatafieldOrder_Range.Item(1, Reflection.Missing.Value)
                    ' Data row k of every helper column lives at DataFieldOrderRow + k. Example:
                    ' an order range starting at row 10 puts item 1 in row 11 and item 4 in row
                    ' 14.
                    Dim DataFieldOrderRow As Integer = DatafieldOrder_First.Row
                    ' The last order cell is the insertion anchor. Inserted rows go above it, and
                    ' the Range object moves down with that cell as rows are added.
                    DatafieldOrder_Last = DatafieldOrder_Range.Item(DatafieldOrder_Range.Count, Reflection.Missing.Value)

                    ' Rows needed is the largest of the front, back and axis counts.
                    Dim DataFieldOrderCount_DEF As Integer = Math.Max(RefersAmount3, Math.Max(RefersAmount1, RefersAmount2))
                    ' The first and last cells of the order range are not data rows, so two
                    ' are subtracted. Count counts cells, so this is a row count only while
                    ' the name spans a single column.
                    Dim ReservedRowCount As Integer = DatafieldOrder_Range.Count - 2

                    Dim SerieAxisValues() As Object
                    ' ReDim with upper bound n gives n+1 elements. For RefersAmount2 = 3 the
                    ' axis series gets {0.5, 1.5, 2.5, 3.5}, one more value than there are
                    ' items. These half steps pair with the 0.5 .. RefersAmount1+0.5 scale set
                    ' on the secondary value axis at the end.
                    ReDim SerieAxisValues(RefersAmount2)
                    ' Example: RefersAmount2 = 0 still gives a one-element array holding 0.5.
                    For kk = 0 To RefersAmount2
                        SerieAxisValues(kk) = kk + 0.5
                    Next

                    ' If no series formula contains NameAxisPlot, NumPoints stays 0. The later
                    ' axis restyle uses the same substring test, so it is skipped in that case as
                    ' well.
                    Dim NumPoints As Integer = 0
                    For i = 1 To xlSeriesCollection.Count
                        xlSeries = xlSeriesCollection.Item(i)
                        ' Substring match: a series qualifies if its formula mentions
                        ' NameAxisPlot anywhere.
                        If xlSeries.Formula.Contains(NameAxisPlot) Then
                            xlPoints = xlSeries.Points()
                            ' When fewer rows are needed than the positive name covered, the
                            ' template is the point just past the new last item. Otherwise it
                            ' is the current last point. NumPoints is reused later as the
                            ' lowest axis point index to restyle.
                            If DataFieldOrderCount_DEF < PositiveCount Then
                                ' Example: DataFieldOrderCount_DEF 4 and PositiveCount 6 give
                                ' NumPoints 5, the first axis point past the new last item.
                                NumPoints = DataFieldOrderCount_DEF + 1
                            Else
                                NumPoints = xlPoints.Count
                            End If
                            ' Points.Item throws for index 0 or an index past the end. An axis
                            ' series with no points therefore ends the refresh in the outer Catch.
                            xlPoint = xlPoints.Item(NumPoints)
                            ' The line format is read before Values is replaced on the next
                            ' lines, because assigning new values can change how many points
                            ' the series has. The captured format is reapplied to the added
                            ' axis points after recalculation.
                            ChartAxisColor = xlPoint.Format.Line.ForeColor.RGB
                            ' ChartAxisColor holds the packed RGB integer exactly as read, and it
                            ' is reapplied unchanged later.
                            ChartAxisPattern = xlPoint.Format.Line.DashStyle
                            ChartAxisLineStyle = xlPoint.Format.Line.Style
                            ChartAxisWeight = xlPoint.Format.Line.Weight
                            xlPoint = Nothing
                            xlPoints = Nothing
                            ' Values receives an array constant, so the axis series shows these
                            ' fixed half steps and not cell values.
                            xlSeries.Values = SerieAxisValues
                            ' Only the first series whose formula mentions NameAxisPlot is
                            ' rewritten here and supplies the captured line format.
                            Exit For
                        End If
                        xlSeries = Nothing
                    Next

                    ' The order range has one row before and one after the data rows. Growing
                    ' inserts whole rows above its last row, so names spanning that row
                    ' stretch with it. Shrinking only clears the surplus rows and never
                    ' deletes them, so the reserved block never gets smaller. Example: order
                    ' range rows 10..17 gives 6 data rows (11..16). Needing 9 inserts 3 rows
                    ' at row 17, and data then uses rows 11..19. Needing 4 clears rows 15 and
                    ' 16. EntireRow.Clear wipes every column of those rows, not only the
                    ' helper columns.
                    If DataFieldOrderCount_DEF > ReservedRowCount Then
                        ' The loop variable only counts the inserts. Every insert goes above
                        ' DatafieldOrder_Last, which moves down one row each time while staying on
                        ' the same cell, so the new rows pile up at the bottom of the data block.
                        For InsertRows = DataFieldOrderCount_DEF - ReservedRowCount To 1 Step -1
                            DatafieldOrder_Last.EntireRow.Insert()
                        Next
                    Else
                        ' When the needed count equals ReservedRowCount, this loop does not run,
                        ' and the block is neither grown nor cleared.
                        For DeleteRows = ReservedRowCount - DataFieldOrderCount_DEF To 1 Step -1
                            ' Clear removes values, formulas and formats from those whole rows.
                            ' The rows themselves stay in place inside the order range.
                            DatafieldOrder_Last.Offset(-DeleteRows, 0).EntireRow.Clear()
                        Next
                    End If

                    ' Labels Left /> take it from the picklist
                    Dim LabelsLeft(RefersAmount1 - 1) As String
                    ' The counter runs on across Front1 to Front4, so the first cell of Front2
                    ' lands directly after the last cell of Front1.
                    Dim LabelsLeftIncrease As Integer = 1
                    If Front1 <> "" Then
                        For secSerie = 1 To CellsFront1.Count
                            CurrentCell = RangeFront1.Item(secSerie, Reflection.Missing.Value)
                            DatafieldSelPath_WS = CurrentCell.Worksheet
                            ' Sheet names are wrapped in single quotes with embedded quotes
                            ' doubled. A sheet named It's and cell B4 give 'It''s'!$B$4. Address
                            ' returns the absolute form by default.
                            Dim nameSheet As String = DatafieldSelPath_WS.Name
                            ' Each entry is a sheet-qualified absolute address used inside the
                            ' mirror formulas. Index i-1 holds the i-th cell, counting across
                            ' Front1..Front4 in order.
                            LabelsLeft(LabelsLeftIncrease - 1) = "'" & nameSheet.Replace("'", "''") & "'!" & CurrentCell.Address
                            LabelsLeftIncrease = LabelsLeftIncrease + 1
                            CurrentCell = Nothing
                            DatafieldSelPath_WS = Nothing
                        Next
                    End If
                    If Front2 <> "" Then
                        For secSerie = 1 To CellsFront2.Count
                            CurrentCell = RangeFront2.Item(secSerie, Reflection.Missing.Value)
                            DatafieldSelPath_WS = CurrentCell.Worksheet
                            Dim nameSheet As String = DatafieldSelPath_WS.Name
                            LabelsLeft(LabelsLeftIncrease - 1) = "'" & nameSheet.Replace("'", "''") & "'!" & CurrentCell.Address
                            LabelsLeftIncrease = LabelsLeftIncrease + 1
                            CurrentCell = Nothing
                            DatafieldSelPath_WS = Nothing
                        Next
                    End If
                    If Front3 <> "" Then
                        For secSerie = 1 To CellsFront3.Count
                            CurrentCell = RangeFront3.Item(secSerie, Reflection.Missing.Value)
                            DatafieldSelPath_WS = CurrentCell.Worksheet
                            Dim nameSheet As String = DatafieldSelPath_WS.Name
                            LabelsLeft(LabelsLeftIncrease - 1) = "'" & nameSheet.Replace("'", "''") & "'!" & CurrentCell.Address
                            LabelsLeftIncrease = LabelsLeftIncrease + 1
                            CurrentCell = Nothing
                            DatafieldSelPath_WS = Nothing
                        Next
                    End If
                    If Front4 <> "" Then
                        For secSerie = 1 To CellsFront4.Count
                            CurrentCell = RangeFront4.Item(secSerie, Reflection.Missing.Value)
                            DatafieldSelPath_WS = CurrentCell.Worksheet
                            Dim nameSheet As String = DatafieldSelPath_WS.Name
                            LabelsLeft(LabelsLeftIncrease - 1) = "'" & nameSheet.Replace("'", "''") & "'!" & CurrentCell.Address
                            LabelsLeftIncrease = LabelsLeftIncrease + 1
                            CurrentCell = Nothing
                            DatafieldSelPath_WS = Nothing
                        Next
                    End If

                    ' Labels Right /> take it from the picklist
                    Dim LabelsRight(RefersAmount2 - 1) As String
                    Dim LabelsRightIncrease As Integer = 1
                    If Back1 <> "" Then
                        For secSerie = 1 To CellsBack1.Count
                            CurrentCell = RangeBack1.Item(secSerie, Reflection.Missing.Value)
                            DatafieldSelPath_WS = CurrentCell.Worksheet
                            Dim nameSheet As String = DatafieldSelPath_WS.Name
                            LabelsRight(LabelsRightIncrease - 1) = "'" & nameSheet.Replace("'", "''") & "'!" & CurrentCell.Address
                            LabelsRightIncrease = LabelsRightIncrease + 1
                            CurrentCell = Nothing
                            DatafieldSelPath_WS = Nothing
                        Next
                    End If
                    If Back2 <> "" Then
                        For secSerie = 1 To CellsBack2.Count
                            CurrentCell = RangeBack2.Item(secSerie, Reflection.Missing.Value)
                            DatafieldSelPath_WS = CurrentCell.Worksheet
                            Dim nameSheet As String = DatafieldSelPath_WS.Name
                            LabelsRight(LabelsRightIncrease - 1) = "'" & nameSheet.Replace("'", "''") & "'!" & CurrentCell.Address
                            LabelsRightIncrease = LabelsRightIncrease + 1
                            CurrentCell = Nothing
                            DatafieldSelPath_WS = Nothing
                        Next
                    End If
                    If Back3 <> "" Then
                        For secSerie = 1 To CellsBack3.Count
                            CurrentCell = RangeBack3.Item(secSerie, Reflection.Missing.Value)
                            DatafieldSelPath_WS = CurrentCell.Worksheet
                            Dim nameSheet As String = DatafieldSelPath_WS.Name
                            LabelsRight(LabelsRightIncrease - 1) = "'" & nameSheet.Replace("'", "''") & "'!" & CurrentCell.Address
                            LabelsRightIncrease = LabelsRightIncrease + 1
                            CurrentCell = Nothing
                            DatafieldSelPath_WS = Nothing
                        Next
                    End If
                    If Back4 <> "" Then
                        For secSerie = 1 To CellsBack4.Count
                            CurrentCell = RangeBack4.Item(secSerie, Reflection.Missing.Value)
                            DatafieldSelPath_WS = CurrentCell.Worksheet
                            Dim nameSheet As String = DatafieldSelPath_WS.Name
                            LabelsRight(LabelsRightIncrease - 1) = "'" & nameSheet.Replace("'", "''") & "'!" & CurrentCell.Address
                            LabelsRightIncrease = LabelsRightIncrease + 1
                            CurrentCell = Nothing
                            DatafieldSelPath_WS = Nothing
                        Next
                    End If

                    ' Labels Middle /> take it from the picklist
                    Dim LabelsMiddle(RefersAmount3 - 1) As String
                    Dim LabelsMiddleIncrease As Integer = 1
                    If Axis1 <> "" Then
                        For secSerie = 1 To CellsAxis1.Count
                            CurrentCell = RangeAxis1.Item(secSerie, Reflection.Missing.Value)
                            DatafieldSelPath_WS = CurrentCell.Worksheet
                            Dim nameSheet As String = DatafieldSelPath_WS.Name
                            LabelsMiddle(LabelsMiddleIncrease - 1) = "'" & nameSheet.Replace("'", "''") & "'!" & CurrentCell.Address
                            LabelsMiddleIncrease = LabelsMiddleIncrease + 1
                            CurrentCell = Nothing
                            DatafieldSelPath_WS = Nothing
                        Next
                    End If
                    If Axis2 <> "" Then
                        For secSerie = 1 To CellsAxis2.Count
                            CurrentCell = RangeAxis2.Item(secSerie, Reflection.Missing.Value)
                            DatafieldSelPath_WS = CurrentCell.Worksheet
                            Dim nameSheet As String = DatafieldSelPath_WS.Name
                            LabelsMiddle(LabelsMiddleIncrease - 1) = "'" & nameSheet.Replace("'", "''") & "'!" & CurrentCell.Address
                            LabelsMiddleIncrease = LabelsMiddleIncrease + 1
                            CurrentCell = Nothing
                            DatafieldSelPath_WS = Nothing
                        Next
                    End If
                    If Axis3 <> "" Then
                        For secSerie = 1 To CellsAxis3.Count
                            CurrentCell = RangeAxis3.Item(secSerie, Reflection.Missing.Value)
                            DatafieldSelPath_WS = CurrentCell.Worksheet
                            Dim nameSheet As String = DatafieldSelPath_WS.Name
                            LabelsMiddle(LabelsMiddleIncrease - 1) = "'" & nameSheet.Replace("'", "''") & "'!" & CurrentCell.Address
                            LabelsMiddleIncrease = LabelsMiddleIncrease + 1
                            CurrentCell = Nothing
                            DatafieldSelPath_WS = Nothing
                        Next
                    End If
                    If Axis4 <> "" Then
                        For secSerie = 1 To CellsAxis4.Count
                            CurrentCell = RangeAxis4.Item(secSerie, Reflection.Missing.Value)
                            DatafieldSelPath_WS = CurrentCell.Worksheet
                            Dim nameSheet As String = DatafieldSelPath_WS.Name
                            LabelsMiddle(LabelsMiddleIncrease - 1) = "'" & nameSheet.Replace("'", "''") & "'!" & CurrentCell.Address
                            LabelsMiddleIncrease = LabelsMiddleIncrease + 1
                            CurrentCell = Nothing
                            DatafieldSelPath_WS = Nothing
                        Next
                    End If

                    ' The totals are set again from the pivot lists so the writes below use
                    ' the pivot sizes.
                    If PivotCheck = True Then
                        RefersAmount1 = PtDataFieldFront.Count
                        RefersAmount2 = PtDataFieldBack.Count
                        RefersAmount3 = Math.Max(SerieList_POSITIVE.Count, SerieList_NEGATIVE.Count)

                        ' With no front items, neither the cells nor DataFieldPositiveInput are
                        ' touched, so that name keeps the range it referred to before.
                        If RefersAmount1 <> 0 Then
                            For elem = 1 To RefersAmount1
                                TargetRange = xlWksCalc.Range(ColPositive & (DataFieldOrderRow + elem))
                                ' Pivot values are written as constants, so they only change
                                ' on the next refresh.
                                TargetRange.Value = SerieList_POSITIVE(elem - 1)
                                TargetRange = Nothing
                            Next
                            ' The input name covers exactly the RefersAmount1 cells just written,
                            ' starting at data row 1.
                            DataFieldPositiveInput.RefersTo = xlWksCalc.Range(ColPositive & (DataFieldOrderRow + 1) & ":" & ColPositive & (DataFieldOrderRow + RefersAmount1))
                        End If

                        If RefersAmount2 <> 0 Then
                            For elem = 1 To RefersAmount2
                                TargetRange = xlWksCalc.Range(ColNegative & (DataFieldOrderRow + elem))
                                TargetRange.Value = SerieList_NEGATIVE(elem - 1)
                                TargetRange = Nothing
                            Next
                            DataFieldNegativeInput.RefersTo = xlWksCalc.Range(ColNegative & (DataFieldOrderRow + 1) & ":" & ColNegative & (DataFieldOrderRow + RefersAmount2))
                        End If

                        ' Pivot data gets axis label formulas whenever both axis names exist.
                        ' Whether the axis is shown is decided from PtAxisBool at the end.
                        AxisCheck = DataFieldAxis IsNot Nothing AndAlso DatafieldAxisCheck IsNot Nothing
                        ' Labels are written as constants for rows 1 to RefersAmount3, the longer
                        ' of the two pivot value lists.
                        For elem = 1 To RefersAmount3
                            TargetRange = xlWksCalc.Range(ColLabels & (DataFieldOrderRow + elem))
                            TargetRange.Value = SerieList_LABELS(elem - 1)
                            TargetRange = Nothing
                        Next

                        ' The axis input name may be Nothing when the axis block was off at
                        ' lookup time.
                        If DataFieldAxisInput IsNot Nothing Then
                            ' DataFieldAxisInput covers the same RefersAmount3 rows as the labels
                            ' just written.
                            DataFieldAxisInput.RefersTo = xlWksCalc.Range(ColLabels & (DataFieldOrderRow + 1) & ":" & ColLabels & (DataFieldOrderRow + RefersAmount3))
                        End If
                    Else
                        ' In address mode each row gets a mirror formula pointing at one source
                        ' cell, so after recalculation the calc sheet follows later edits to the
                        ' sources.
                        For elem = 1 To RefersAmount1
                            TargetRange = xlWksCalc.Range(ColPositive & (DataFieldOrderRow + elem))
                            ' Mirrors one source cell. A blank or text source becomes "", so
                            ' the input column only ever carries numbers or "". Example: 5
                            ' gives 5, "abc" gives "", and an empty cell gives "".
                            TargetRange.Formula = "=IF(OR(ISBLANK(" & LabelsLeft(elem - 1) & "),ISTEXT(" & LabelsLeft(elem - 1) & ")),""""," & LabelsLeft(elem - 1) & ")"
                            TargetRange = Nothing
                        Next
                        DataFieldPositiveInput.RefersTo = xlWksCalc.Range(ColPositive & (DataFieldOrderRow + 1) & ":" & ColPositive & (DataFieldOrderRow + RefersAmount1))

                        For elem = 1 To RefersAmount2
                            TargetRange = xlWksCalc.Range(ColNegative & (DataFieldOrderRow + elem))
                            TargetRange.Formula = "=IF(OR(ISBLANK(" & LabelsRight(elem - 1) & "),ISTEXT(" & LabelsRight(elem - 1) & ")),""""," & LabelsRight(elem - 1) & ")"
                            TargetRange = Nothing
                        Next
                        DataFieldNegativeInput.RefersTo = xlWksCalc.Range(ColNegative & (DataFieldOrderRow + 1) & ":" & ColNegative & (DataFieldOrderRow + RefersAmount2))

                        For elem = 1 To RefersAmount3
                            TargetRange = xlWksCalc.Range(ColLabels & (DataFieldOrderRow + elem))
                            TargetRange.Formula = "=IF(OR(ISBLANK(" & LabelsMiddle(elem - 1) & "),ISTEXT(" & LabelsMiddle(elem - 1) & ")),""""," & LabelsMiddle(elem - 1) & ")"
                            TargetRange = Nothing
                        Next

                        If DataFieldAxisInput IsNot Nothing Then
                            DataFieldAxisInput.RefersTo = xlWksCalc.Range(ColLabels & (DataFieldOrderRow + 1) & ":" & ColLabels & (DataFieldOrderRow + RefersAmount3))
                        End If
                    End If

                    ' Positive output
                    For elem = 1 To RefersAmount1
                        ' FirstRef and SecondRef are the same-row input cells, so output row elem
                        ' compares front item elem with back item elem.
                        FirstRef = xlWksCalc.Range(ColPositive & (DataFieldOrderRow + elem))
                        SecondRef = xlWksCalc.Range(ColNegative & (DataFieldOrderRow + elem))
                        TargetRange = xlWksCalc.Range(ColPositiveOut & (DataFieldOrderRow + elem))
                        ' Worked example with positive input F and negative input S. F=7 and
                        ' S=4 give 3 here and "" in the negative output. F=2 and S=5 give ""
                        ' here and -3 in the negative output. F=S gives 0 here, so a zero
                        ' variance counts as positive. A truly blank input (possible only in
                        ' pivot mode, where values are written) becomes NA(), the test value
                        ' falls back to 0, and this cell shows #N/A while the negative cell
                        ' shows "". In formula mode the input cell holds a formula, so ISBLANK
                        ' is false even when it shows "". Then ""-S yields #VALUE!, and both
                        ' output cells show #VALUE!.
                        TargetRange.Formula = "=IF(IF(OR(ISERROR(IF(ISBLANK(" & FirstRef.Address & "),NA()," & FirstRef.Address & ")),ISERROR(IF(ISBLANK(" & SecondRef.Address & "),NA()," & SecondRef.Address & "))),0,IF(ISBLANK(" & FirstRef.Address & "),NA()," & FirstRef.Address & ")-IF(ISBLANK(" & SecondRef.Address & "),NA()," & SecondRef.Address & "))>=0,IF(ISBLANK(" & FirstRef.Address & "),NA()," & FirstRef.Address & ")-IF(ISBLANK(" & SecondRef.Address & "),NA()," & SecondRef.Address & "),"""")"
                        TargetRange = Nothing
                        SecondRef = Nothing
                        FirstRef = Nothing
                    Next
                    ' The chart's positive series reads this name, so it must cover exactly
                    ' the RefersAmount1 output rows.
                    DataFieldPositive.RefersTo = xlWksCalc.Range(ColPositiveOut & (DataFieldOrderRow + 1) & ":" & ColPositiveOut & (DataFieldOrderRow + RefersAmount1))

                    ' Negative output
                    For elem = 1 To RefersAmount2
                        FirstRef = xlWksCalc.Range(ColPositive & (DataFieldOrderRow + elem))
                        SecondRef = xlWksCalc.Range(ColNegative & (DataFieldOrderRow + elem))
                        TargetRange = xlWksCalc.Range(ColNegativeOut & (DataFieldOrderRow + elem))
                        ' Same expression as the positive output with the test flipped to < 0,
                        ' so each row lands in exactly one of the two columns or shows an
                        ' error in both.
                        TargetRange.Formula = "=IF(IF(OR(ISERROR(IF(ISBLANK(" & FirstRef.Address & "),NA()," & FirstRef.Address & ")),ISERROR(IF(ISBLANK(" & SecondRef.Address & "),NA()," & SecondRef.Address & "))),0,IF(ISBLANK(" & FirstRef.Address & "),NA()," & FirstRef.Address & ")-IF(ISBLANK(" & SecondRef.Address & "),NA()," & SecondRef.Address & "))<0,IF(ISBLANK(" & FirstRef.Address & "),NA()," & FirstRef.Address & ")-IF(ISBLANK(" & SecondRef.Address & "),NA()," & SecondRef.Address & "),"""")"
                        TargetRange = Nothing
                        SecondRef = Nothing
                        FirstRef = Nothing
                    Next
                    ' DataFieldNegative covers RefersAmount2 rows, which can differ from the
                    ' positive length.
                    DataFieldNegative.RefersTo = xlWksCalc.Range(ColNegativeOut & (DataFieldOrderRow + 1) & ":" & ColNegativeOut & (DataFieldOrderRow + RefersAmount2))

                    ' In pivot mode AxisCheck was just recomputed from the presence of both axis
                    ' names. In address mode it is still the result of the earlier lookup.
                    If AxisCheck = True Then
                        If PivotCheck = True Then
                            ' Pivot rows carry no user flags, so every axis row is switched
                            ' on.
                            For elem = RefersAmount3 To 1 Step -1
                                PartialColumnRef = xlWksCalc.Range(ColCheck & (DataFieldOrderRow + elem))
                                PartialColumnRef.Value = 1
                                PartialColumnRef = Nothing
                            Next
                            For elem = 1 To RefersAmount3
                                PartialColumnRef = xlWksCalc.Range(ColCheck & (DataFieldOrderRow + elem))
                                FirstRef = xlWksCalc.Range(ColLabels & (DataFieldOrderRow + elem))
                                TargetRange = xlWksCalc.Range(ColAxisOut & (DataFieldOrderRow + elem))
                                ' In pivot mode the labels are plain values in ColLabels, so
                                ' the axis text reads from there. A flag of 0 or a blank flag
                                ' hides the row's label.
                                TargetRange.Formula = "=IF(" & PartialColumnRef.Address & "=0,"""",IF(ISBLANK(" & FirstRef.Address & "),"" ""," & FirstRef.Address & "))"
                                TargetRange = Nothing
                                FirstRef = Nothing
                                PartialColumnRef = Nothing
                            Next
                            ' Both axis names are cut to the same RefersAmount3 rows, so each flag
                            ' stays aligned with its label.
                            DataFieldAxis.RefersTo = xlWksCalc.Range(ColAxisOut & (DataFieldOrderRow + 1) & ":" & ColAxisOut & (DataFieldOrderRow + RefersAmount3))
                            DatafieldAxisCheck.RefersTo = xlWksCalc.Range(ColCheck & (DataFieldOrderRow + 1) & ":" & ColCheck & (DataFieldOrderRow + RefersAmount3))
                        Else
                            ' Rows beyond the old reserved block, and rows whose axis cell was
                            ' cleared, get the check flag 1. Other rows keep whatever flag they
                            ' had. Example: with 6 reserved rows and 9 axis items, rows 7, 8
                            ' and 9 are set.
                            For elem = RefersAmount3 To 1 Step -1
                                PartialColumnRef = xlWksCalc.Range(ColCheck & (DataFieldOrderRow + elem))
                                TargetRange = xlWksCalc.Range(ColAxisOut & (DataFieldOrderRow + elem))
                                ' HasFormula is read for a single cell. Example: a run with 4
                                ' items clears data rows 5 and 6 of a 6-row block. A later run
                                ' with 6 items finds no formula in those axis cells and sets their
                                ' flags to 1, even though they lie inside the reserved block.
                                If elem > ReservedRowCount OrElse Not CBool(TargetRange.HasFormula) Then
                                    PartialColumnRef.Value = 1
                                End If
                                TargetRange = Nothing
                                PartialColumnRef = Nothing
                            Next
                            For elem = 1 To RefersAmount3
                                PartialColumnRef = xlWksCalc.Range(ColCheck & (DataFieldOrderRow + elem))
                                FirstRef = xlWksCalc.Range(ColLabels & (DataFieldOrderRow + elem))
                                TargetRange = xlWksCalc.Range(ColAxisOut & (DataFieldOrderRow + elem))
                                ' This points at the source cell directly, not at the
                                ' ColLabels mirror. The mirror turns text into "", so text
                                ' labels would otherwise be lost. A check cell that is blank
                                ' compares equal to 0 and hides the label. A blank source
                                ' shows a single space.
                                TargetRange.Formula = "=IF(" & PartialColumnRef.Address & "=0,"""",IF(ISBLANK(" & LabelsMiddle(elem - 1) & "),"" ""," & LabelsMiddle(elem - 1) & "))"
                                TargetRange = Nothing
                                FirstRef = Nothing
                                PartialColumnRef = Nothing
                            Next
                            DataFieldAxis.RefersTo = xlWksCalc.Range(ColAxisOut & (DataFieldOrderRow + 1) & ":" & ColAxisOut & (DataFieldOrderRow + RefersAmount3))
                            DatafieldAxisCheck.RefersTo = xlWksCalc.Range(ColCheck & (DataFieldOrderRow + 1) & ":" & ColCheck & (DataFieldOrderRow + RefersAmount3))
                        End If
                    End If

                    ' Label positions
                    For elem = 1 To RefersAmount1
                        ' Sequential positions 1..n, one per positive item.
                        TargetRange = xlWksCalc.Range(ColLabPos & (DataFieldOrderRow + elem))
                        ' Positions are written as constants 1 to n on every refresh, replacing
                        ' whatever those cells held before.
                        TargetRange.Value = elem
                        TargetRange = Nothing
                    Next
                    DataFieldLab1Pos.RefersTo = xlWksCalc.Range(ColLabPos & (DataFieldOrderRow + 1) & ":" & ColLabPos & (DataFieldOrderRow + RefersAmount1))

                    ' Label calculation
                    For elem = 1 To RefersAmount1
                        TargetRange = xlWksCalc.Range(ColLabCalc & (DataFieldOrderRow + elem))
                        ' Example: a positive output of 3 with a negative "" gives 3, and a
                        ' positive "" with a negative -2 gives -2. Only RefersAmount1 rows get
                        ' this formula, so back items past the front count get no label value.
                        FirstRef = xlWksCalc.Range(ColPositiveOut & (DataFieldOrderRow + elem))
                        SecondRef = xlWksCalc.Range(ColNegativeOut & (DataFieldOrderRow + elem))
                        ' Picks the positive output and falls back to the negative output when
                        ' the positive one shows "". An error in the positive cell (#N/A or
                        ' #VALUE! from the output formulas) makes the comparison fail, and
                        ' IFERROR turns the whole label into "".
                        TargetRange.Formula = "=IFERROR(IF(" & FirstRef.Address & "=""""," & SecondRef.Address & "," & FirstRef.Address & "),"""")"
                        SecondRef = Nothing
                        FirstRef = Nothing
                        TargetRange = Nothing
                    Next
                    ' DataLabFrontCalc spans the RefersAmount1 calc rows. The label-value formulas
                    ' below address this column directly rather than through the name.
                    DataLabFrontCalc.RefersTo = xlWksCalc.Range(ColLabCalc & (DataFieldOrderRow + 1) & ":" & ColLabCalc & (DataFieldOrderRow + RefersAmount1))

                    ' Label values positive
                    For elem = 1 To RefersAmount1
                        ' The switch is one fixed cell in the first data row, shared by every
                        ' row and by both label series.
                        FirstRef = xlWksCalc.Range(ColLabSwitch & (DataFieldOrderRow + 1))
                        SecondRef = xlWksCalc.Range(ColLabCalc & (DataFieldOrderRow + elem))
                        ' FullColumnRef spans all RefersAmount1 calc rows for MIN, MAX and the
                        ' total COUNT. PartialColumnRef grows from the first row to the current
                        ' one, so COUNT over it is a running count. At elem 3 it covers data rows
                        ' 1 to 3.
                        FullColumnRef = xlWksCalc.Range(ColLabCalc & (DataFieldOrderRow + 1) & ":" & ColLabCalc & (DataFieldOrderRow + RefersAmount1))
                        PartialColumnRef = xlWksCalc.Range(ColLabCalc & (DataFieldOrderRow + 1) & ":" & ColLabCalc & (DataFieldOrderRow + elem))
                        TargetRange = xlWksCalc.Range(ColLabValPlus & (DataFieldOrderRow + elem))
                        ' Label filter for non-negative values. The single switch cell in the
                        ' first data row picks the rule for every row: 1 every value, 2 only
                        ' the column minimum, 3 only the maximum, 4 minimum or maximum, 5
                        ' every other numeric row counting from the top, 6 first numeric row,
                        ' 7 last numeric row, 8 first or last, 9 none. Any other switch value
                        ' makes CHOOSE return an error. The inner ="" test is needed because
                        ' Excel ranks text above numbers, so "" >= 0 is TRUE. Example for calc
                        ' column {3, "", -2, 5} with switch 5: the running COUNT is 1, 1, 2,
                        ' 3, so 3 and 5 get labels here and -2 (count 2) gets none in either
                        ' series.
                        TargetRange.Formula = "=IF(" & SecondRef.Address & ">=0,IF(" & SecondRef.Address & "="""",NA(),CHOOSE(" & FirstRef.Address & "," & SecondRef.Address & ",IF(" & SecondRef.Address & "=MIN(" & FullColumnRef.Address & ")," & SecondRef.Address & ",NA()),IF(" & SecondRef.Address & "=MAX(" & FullColumnRef.Address & ")," & SecondRef.Address & ",NA()),IF(OR(" & SecondRef.Address & "=MAX(" & FullColumnRef.Address & ")," & SecondRef.Address & "=MIN(" & FullColumnRef.Address & "))," & SecondRef.Address & ",NA()),IF(ISODD(COUNT(" & PartialColumnRef.Address & "))," & SecondRef.Address & ",NA()),IF(COUNT(" & PartialColumnRef.Address & ")=1," & SecondRef.Address & ",NA()),IF(COUNT(" & PartialColumnRef.Address & ")=COUNT(" & FullColumnRef.Address & ")," & SecondRef.Address & ",NA()),IF(OR(COUNT(" & PartialColumnRef.Address & ")=1,COUNT(" & PartialColumnRef.Address & ")=COUNT(" & FullColumnRef.Address & "))," & SecondRef.Address & ",NA()),NA())),NA())"
                        TargetRange = Nothing
                        FirstRef = Nothing
                        SecondRef = Nothing
                        FullColumnRef = Nothing
                        PartialColumnRef = Nothing
                    Next
                    DataFieldLab1Val_PLUS.RefersTo = xlWksCalc.Range(ColLabValPlus & (DataFieldOrderRow + 1) & ":" & ColLabValPlus & (DataFieldOrderRow + RefersAmount1))

                    ' Label values negative
                    For elem = 1 To RefersAmount1
                        FirstRef = xlWksCalc.Range(ColLabSwitch & (DataFieldOrderRow + 1))
                        SecondRef = xlWksCalc.Range(ColLabCalc & (DataFieldOrderRow + elem))
                        FullColumnRef = xlWksCalc.Range(ColLabCalc & (DataFieldOrderRow + 1) & ":" & ColLabCalc & (DataFieldOrderRow + RefersAmount1))
                        PartialColumnRef = xlWksCalc.Range(ColLabCalc & (DataFieldOrderRow + 1) & ":" & ColLabCalc & (DataFieldOrderRow + elem))
                        TargetRange = xlWksCalc.Range(ColLabValMinus & (DataFieldOrderRow + elem))
                        ' Same filter as the positive labels, but only for values below 0.
                        ' Text never passes the < 0 test, so "" rows give NA() here.
                        TargetRange.Formula = "=IF(" & SecondRef.Address & "<0,IF(" & SecondRef.Address & "="""",NA(),CHOOSE(" & FirstRef.Address & "," & SecondRef.Address & ",IF(" & SecondRef.Address & "=MIN(" & FullColumnRef.Address & ")," & SecondRef.Address & ",NA()),IF(" & SecondRef.Address & "=MAX(" & FullColumnRef.Address & ")," & SecondRef.Address & ",NA()),IF(OR(" & SecondRef.Address & "=MAX(" & FullColumnRef.Address & ")," & SecondRef.Address & "=MIN(" & FullColumnRef.Address & "))," & SecondRef.Address & ",NA()),IF(ISODD(COUNT(" & PartialColumnRef.Address & "))," & SecondRef.Address & ",NA()),IF(COUNT(" & PartialColumnRef.Address & ")=1," & SecondRef.Address & ",NA()),IF(COUNT(" & PartialColumnRef.Address & ")=COUNT(" & FullColumnRef.Address & ")," & SecondRef.Address & ",NA()),IF(OR(COUNT(" & PartialColumnRef.Address & ")=1,COUNT(" & PartialColumnRef.Address & ")=COUNT(" & FullColumnRef.Address & "))," & SecondRef.Address & ",NA()),NA())),NA())"
                        TargetRange = Nothing
                        FirstRef = Nothing
                        SecondRef = Nothing
                        FullColumnRef = Nothing
                        PartialColumnRef = Nothing
                    Next
                    DataFieldLab1Val_MINUS.RefersTo = xlWksCalc.Range(ColLabValMinus & (DataFieldOrderRow + 1) & ":" & ColLabValMinus & (DataFieldOrderRow + RefersAmount1))

                    ' Marker
                    HelperRange = MarkerShape.RefersToRange
                    ' HelperRange.Count counts cells, so with a one-column marker name this is its
                    ' last row.
                    FirstRef = HelperRange.Item(HelperRange.Count, Reflection.Missing.Value)
                    ' The last cell of the old marker range is the template. CInt throws on
                    ' non-numeric content, which aborts the refresh. Only the added rows
                    ' PositiveCount+1 .. RefersAmount1 receive it; existing rows keep their
                    ' own marker values.
                    Dim MarkerValue As Integer = CInt(FirstRef.Value)
                    FirstRef = Nothing
                    HelperRange = Nothing
                    ' Rows inserted above have nothing in any column, so every added row needs
                    ' its marker, highlight and border defaults written here.
                    For elem = PositiveCount + 1 To RefersAmount1
                        TargetRange = xlWksCalc.Range(ColMark & (DataFieldOrderRow + elem))
                        ' MarkerValue went through CInt, which rounds halves to even. A template
                        ' of 2.5 writes 2, and 3.5 writes 4.
                        TargetRange.Value = MarkerValue
                        TargetRange = Nothing
                    Next
                    MarkerShape.RefersTo = xlWksCalc.Range(ColMark & (DataFieldOrderRow + 1) & ":" & ColMark & (DataFieldOrderRow + RefersAmount1))

                    ' Highlight positive
                    For elem = PositiveCount + 1 To RefersAmount1
                        ' Example: PositiveCount 5 and RefersAmount1 8 write rows 6, 7 and 8 in
                        ' every positive styling and border column. When RefersAmount1 is 5 or
                        ' less, the loop body never runs.
                        TargetRange = xlWksCalc.Range(ColForeC & (DataFieldOrderRow + elem))
                        ColorCellA = xlWksCalc.Range(ColForeA & (DataFieldOrderRow + elem))
                        ColorCellR = xlWksCalc.Range(ColForeR & (DataFieldOrderRow + elem))
                        ColorCellG = xlWksCalc.Range(ColForeG & (DataFieldOrderRow + elem))
                        ColorCellB = xlWksCalc.Range(ColForeB & (DataFieldOrderRow + elem))
                        ColorCellP = xlWksCalc.Range(ColForeP & (DataFieldOrderRow + elem))
                        ' Added rows get flag 0 and copies of the template colors, pattern,
                        ' border color, dash code and line style. Earlier rows keep their
                        ' individual settings. When the item count did not grow, nothing is
                        ' written and the names below just shrink to RefersAmount1 rows.
                        TargetRange.Value = 0
                        ColorCellA.Value = ChartForeColor.A
                        ColorCellR.Value = ChartForeColor.R
                        ColorCellG.Value = ChartForeColor.G
                        ColorCellB.Value = ChartForeColor.B
                        ' The pattern column receives the raw template value, not the translated
                        ' MsoPatternType, so new rows keep the same code format as the rows above
                        ' them.
                        ColorCellP.Value = DatafieldForeHiliteColorFillP_Cell.Value
                        ColorCellB = Nothing
                        ColorCellG = Nothing
                        ColorCellR = Nothing
                        ColorCellA = Nothing
                        ColorCellP = Nothing
                        TargetRange = Nothing
                        ' The border channels and the two line codes go to the six border columns
                        ' of the same row.
                        TargetRange = xlWksCalc.Range(ColForeBorderA & (DataFieldOrderRow + elem))
                        TargetRange.Value = ForeBorderColor.A
                        TargetRange = Nothing
                        TargetRange = xlWksCalc.Range(ColForeBorderR & (DataFieldOrderRow + elem))
                        TargetRange.Value = ForeBorderColor.R
                        TargetRange = Nothing
                        TargetRange = xlWksCalc.Range(ColForeBorderG & (DataFieldOrderRow + elem))
                        TargetRange.Value = ForeBorderColor.G
                        TargetRange = Nothing
                        TargetRange = xlWksCalc.Range(ColForeBorderB & (DataFieldOrderRow + elem))
                        TargetRange.Value = ForeBorderColor.B
                        TargetRange = Nothing
                        TargetRange = xlWksCalc.Range(ColForeBorderLP & (DataFieldOrderRow + elem))
                        TargetRange.Value = ForeBorderPatternValue
                        TargetRange = Nothing
                        TargetRange = xlWksCalc.Range(ColForeBorderLS & (DataFieldOrderRow + elem))
                        TargetRange.Value = ForeBorderStyleValue
                        TargetRange = Nothing
                    Next
                    ' Every styling name is re-pointed to exactly RefersAmount1 rows so its
                    ' length matches the positive output series.
                    If DataFieldForeHiliteColorFillC IsNot Nothing Then
                        DataFieldForeHiliteColorFillC.RefersTo = xlWksCalc.Range(ColForeC & (DataFieldOrderRow + 1) & ":" & ColForeC & (DataFieldOrderRow + RefersAmount1))
                    End If
                    If DataFieldForeHiliteColorFillA IsNot Nothing Then
                        DataFieldForeHiliteColorFillA.RefersTo = xlWksCalc.Range(ColForeA & (DataFieldOrderRow + 1) & ":" & ColForeA & (DataFieldOrderRow + RefersAmount1))
                    End If
                    If DataFieldForeHiliteColorFillR IsNot Nothing Then
                        DataFieldForeHiliteColorFillR.RefersTo = xlWksCalc.Range(ColForeR & (DataFieldOrderRow + 1) & ":" & ColForeR & (DataFieldOrderRow + RefersAmount1))
                    End If
                    If DataFieldForeHiliteColorFillG IsNot Nothing Then
                        DataFieldForeHiliteColorFillG.RefersTo = xlWksCalc.Range(ColForeG & (DataFieldOrderRow + 1) & ":" & ColForeG & (DataFieldOrderRow + RefersAmount1))
                    End If
                    If DataFieldForeHiliteColorFillB IsNot Nothing Then
                        DataFieldForeHiliteColorFillB.RefersTo = xlWksCalc.Range(ColForeB & (DataFieldOrderRow + 1) & ":" & ColForeB & (DataFieldOrderRow + RefersAmount1))
                    End If
                    If DataFieldForeHiliteColorFillP IsNot Nothing Then
                        DataFieldForeHiliteColorFillP.RefersTo = xlWksCalc.Range(ColForeP & (DataFieldOrderRow + 1) & ":" & ColForeP & (DataFieldOrderRow + RefersAmount1))
                    End If
                    If DataFieldForeBorderLineA IsNot Nothing Then
                        DataFieldForeBorderLineA.RefersTo = xlWksCalc.Range(ColForeBorderA & (DataFieldOrderRow + 1) & ":" & ColForeBorderA & (DataFieldOrderRow + RefersAmount1))
                    End If
                    If DataFieldForeBorderLineR IsNot Nothing Then
                        DataFieldForeBorderLineR.RefersTo = xlWksCalc.Range(ColForeBorderR & (DataFieldOrderRow + 1) & ":" & ColForeBorderR & (DataFieldOrderRow + RefersAmount1))
                    End If
                    If DataFieldForeBorderLineG IsNot Nothing Then
                        DataFieldForeBorderLineG.RefersTo = xlWksCalc.Range(ColForeBorderG & (DataFieldOrderRow + 1) & ":" & ColForeBorderG & (DataFieldOrderRow + RefersAmount1))
                    End If
                    If DataFieldForeBorderLineB IsNot Nothing Then
                        DataFieldForeBorderLineB.RefersTo = xlWksCalc.Range(ColForeBorderB & (DataFieldOrderRow + 1) & ":" & ColForeBorderB & (DataFieldOrderRow + RefersAmount1))
                    End If
                    If DataFieldForeBorderLineLP IsNot Nothing Then
                        DataFieldForeBorderLineLP.RefersTo = xlWksCalc.Range(ColForeBorderLP & (DataFieldOrderRow + 1) & ":" & ColForeBorderLP & (DataFieldOrderRow + RefersAmount1))
                    End If
                    If DataFieldForeBorderLineLS IsNot Nothing Then
                        DataFieldForeBorderLineLS.RefersTo = xlWksCalc.Range(ColForeBorderLS & (DataFieldOrderRow + 1) & ":" & ColForeBorderLS & (DataFieldOrderRow + RefersAmount1))
                    End If

                    ' Highlight negative
                    For elem = NegativeCount + 1 To RefersAmount2
                        TargetRange = xlWksCalc.Range(ColBackC & (DataFieldOrderRow + elem))
                        ColorCellA = xlWksCalc.Range(ColBackA & (DataFieldOrderRow + elem))
                        ColorCellR = xlWksCalc.Range(ColBackR & (DataFieldOrderRow + elem))
                        ColorCellG = xlWksCalc.Range(ColBackG & (DataFieldOrderRow + elem))
                        ColorCellB = xlWksCalc.Range(ColBackB & (DataFieldOrderRow + elem))
                        ColorCellP = xlWksCalc.Range(ColBackP & (DataFieldOrderRow + elem))
                        TargetRange.Value = 0
                        ColorCellA.Value = ChartBackColor.A
                        ColorCellR.Value = ChartBackColor.R
                        ColorCellG.Value = ChartBackColor.G
                        ColorCellB.Value = ChartBackColor.B
                        ColorCellP.Value = DatafieldBackHiliteColorFillP_Cell.Value
                        ColorCellB = Nothing
                        ColorCellG = Nothing
                        ColorCellR = Nothing
                        ColorCellA = Nothing
                        ColorCellP = Nothing
                        TargetRange = Nothing
                        TargetRange = xlWksCalc.Range(ColBackBorderA & (DataFieldOrderRow + elem))
                        TargetRange.Value = BackBorderColor.A
                        TargetRange = Nothing
                        TargetRange = xlWksCalc.Range(ColBackBorderR & (DataFieldOrderRow + elem))
                        TargetRange.Value = BackBorderColor.R
                        TargetRange = Nothing
                        TargetRange = xlWksCalc.Range(ColBackBorderG & (DataFieldOrderRow + elem))
                        TargetRange.Value = BackBorderColor.G
                        TargetRange = Nothing
                        TargetRange = xlWksCalc.Range(ColBackBorderB & (DataFieldOrderRow + elem))
                        TargetRange.Value = BackBorderColor.B
                        TargetRange = Nothing
                        TargetRange = xlWksCalc.Range(ColBackBorderLP & (DataFieldOrderRow + elem))
                        TargetRange.Value = BackBorderPatternValue
                        TargetRange = Nothing
                        TargetRange = xlWksCalc.Range(ColBackBorderLS & (DataFieldOrderRow + elem))
                        TargetRange.Value = BackBorderStyleValue
                        TargetRange = Nothing
                    Next
                    ' Negative styling names follow RefersAmount2, the length of the negative
                    ' output series.
                    If DataFieldBackHiliteColorFillC IsNot Nothing Then
                        DataFieldBackHiliteColorFillC.RefersTo = xlWksCalc.Range(ColBackC & (DataFieldOrderRow + 1) & ":" & ColBackC & (DataFieldOrderRow + RefersAmount2))
                    End If
                    If DataFieldBackHiliteColorFillA IsNot Nothing Then
                        DataFieldBackHiliteColorFillA.RefersTo = xlWksCalc.Range(ColBackA & (DataFieldOrderRow + 1) & ":" & ColBackA & (DataFieldOrderRow + RefersAmount2))
                    End If
                    If DataFieldBackHiliteColorFillR IsNot Nothing Then
                        DataFieldBackHiliteColorFillR.RefersTo = xlWksCalc.Range(ColBackR & (DataFieldOrderRow + 1) & ":" & ColBackR & (DataFieldOrderRow + RefersAmount2))
                    End If
                    If DataFieldBackHiliteColorFillG IsNot Nothing Then
                        DataFieldBackHiliteColorFillG.RefersTo = xlWksCalc.Range(ColBackG & (DataFieldOrderRow + 1) & ":" & ColBackG & (DataFieldOrderRow + RefersAmount2))
                    End If
                    If DataFieldBackHiliteColorFillB IsNot Nothing Then
                        DataFieldBackHiliteColorFillB.RefersTo = xlWksCalc.Range(ColBackB & (DataFieldOrderRow + 1) & ":" & ColBackB & (DataFieldOrderRow + RefersAmount2))
                    End If
                    If DataFieldBackHiliteColorFillP IsNot Nothing Then
                        DataFieldBackHiliteColorFillP.RefersTo = xlWksCalc.Range(ColBackP & (DataFieldOrderRow + 1) & ":" & ColBackP & (DataFieldOrderRow + RefersAmount2))
                    End If
                    If DataFieldBackBorderLineA IsNot Nothing Then
                        DataFieldBackBorderLineA.RefersTo = xlWksCalc.Range(ColBackBorderA & (DataFieldOrderRow + 1) & ":" & ColBackBorderA & (DataFieldOrderRow + RefersAmount2))
                    End If
                    If DataFieldBackBorderLineR IsNot Nothing Then
                        DataFieldBackBorderLineR.RefersTo = xlWksCalc.Range(ColBackBorderR & (DataFieldOrderRow + 1) & ":" & ColBackBorderR & (DataFieldOrderRow + RefersAmount2))
                    End If
                    If DataFieldBackBorderLineG IsNot Nothing Then
                        DataFieldBackBorderLineG.RefersTo = xlWksCalc.Range(ColBackBorderG & (DataFieldOrderRow + 1) & ":" & ColBackBorderG & (DataFieldOrderRow + RefersAmount2))
                    End If
                    If DataFieldBackBorderLineB IsNot Nothing Then
                        DataFieldBackBorderLineB.RefersTo = xlWksCalc.Range(ColBackBorderB & (DataFieldOrderRow + 1) & ":" & ColBackBorderB & (DataFieldOrderRow + RefersAmount2))
                    End If
                    If DataFieldBackBorderLineLP IsNot Nothing Then
                        DataFieldBackBorderLineLP.RefersTo = xlWksCalc.Range(ColBackBorderLP & (DataFieldOrderRow + 1) & ":" & ColBackBorderLP & (DataFieldOrderRow + RefersAmount2))
                    End If
                    If DataFieldBackBorderLineLS IsNot Nothing Then
                        DataFieldBackBorderLineLS.RefersTo = xlWksCalc.Range(ColBackBorderLS & (DataFieldOrderRow + 1) & ":" & ColBackBorderLS & (DataFieldOrderRow + RefersAmount2))
                    End If

                    ' Axis plot
                    For elem = 1 To RefersAmount2 + 1
                        ' One more zero than there are back items, so this range lines up with
                        ' the RefersAmount2+1 values given to the axis series. Example: 3
                        ' items fill 4 cells.
                        TargetRange = xlWksCalc.Range(ColAxisPlot & (DataFieldOrderRow + elem))
                        TargetRange.Value = 0
                        TargetRange = Nothing
                    Next
                    DatafieldAxisPlot.RefersTo = xlWksCalc.Range(ColAxisPlot & (DataFieldOrderRow + 1) & ":" & ColAxisPlot & (DataFieldOrderRow + RefersAmount2 + 1))

                    ' Recalculate after all formulas and names are rewritten, so the output
                    ' and label cells hold current results before points and labels are
                    ' formatted.
                    xlApp1.Calculate()

                    Dim flagVal_pos As Boolean = False
                    Dim flagVal_neg As Boolean = False
                    For i = 1 To xlSeriesCollection.Count
                        xlSeries = xlSeriesCollection.Item(i)

                        ' Contains is a substring test. Any series whose formula mentions a
                        ' longer name that starts with NamePositive, such as NamePositive &
                        ' "_HIGHLIGHT_C", matches here too. The same applies to NameNegative
                        ' below.
                        If xlSeries.Formula.Contains(NamePositive) Then
                            xlPoints = xlSeries.Points()
                            ' The outline weight comes from the last pre-existing point. It is
                            ' read only when new points exist, and only from the first
                            ' matching series, because flagVal_pos stays set for the remaining
                            ' series.
                            If Not flagVal_pos And RefersAmount1 > PositiveCount Then
                                ' This is the last point that existed before the refresh. Its
                                ' outline weight is shared by every new point of this sign.
                                xlPoint = xlPoints.Item(PositiveCount)
                                LineWeightPos = xlPoint.Format.Line.Weight
                                flagVal_pos = True
                                xlPoint = Nothing
                            End If

                            ' Only points added beyond the old count are restyled. Existing
                            ' points keep any per-point formatting already on them. Going from
                            ' the highest index down touches the same points as going up.
                            For pointIndex = RefersAmount1 To PositiveCount + 1 Step -1
                                xlPoint = xlPoints.Item(pointIndex)
                                With xlPoint
                                    ' The fill mode comes from the template pattern cell. 0
                                    ' gives a solid highlight fill, 1 a solid white fill, and
                                    ' any other code a pattern from ChartForeColorPattern on a
                                    ' white background. The outline is applied the same way in
                                    ' all three cases.
                                    Select Case DatafieldForeHiliteColorFillP_Cell.Value
                                        Case 0
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            ' RGB packs red in the low byte, so RGB(255, 0, 0) =
                                            ' 255, the layout Office color properties expect.
                                            ' The alpha stored in the A cells is not applied to
                                            ' the chart here.
                                            .Format.Line.ForeColor.RGB = RGB(ForeBorderColor.R, ForeBorderColor.G, ForeBorderColor.B) ' Line color of the box around to discriminate
                                            .Format.Line.DashStyle = ForeBorderDashStyle 'pattern of the line
                                            .Format.Line.Style = ForeBorderLineStyle ' Single/double line... type
                                            .Format.Line.Weight = CSng(LineWeightPos)
                                            ' The fill is rebuilt from the highlight template's R,
                                            ' G and B, and the outline from the border template's,
                                            ' dropping alpha in both. Example: RGB(0, 128, 255)
                                            ' packs to 16744448.
                                            .Format.Fill.ForeColor.RGB = RGB(ChartForeColor.R, ChartForeColor.G, ChartForeColor.B)
                                            .Format.Fill.Solid()
                                        Case 1
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(ForeBorderColor.R, ForeBorderColor.G, ForeBorderColor.B)
                                            .Format.Line.DashStyle = ForeBorderDashStyle
                                            .Format.Line.Style = ForeBorderLineStyle
                                            .Format.Line.Weight = CSng(LineWeightPos)
                                            ' Pattern code 1 ignores the highlight color and fills
                                            ' the point white, while keeping the colored outline
                                            ' from the border template.
                                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.Solid()
                                        Case Else
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(ForeBorderColor.R, ForeBorderColor.G, ForeBorderColor.B)
                                            .Format.Line.DashStyle = ForeBorderDashStyle
                                            .Format.Line.Style = ForeBorderLineStyle
                                            .Format.Line.Weight = CSng(LineWeightPos)
                                            ' Patterned sets the pattern type first. The two
                                            ' colors are then applied to that pattern, white
                                            ' behind and the highlight color in front.
                                            .Format.Fill.Patterned(ChartForeColorPattern)
                                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.ForeColor.RGB = RGB(ChartForeColor.R, ChartForeColor.G, ChartForeColor.B)
                                    End Select
                                End With
                                xlPoint = Nothing
                            Next
                        End If

                        ' This is a separate If, not ElseIf, so a series whose formula mentions
                        ' both names gets both treatments in turn.
                        If xlSeries.Formula.Contains(NameNegative) Then
                            xlPoints = xlSeries.Points()
                            ' Same template rule as the positive series, using the last
                            ' pre-existing negative point and NegativeCount.
                            If Not flagVal_neg And RefersAmount2 > NegativeCount Then
                                xlPoint = xlPoints.Item(NegativeCount)
                                LineWeightNeg = xlPoint.Format.Line.Weight
                                flagVal_neg = True
                                xlPoint = Nothing
                            End If

                            For pointIndex = RefersAmount2 To NegativeCount + 1 Step -1
                                xlPoint = xlPoints.Item(pointIndex)
                                With xlPoint
                                    ' Same three fill modes as the positive bars, using the
                                    ' negative pattern cell and colors.
                                    Select Case DatafieldBackHiliteColorFillP_Cell.Value
                                        Case 0
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(BackBorderColor.R, BackBorderColor.G, BackBorderColor.B) ' color outline
                                            .Format.Line.DashStyle = BackBorderDashStyle
                                            .Format.Line.Style = BackBorderLineStyle
                                            .Format.Line.Weight = CSng(LineWeightNeg) ' width outline
                                            .Format.Fill.ForeColor.RGB = RGB(ChartBackColor.R, ChartBackColor.G, ChartBackColor.B)
                                            .Format.Fill.Solid()
                                        Case 1
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(BackBorderColor.R, BackBorderColor.G, BackBorderColor.B)
                                            .Format.Line.DashStyle = BackBorderDashStyle
                                            .Format.Line.Style = BackBorderLineStyle
                                            .Format.Line.Weight = CSng(LineWeightNeg)
                                            .Format.Fill.ForeColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.Solid()
                                        Case Else
                                            .Format.Line.Visible = MsoTriState.msoTrue
                                            .Format.Line.ForeColor.RGB = RGB(BackBorderColor.R, BackBorderColor.G, BackBorderColor.B)
                                            .Format.Line.DashStyle = BackBorderDashStyle
                                            .Format.Line.Style = BackBorderLineStyle
                                            .Format.Line.Weight = CSng(LineWeightNeg)
                                            .Format.Fill.Patterned(ChartBackColorPattern)
                                            .Format.Fill.BackColor.RGB = RGB(255, 255, 255)
                                            .Format.Fill.ForeColor.RGB = RGB(ChartBackColor.R, ChartBackColor.G, ChartBackColor.B)
                                    End Select
                                End With
                                xlPoint = Nothing
                            Next
                        End If

                        ' This is also a separate If. A series matching an earlier test is checked
                        ' here too.
                        If xlSeries.Formula.Contains(NameAxisPlot) Then
                            xlPoints = xlSeries.Points()
                            ' Runs only when RefersAmount1+1 >= NumPoints, stepping down.
                            ' Example: NumPoints 5 and RefersAmount1 7 restyle points 8, 7, 6
                            ' and 5 with the line captured before the values were replaced.
                            For pointIndex = RefersAmount1 + 1 To NumPoints Step -1
                                xlPoint = xlPoints.Item(pointIndex)
                                With xlPoint
                                    ' The four saved line properties are reapplied exactly as
                                    ' captured, including the packed RGB integer.
                                    .Format.Line.Weight = ChartAxisWeight
                                    .Format.Line.ForeColor.RGB = ChartAxisColor
                                    .Format.Line.DashStyle = ChartAxisPattern
                                    .Format.Line.Style = ChartAxisLineStyle
                                End With
                            Next
                        End If
                    Next

                    Dim RangeNumberFormat As String
                    ' Each label-value name is checked before use, although the lookups above
                    ' throw on a missing name.
                    If DataFieldLab1Val_PLUS IsNot Nothing Then
                        ' FirstRef is the label range as re-pointed above, RefersAmount1 rows
                        ' long.
                        FirstRef = DataFieldLab1Val_PLUS.RefersToRange
                        ' Item accepts an index past the end of a range. When PositiveCount
                        ' exceeds the new row count, this still reads the cell that many rows
                        ' below the start of the range.
                        FullColumnRef = FirstRef.Item(PositiveCount, Reflection.Missing.Value)
                        RangeNumberFormat = CStr(FullColumnRef.NumberFormat)
                        FullColumnRef = Nothing
                        ' The number format of the template row is copied to every row from
                        ' the template to the new last item. When the item count shrank, the
                        ' loop does not run.
                        For labelRow = PositiveCount To RefersAmount1
                            HelperRange = FirstRef.Item(labelRow, Reflection.Missing.Value)
                            HelperRange.NumberFormat = RangeNumberFormat
                            HelperRange = Nothing
                        Next
                        FirstRef = Nothing
                    End If

                    If DataFieldLab1Val_MINUS IsNot Nothing Then
                        ' The minus label column is sized by RefersAmount1 like the plus column,
                        ' so PositiveCount serves as its template row as well.
                        FirstRef = DataFieldLab1Val_MINUS.RefersToRange
                        FullColumnRef = FirstRef.Item(PositiveCount, Reflection.Missing.Value)
                        RangeNumberFormat = CStr(FullColumnRef.NumberFormat)
                        FullColumnRef = Nothing
                        For labelRow = PositiveCount To RefersAmount1
                            HelperRange = FirstRef.Item(labelRow, Reflection.Missing.Value)
                            HelperRange.NumberFormat = RangeNumberFormat
                            HelperRange = Nothing
                        Next
                        FirstRef = Nothing
                    End If

                    'POINTS LABELS
                    Dim LabelError As Boolean = False
                    ' It is assigned to each relinked label whether or not the font read
                    ' succeeded.
                    Dim labelTransparency As Single = 0
                    Dim DataLabelLimit As Integer
                    Dim formulatext As String
                    ' Any exception in this block stops all remaining label work with only a
                    ' warning. The axis settings and ChangeChartSize after it still run.
                    Try
                        For ichartseries = 1 To xlSeriesCollection.Count
                            xlSeries = xlSeriesCollection.Item(ichartseries)
                            If xlSeries.Formula.Contains(NameLabFrontValPl) Then
                                DataFieldTextLine_DataLabels = xlSeries.DataLabels()
                                ' The template label is the lower of the label count and the
                                ' old positive count. Example: 4 labels and PositiveCount 6
                                ' use label 4.
                                If DataFieldTextLine_DataLabels.Count < PositiveCount Then
                                    DataLabelLimit = DataFieldTextLine_DataLabels.Count
                                Else
                                    DataLabelLimit = PositiveCount
                                End If

                                ' When the series exposes no data label to index, this lookup
                                ' fails, and the warning Catch below takes over for all remaining
                                ' series.
                                DataFieldTextLine_DataLabel = DataFieldTextLine_DataLabels.Item(DataLabelLimit)
                                ' Reading the font can fail. When it does, labels are still
                                ' relinked and positioned, but their font is left alone.
                                Try
                                    fname = DataFieldTextLine_DataLabel.Font.Name
                                    fsize = DataFieldTextLine_DataLabel.Font.Size
                                    fbold = DataFieldTextLine_DataLabel.Font.Bold
                                    fitalic = DataFieldTextLine_DataLabel.Font.Italic
                                    funderline = DataFieldTextLine_DataLabel.Font.Underline
                                    fstrokethrough = DataFieldTextLine_DataLabel.Font.Strikethrough
                                    fcolor = DataFieldTextLine_DataLabel.Font.Color
                                    fposition = DataFieldTextLine_DataLabel.Position
                                    ' Transparency is read through the TextFrame2 font fill,
                                    ' because the older Font object used above has no transparency
                                    ' property.
                                    labelTransparency = DataFieldTextLine_DataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch ex As Exception
                                    LabelError = True
                                End Try
                                DataFieldTextLine_DataLabel = Nothing

                                ' The template label itself is included in the loop. Each
                                ' label i is linked to cell i of the label-value range, so the
                                ' label text follows that cell. The minus series uses the same
                                ' bounds and the positive count as its template as well.
                                For labelIndex = DataLabelLimit To RefersAmount1
                                    DataFieldTextLine_DataLabel = DataFieldTextLine_DataLabels.Item(labelIndex)
                                    ' The range is fetched again for each label. By now the name
                                    ' spans the new RefersAmount1 rows.
                                    TargetRange = DataFieldLab1Val_PLUS.RefersToRange
                                    FirstRef = TargetRange.Item(labelIndex, Reflection.Missing.Value)
                                    formulatext = FirstRef.Address
                                    ' The sheet name goes into the label formula without
                                    ' quotes.
                                    DataFieldTextLine_DataLabel.Formula = "=" & xlWksCalc.Name & "!" & formulatext
                                    DataFieldTextLine_DataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = labelTransparency
                                    DataFieldTextLine_DataLabel.Position = fposition
                                    DataFieldTextLine_DataLabel.ShowCategoryName = True
                                    DataFieldTextLine_DataLabel.ShowValue = False

                                    ' Font values are copied only when every template read
                                    ' succeeded. Position and transparency are set either way.
                                    If Not LabelError Then
                                        With DataFieldTextLine_DataLabel.Font
                                            .Name = fname
                                            .Size = fsize
                                            .Bold = fbold
                                            .Italic = fitalic
                                            .Underline = funderline
                                            .Strikethrough = fstrokethrough
                                            .Color = fcolor
                                        End With
                                    End If

                                    FirstRef = Nothing
                                    TargetRange = Nothing
                                    DataFieldTextLine_DataLabel = Nothing
                                Next
                                DataFieldTextLine_DataLabels = Nothing
                            End If

                            ' The error flag is reset per series so one failed font read does
                            ' not suppress fonts on the next series.
                            LabelError = False

                            ' Labels of the minus series link to DataFieldLab1Val_MINUS cells in
                            ' the same way and with the same bounds as the plus series.
                            If xlSeries.Formula.Contains(NameLabFrontValMn) Then
                                DataFieldTextLine_DataLabels = xlSeries.DataLabels()
                                If DataFieldTextLine_DataLabels.Count < PositiveCount Then
                                    DataLabelLimit = DataFieldTextLine_DataLabels.Count
                                Else
                                    DataLabelLimit = PositiveCount
                                End If

                                DataFieldTextLine_DataLabel = DataFieldTextLine_DataLabels.Item(DataLabelLimit)
                                Try
                                    fname = DataFieldTextLine_DataLabel.Font.Name
                                    fsize = DataFieldTextLine_DataLabel.Font.Size
                                    fbold = DataFieldTextLine_DataLabel.Font.Bold
                                    fitalic = DataFieldTextLine_DataLabel.Font.Italic
                                    funderline = DataFieldTextLine_DataLabel.Font.Underline
                                    fstrokethrough = DataFieldTextLine_DataLabel.Font.Strikethrough
                                    fcolor = DataFieldTextLine_DataLabel.Font.Color
                                    fposition = DataFieldTextLine_DataLabel.Position
                                    labelTransparency = DataFieldTextLine_DataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency
                                Catch ex As Exception
                                    LabelError = True
                                End Try
                                DataFieldTextLine_DataLabel = Nothing

                                For labelIndex = DataLabelLimit To RefersAmount1
                                    DataFieldTextLine_DataLabel = DataFieldTextLine_DataLabels.Item(labelIndex)
                                    TargetRange = DataFieldLab1Val_MINUS.RefersToRange
                                    FirstRef = TargetRange.Item(labelIndex, Reflection.Missing.Value)
                                    formulatext = FirstRef.Address
                                    DataFieldTextLine_DataLabel.Formula = "=" & xlWksCalc.Name & "!" & formulatext
                                    DataFieldTextLine_DataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = labelTransparency
                                    DataFieldTextLine_DataLabel.Position = fposition
                                    DataFieldTextLine_DataLabel.ShowCategoryName = True
                                    DataFieldTextLine_DataLabel.ShowValue = False

                                    If Not LabelError Then
                                        With DataFieldTextLine_DataLabel.Font
                                            .Name = fname
                                            .Size = fsize
                                            .Bold = fbold
                                            .Italic = fitalic
                                            .Underline = funderline
                                            .Strikethrough = fstrokethrough
                                            .Color = fcolor
                                        End With
                                    End If

                                    FirstRef = Nothing
                                    TargetRange = Nothing
                                    DataFieldTextLine_DataLabel = Nothing
                                Next
                                DataFieldTextLine_DataLabels = Nothing
                            End If
                            LabelError = False
                            xlSeries = Nothing
                        Next
                    Catch ex As Exception
                        ' The warning text carries no exception detail.
                        Log.Warn("Warn in label formatting")
                    End Try

                    ' The category axis is made present and fetched here despite the
                    ' variable name.
                    xlCht1.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                    yAxisLeft = xlCht1.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                    ' In pivot mode the caller's flag decides axis visibility, even though
                    ' axis formulas were always written for pivot data above.
                    If PivotCheck Then
                        AxisCheck = PtAxisBool
                    End If
                    If AxisCheck = True Then
                        ' ReversePlotOrder on the category axis plots the first item where the
                        ' axis would otherwise put the last one. When the axis is off, an
                        ' existing category axis is deleted, not hidden.
                        yAxisLeft.TickLabelPosition = Excel.XlTickLabelPosition.xlTickLabelPositionLow
                        xlCht1.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                        yAxisLeft.ReversePlotOrder = True
                    Else
                        If xlCht1.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True Then
                            yAxisLeft.Delete()
                        End If
                    End If
                    ' The variable is reused for the secondary value axis. A chart without one
                    ' makes Axes throw, which ends in the outer Catch before the scale and size
                    ' steps.
                    yAxisLeft = xlCht1.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary)

                    ' The secondary value axis spans 0.5 .. n+0.5, so each item occupies one
                    ' unit centred on 1..n. Example: 4 items give 0.5 .. 4.5, matching the
                    ' half-step values given to the axis series.
                    yAxisLeft.MinimumScale = 0.5
                    ' The upper bound follows the front count, while the axis series holds
                    ' RefersAmount2 + 1 values.
                    yAxisLeft.MaximumScale = RefersAmount1 + 0.5

                    ' Called last, and only when every earlier step of the refresh succeeded. Here
                    ' SizeFrontFloat and SizeBackFloat carry the same correction value.
                    ChangeChartSize(xlCht1, SizeFrontFloat, SizeBackFloat, False, "", 0.0, False, False, "")
                End If
            Catch ex As Exception
                ' Any failure in the refresh is logged here and is not passed to the caller.
                Log.[Error](ex, "Error in VAR VER ABS data source change")
            Finally
                ' Every COM reference taken above is handed to VELBENO_COM.Release, whether
                ' the refresh succeeded or not.
                VELBENO_COM.Release(DatafieldAxisCheck)
                VELBENO_COM.Release(DataFieldTextLine_DataLabel)
                VELBENO_COM.Release(DataFieldTextLine_DataLabels)
                VELBENO_COM.Release(MarkerShape)
                VELBENO_COM.Release(DataLabFrontCalc)
                VELBENO_COM.Release(DatafieldAxisPlot)
                VELBENO_COM.Release(yAxisLeft)
                ' paramChart and xlCht1 hold the same chart, and both are passed to Release.
                VELBENO_COM.Release(paramChart)
                VELBENO_COM.Release(CurrentCell)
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
                VELBENO_COM.Release(RangeAxis4)
                VELBENO_COM.Release(RangeAxis3)
                VELBENO_COM.Release(RangeAxis2)
                VELBENO_COM.Release(RangeAxis1)
                VELBENO_COM.Release(RangeBack4)
                VELBENO_COM.Release(RangeBack3)
                VELBENO_COM.Release(RangeBack2)
                VELBENO_COM.Release(RangeBack1)
                VELBENO_COM.Release(RangeFront4)
                VELBENO_COM.Release(RangeFront3)
                VELBENO_COM.Release(RangeFront2)
                VELBENO_COM.Release(RangeFront1)
                VELBENO_COM.Release(xlSeriesSpare)
                VELBENO_COM.Release(ColorCellP)
                VELBENO_COM.Release(ColorCellA)
                VELBENO_COM.Release(ColorCellR)
                VELBENO_COM.Release(ColorCellG)
                VELBENO_COM.Release(ColorCellB)
                VELBENO_COM.Release(PartialColumnRef)
                VELBENO_COM.Release(FullColumnRef)
                VELBENO_COM.Release(SecondRef)
                VELBENO_COM.Release(FirstRef)
                VELBENO_COM.Release(DatafieldSelPath_WS)
                VELBENO_COM.Release(DatafieldOrder_Last)
                VELBENO_COM.Release(DatafieldOrder_First)
                VELBENO_COM.Release(DatafieldOrder_Range)
                VELBENO_COM.Release(HelperRange)
                VELBENO_COM.Release(TargetRange)
                ' DataFieldAxisInput can still be Nothing here when the axis block was off at
                ' lookup time.
                VELBENO_COM.Release(DataFieldAxisInput)
                VELBENO_COM.Release(DataFieldNegativeInput)
                VELBENO_COM.Release(DataFieldPositiveInput)
                VELBENO_COM.Release(DatafieldForeBorderLineA_Range)
                VELBENO_COM.Release(DatafieldForeBorderLineR_Range)
                VELBENO_COM.Release(DatafieldForeBorderLineG_Range)
                VELBENO_COM.Release(DatafieldForeBorderLineB_Range)
                VELBENO_COM.Release(DatafieldForeBorderLineLP_Range)
                VELBENO_COM.Release(DatafieldForeBorderLineLS_Range)
                VELBENO_COM.Release(DatafieldBackBorderLineA_Range)
                VELBENO_COM.Release(DatafieldBackBorderLineR_Range)
                VELBENO_COM.Release(DatafieldBackBorderLineG_Range)
                VELBENO_COM.Release(DatafieldBackBorderLineB_Range)
                VELBENO_COM.Release(DatafieldBackBorderLineLP_Range)
                VELBENO_COM.Release(DatafieldBackBorderLineLS_Range)
                VELBENO_COM.Release(DatafieldForeBorderLineA_Cell)
                VELBENO_COM.Release(DatafieldForeBorderLineR_Cell)
                VELBENO_COM.Release(DatafieldForeBorderLineG_Cell)
                VELBENO_COM.Release(DatafieldForeBorderLineB_Cell)
                VELBENO_COM.Release(DatafieldForeBorderLineLP_Cell)
                VELBENO_COM.Release(DatafieldForeBorderLineLS_Cell)
                VELBENO_COM.Release(DatafieldBackBorderLineA_Cell)
                VELBENO_COM.Release(DatafieldBackBorderLineR_Cell)
                VELBENO_COM.Release(DatafieldBackBorderLineG_Cell)
                VELBENO_COM.Release(DatafieldBackBorderLineB_Cell)
                VELBENO_COM.Release(DatafieldBackBorderLineLP_Cell)
                VELBENO_COM.Release(DatafieldBackBorderLineLS_Cell)
                VELBENO_COM.Release(DataFieldForeBorderLineA)
                VELBENO_COM.Release(DataFieldForeBorderLineR)
                VELBENO_COM.Release(DataFieldForeBorderLineG)
                VELBENO_COM.Release(DataFieldForeBorderLineB)
                VELBENO_COM.Release(DataFieldForeBorderLineLP)
                VELBENO_COM.Release(DataFieldForeBorderLineLS)
                VELBENO_COM.Release(DataFieldBackBorderLineA)
                VELBENO_COM.Release(DataFieldBackBorderLineR)
                VELBENO_COM.Release(DataFieldBackBorderLineG)
                VELBENO_COM.Release(DataFieldBackBorderLineB)
                VELBENO_COM.Release(DataFieldBackBorderLineLP)
                VELBENO_COM.Release(DataFieldBackBorderLineLS)
                VELBENO_COM.Release(DatafieldBackHiliteColorFillP_Cell)
                VELBENO_COM.Release(DatafieldBackHiliteColorFillB_Cell)
                VELBENO_COM.Release(DatafieldBackHiliteColorFillG_Cell)
                VELBENO_COM.Release(DatafieldBackHiliteColorFillR_Cell)
                VELBENO_COM.Release(DatafieldBackHiliteColorFillA_Cell)
                VELBENO_COM.Release(DatafieldBackHiliteColorFillP_Range)
                VELBENO_COM.Release(DatafieldBackHiliteColorFillB_Range)
                VELBENO_COM.Release(DatafieldBackHiliteColorFillG_Range)
                VELBENO_COM.Release(DatafieldBackHiliteColorFillR_Range)
                VELBENO_COM.Release(DatafieldBackHiliteColorFillA_Range)
                VELBENO_COM.Release(DatafieldForeHiliteColorFillP_Cell)
                VELBENO_COM.Release(DatafieldForeHiliteColorFillB_Cell)
                VELBENO_COM.Release(DatafieldForeHiliteColorFillG_Cell)
                VELBENO_COM.Release(DatafieldForeHiliteColorFillR_Cell)
                VELBENO_COM.Release(DatafieldForeHiliteColorFillA_Cell)
                VELBENO_COM.Release(DatafieldForeHiliteColorFillP_Range)
                VELBENO_COM.Release(DatafieldForeHiliteColorFillB_Range)
                VELBENO_COM.Release(DatafieldForeHiliteColorFillG_Range)
                VELBENO_COM.Release(DatafieldForeHiliteColorFillR_Range)
                VELBENO_COM.Release(DatafieldForeHiliteColorFillA_Range)
                VELBENO_COM.Release(DatafieldNegative_Range)
                VELBENO_COM.Release(DatafieldPositive_Range)
                VELBENO_COM.Release(DataFieldBackHiliteColorFillP)
                VELBENO_COM.Release(DataFieldBackHiliteColorFillB)
                VELBENO_COM.Release(DataFieldBackHiliteColorFillG)
                VELBENO_COM.Release(DataFieldBackHiliteColorFillR)
                VELBENO_COM.Release(DataFieldBackHiliteColorFillA)
                VELBENO_COM.Release(DataFieldBackHiliteColorFillC)
                VELBENO_COM.Release(DataFieldForeColor)
                VELBENO_COM.Release(DataFieldValMinus)
                VELBENO_COM.Release(DataFieldValPlus)
                VELBENO_COM.Release(DataFieldCalcPath)
                VELBENO_COM.Release(DataFieldSelPath)
                VELBENO_COM.Release(DataFieldNegative)
                VELBENO_COM.Release(DataFieldOrder)
                VELBENO_COM.Release(DataFieldForeHiliteColorFillP)
                VELBENO_COM.Release(DataFieldForeHiliteColorFillB)
                VELBENO_COM.Release(DataFieldForeHiliteColorFillG)
                VELBENO_COM.Release(DataFieldForeHiliteColorFillR)
                VELBENO_COM.Release(DataFieldForeHiliteColorFillA)
                VELBENO_COM.Release(DataFieldForeHiliteColorFillC)
                VELBENO_COM.Release(DataFieldScaleMaxEDIT)
                VELBENO_COM.Release(DataFieldScaleMinEDIT)
                VELBENO_COM.Release(DataFieldScaleMax)
                VELBENO_COM.Release(DataFieldScaleMin)
                VELBENO_COM.Release(DataFieldLab1Val_MINUS)
                VELBENO_COM.Release(DataFieldLab1Val_PLUS)
                VELBENO_COM.Release(DataFieldLab1Pos)
                VELBENO_COM.Release(DataFieldLabSwitch)
                VELBENO_COM.Release(DataFieldID)
                VELBENO_COM.Release(DataFieldAxis)
                VELBENO_COM.Release(DataFieldPositive)
                ' The series, point, names and chart-level references come last, after the ranges
                ' and names obtained through them.
                VELBENO_COM.Release(xlSeriesCollection)
                VELBENO_COM.Release(xlSeries)
                VELBENO_COM.Release(xlPoint)
                VELBENO_COM.Release(xlPoints)
                VELBENO_COM.Release(xlNamesCalc)
                VELBENO_COM.Release(xlChtPlot)
                VELBENO_COM.Release(xlChtArea)
                VELBENO_COM.Release(xlShp)
                VELBENO_COM.Release(xlChtShapes)
                VELBENO_COM.Release(xlCht1)
                VELBENO_COM.Release(xlWksCalc)
                VELBENO_COM.Release(CalcWb)
                ' xlWkb1 is the workbook that was active when the refresh started.
                VELBENO_COM.Release(xlWkb1)

                ' Clean runs once, after all the individual releases.
                VELBENO_COM.Clean()
            End Try
        End Using
' Reached both at the normal end and through the GoTo when the chart has no first shape.
lblend:
        ' Logged outside the Using block, so this entry follows the disposal of the performance
        ' helper.
        Log.InfoExtended("END", "RefreshChartDataVARIANCEVERABS")
    End Sub

End Class
