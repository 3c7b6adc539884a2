' Applies the add-in's saved data-label style to the labels of the chart whose chart area or plot
' area is selected in Excel. DefaultFormat takes the name of the first shape inside that chart and
' splits it into a chart type token and a name stem. From the stem, the Series argument and, for
' line charts, the caption passed in, it builds name fragments. It searches the chart's series
' formulas for those fragments to find a main label series and, for some chart types, a second
' label series. It then sets font, glow, position and text-frame options on all of their labels or
' on one point. Errors are logged rather than raised, and object references are handed to
' VELBENO_COM.Release in the Finally block.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Partial Public Class VELBENO_ChartsMisc

    Partial Public Class VELBENO_Labels

#Region "Data labels default format"

        ''' <summary>
        ''' Series picks the label series to style: 1 selects FRONT and any other value selects BACK
        ''' for most types, and 1 to 8 selects the segment for stacked types. Point is 0 to style
        ''' every label of the series, or a 1-based point index to style one label.
        ''' SeriesNameFromCbx is read only for LINE and STEP charts, where it is matched against six
        ''' language captions to get the line number. Nothing is returned, and the caller sees no
        ''' exception because failures are caught and logged.
        ''' </summary>
        Public Shared Sub DefaultFormat(Series As Integer, Point As Integer, Optional SeriesNameFromCbx As String = "")

            Dim mstBaseChartName As String
            Dim strSeriesName As String
            Dim strOutlineName As String

            ' These are workbook defined names, looked up only for stacked chart types; their
            ' ranges supply a per-point font colour and a per-point glow flag.
            Dim MyChartName As Excel.Name
            Dim MyOutlineName As Excel.Name

            ' These are per-point cell references used inside the stacked loops; each is cleared
            ' at the end of a pass.
            Dim CellsAuxiCusLabel As Excel.Range
            Dim CellAuxi As Excel.Range
            Dim FormattedLabel As Excel.Range

            ' Each object variable below starts as Nothing, so it has a defined value when the
            ' Finally block passes it on, even if an early step fails before it was assigned.
            Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim Selection As Object = Nothing
            Dim ActiveWK As Excel.Workbook = Nothing
            Dim ExcelNames As Excel.Names = Nothing
            Dim MyName As Excel.Name = Nothing
            Dim PlotArea As Excel.PlotArea = Nothing
            Dim ChartArea As Excel.ChartArea = Nothing
            Dim ChartShapes As Excel.Shapes = Nothing
            Dim MyShape As Excel.Shape = Nothing
            Dim MyChart As Excel.Chart = Nothing
            Dim MySeriesCollection As Excel.SeriesCollection = Nothing
            Dim MySerieTemp As Excel.Series = Nothing
            Dim MySerieData As Excel.Series = Nothing
            Dim MySerieCustomLabel As Excel.Series = Nothing

            Dim MyDLabels As Excel.DataLabels = Nothing
            Dim MyDCustomLabels As Excel.DataLabels = Nothing
            Dim MyLabel As Excel.DataLabel = Nothing

            Try
                ' Only a selected chart area or plot area leads to any formatting; any other
                ' selection falls through the If below and the method does nothing.
                Selection = xlApp.Selection
                ActiveWK = xlApp.ActiveWorkbook
                ' Names is read for every chart, though only the stacked branches look names up in
                ' it; the collection belongs to the active workbook, so the names must exist
                ' there.
                ExcelNames = ActiveWK.Names

                ' TypeName returns the COM class name of the selection, which separates a chart
                ' area or plot area from cells, shapes or other chart elements.
                If TypeName(Selection) = "ChartArea" Or TypeName(Selection) = "PlotArea" Then

                    If TypeName(Selection) = "ChartArea" Then
                        ChartArea = Selection
                        ' Both ChartArea and PlotArea have the Chart as their Parent, so either
                        ' selection leads to the same chart.
                        MyChart = ChartArea.Parent
                    Else
                        PlotArea = Selection
                        MyChart = PlotArea.Parent
                    End If

                    ' These Shapes are the ones embedded inside the chart, not the worksheet's
                    ' shapes; the first of them carries the name parsed below. The series
                    ' collection is read once and searched by every chart type branch.
                    ChartShapes = MyChart.Shapes
                    MySeriesCollection = MyChart.SeriesCollection()

                    ' Only the first embedded shape is examined; if the chart holds no shapes,
                    ' Shapes.Item(1) raises and the Catch block logs it.
                    If ChartShapes.Item(1) Is Nothing = False Then

                        MyShape = ChartShapes.Item(1)

                        mstBaseChartName = MyShape.Name

                        ' intIndexInicio is the index of the second underscore. For a name such as
                        ' X_Y_COLUMN#1E the underscores are at 1 and 3 and '#' is at 10, so
                        ' intIndexInicio is 3 and intLargo is 10 - 3 - 1 = 6.
                        Dim intIndexInicio As Integer = MyShape.Name.IndexOf("_", MyShape.Name.IndexOf("_") + 1)
                        Dim intIndexFinal As Integer = MyShape.Name.IndexOf("#")
                        Dim intLargo As Integer = intIndexFinal - intIndexInicio - 1

                        ' Mid is 1-based, so intIndexInicio + 2 points at the first character
                        ' after the second underscore; in the example, Mid(name, 5, 6) returns
                        ' COLUMN. If the name has no '#', intIndexFinal is -1, intLargo is
                        ' negative and Mid raises, which ends in the Catch block.
                        Dim mstTipoGrafico As String = Mid(MyShape.Name, intIndexInicio + 2, intLargo)
                        ' Left keeps intIndexFinal + 2 characters, which ends one past the '#',
                        ' and Right keeps that last character; in the example this is 1.
                        Dim mstIDioma As String = Right(Left(MyShape.Name, intIndexFinal + 2), 1)
                        ' The stem is everything before '#', with VELBENO_Language.PrefixCht
                        ' replaced by VELBENO_Language.Prefix; every fragment searched below
                        ' starts with it, for example X_Y_COLUMN when neither prefix occurs.
                        Dim mstFirstPartName As String = Replace(Left(MyShape.Name, intIndexFinal), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        ' Both names are cleared so that branches which set only strSeriesName
                        ' leave strOutlineName empty.
                        strSeriesName = ""
                        strOutlineName = ""

                        ' Style settings are read once here. mblnOutline decides the glow for
                        ' every type, but for stacked types a per-point cell flag then overrides
                        ' it inside the loops.
                        Dim mblnOutline As Boolean = My.Settings.StyleActiveDataLabelsOutlineCheck
                        Dim mdblOutlineRadius As Double = My.Settings.StyleActiveDataLabelsOutlineRadius
                        ' This is a System.Drawing.Color; its R, G and B bytes are repacked with
                        ' RGB wherever the glow colour is set.
                        Dim myColor As Color = My.Settings.StyleActiveDataLabelsOutlineColor
                        Dim FontDLabelsColor As Color = My.Settings.StyleActiveFontDLabelsColor

                        Dim strFontColorName As String
                        Dim strFontOutlineName As String

                        ' Each branch builds the fragments for its chart type and scans the
                        ' collection. A series matches when its Formula text contains the
                        ' fragment, so the test is a substring match on the SERIES formula, which
                        ' names the ranges the series plots.
                        Select Case mstTipoGrafico

                            ' For these types two series are sought. The one whose formula holds
                            ' the _PL fragment gets the main labels, and the one holding _MN gets
                            ' the labels on the opposite side further down.
                            Case "COLUMN", "BAR", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER"
                                If Series = 1 Then
                                    strSeriesName = mstFirstPartName & "_LAB_FRONT_VAL_PL"
                                    strOutlineName = mstFirstPartName & "_LAB_FRONT_VAL_MN"
                                    ' The scan runs from the last series to the first, so when
                                    ' several series contain the same fragment, the lowest-indexed
                                    ' one is the one left assigned.
                                    For intSerie As Integer = MySeriesCollection.Count To 1 Step -1
                                        MySerieTemp = MySeriesCollection.Item(intSerie)
                                        If MySerieTemp.Formula.Contains(strSeriesName) Then MySerieData = MySerieTemp
                                        If MySerieTemp.Formula.Contains(strOutlineName) Then MySerieCustomLabel = MySerieTemp
                                        ' When a match was stored in this pass, MySerieData or
                                        ' MySerieCustomLabel holds the same reference as
                                        ' MySerieTemp, so the IsNot checks keep it from being
                                        ' released. Non-matching series are released at once, and
                                        ' MySerieTemp is then cleared so Finally does not release
                                        ' it again.
                                        If MySerieTemp IsNot MySerieData AndAlso MySerieTemp IsNot MySerieCustomLabel Then VELBENO_COM.Release(MySerieTemp)
                                        MySerieTemp = Nothing
                                    Next
                                Else
                                    ' Example: with the stem X_Y_BAR and Series = 2, the fragments
                                    ' are X_Y_BAR_LAB_BACK_VAL_PL and X_Y_BAR_LAB_BACK_VAL_MN.
                                    strSeriesName = mstFirstPartName & "_LAB_BACK_VAL_PL"
                                    strOutlineName = mstFirstPartName & "_LAB_BACK_VAL_MN"
                                    For intSerie As Integer = MySeriesCollection.Count To 1 Step -1
                                        MySerieTemp = MySeriesCollection.Item(intSerie)
                                        If MySerieTemp.Formula.Contains(strSeriesName) Then MySerieData = MySerieTemp
                                        If MySerieTemp.Formula.Contains(strOutlineName) Then MySerieCustomLabel = MySerieTemp
                                        If MySerieTemp IsNot MySerieData AndAlso MySerieTemp IsNot MySerieCustomLabel Then VELBENO_COM.Release(MySerieTemp)
                                        MySerieTemp = Nothing
                                    Next
                                End If

                            Case "LINE", "STEP"
                                ' The caller's caption is mapped to its line number, 1 to 6, by
                                ' comparing it with the six language captions. If no caption
                                ' equals SeriesNameFromCbx, FirstOrDefault returns the default
                                ' pair, whose Key is 0, so the fragments become
                                ' stem_LAB_DATA_0_VAL_PL and stem_LAB_DATA_0_VAL_MN.
                                Dim mintLineName As Integer = New Dictionary(Of Integer, String) From {
                                        {1, VELBENO_Language.TPSeriesLineName1},
                                        {2, VELBENO_Language.TPSeriesLineName2},
                                        {3, VELBENO_Language.TPSeriesLineName3},
                                        {4, VELBENO_Language.TPSeriesLineName4},
                                        {5, VELBENO_Language.TPSeriesLineName5},
                                        {6, VELBENO_Language.TPSeriesLineName6}
                                        }.FirstOrDefault(Function(p) p.Value = SeriesNameFromCbx).Key

                                ' Example: a caption equal to TPSeriesLineName3 with the stem
                                ' X_Y_LINE gives X_Y_LINE_LAB_DATA_3_VAL_PL and
                                ' X_Y_LINE_LAB_DATA_3_VAL_MN.
                                strSeriesName = mstFirstPartName & "_LAB_DATA_" & mintLineName & "_VAL_PL"
                                strOutlineName = mstFirstPartName & "_LAB_DATA_" & mintLineName & "_VAL_MN"
                                For intSerie As Integer = MySeriesCollection.Count To 1 Step -1
                                    MySerieTemp = MySeriesCollection.Item(intSerie)
                                    If MySerieTemp.Formula.Contains(strSeriesName) Then MySerieData = MySerieTemp
                                    If MySerieTemp.Formula.Contains(strOutlineName) Then MySerieCustomLabel = MySerieTemp
                                    If MySerieTemp IsNot MySerieData AndAlso MySerieTemp IsNot MySerieCustomLabel Then VELBENO_COM.Release(MySerieTemp)
                                    MySerieTemp = Nothing
                                Next

                            ' Only one series is looked up here, so MySerieCustomLabel stays
                            ' Nothing and the second formatting block below is skipped. Because
                            ' Contains matches substrings, any formula holding a longer name that
                            ' starts with stem_LAB_FRONT_VAL also matches.
                            Case "FOOTHOR", "FOOTVER"
                                If Series = 1 Then
                                    strSeriesName = mstFirstPartName & "_LAB_FRONT_VAL"
                                    For intSerie As Integer = MySeriesCollection.Count To 1 Step -1
                                        MySerieTemp = MySeriesCollection.Item(intSerie)
                                        If MySerieTemp.Formula.Contains(strSeriesName) Then MySerieData = MySerieTemp
                                        If MySerieTemp IsNot MySerieData AndAlso MySerieTemp IsNot MySerieCustomLabel Then VELBENO_COM.Release(MySerieTemp)
                                        MySerieTemp = Nothing
                                    Next
                                Else
                                    ' Example: the stem X_Y_FOOTVER with Series = 2 gives
                                    ' X_Y_FOOTVER_LAB_BACK_VAL.
                                    strSeriesName = mstFirstPartName & "_LAB_BACK_VAL"
                                    For intSerie As Integer = MySeriesCollection.Count To 1 Step -1
                                        MySerieTemp = MySeriesCollection.Item(intSerie)
                                        If MySerieTemp.Formula.Contains(strSeriesName) Then MySerieData = MySerieTemp
                                        If MySerieTemp IsNot MySerieData AndAlso MySerieTemp IsNot MySerieCustomLabel Then VELBENO_COM.Release(MySerieTemp)
                                        MySerieTemp = Nothing
                                    Next
                                End If

                            ' TORNADO also uses a single series: Series = 1 looks for the
                            ' _DATA_LAB_MNPOS fragment, and any other value looks for
                            ' _DATA_LAB_PLPOS.
                            Case "TORNADO"
                                If Series = 1 Then
                                    strSeriesName = mstFirstPartName & "_DATA_LAB_MNPOS"
                                    For intSerie As Integer = MySeriesCollection.Count To 1 Step -1
                                        MySerieTemp = MySeriesCollection.Item(intSerie)
                                        If MySerieTemp.Formula.Contains(strSeriesName) Then MySerieData = MySerieTemp
                                        If MySerieTemp IsNot MySerieData AndAlso MySerieTemp IsNot MySerieCustomLabel Then VELBENO_COM.Release(MySerieTemp)
                                        MySerieTemp = Nothing
                                    Next
                                Else
                                    ' Example: the stem X_Y_TORNADO with Series = 2 gives
                                    ' X_Y_TORNADO_DATA_LAB_PLPOS.
                                    strSeriesName = mstFirstPartName & "_DATA_LAB_PLPOS"
                                    For intSerie As Integer = MySeriesCollection.Count To 1 Step -1
                                        MySerieTemp = MySeriesCollection.Item(intSerie)
                                        If MySerieTemp.Formula.Contains(strSeriesName) Then MySerieData = MySerieTemp
                                        If MySerieTemp IsNot MySerieData AndAlso MySerieTemp IsNot MySerieCustomLabel Then VELBENO_COM.Release(MySerieTemp)
                                        MySerieTemp = Nothing
                                    Next
                                End If

                            ' For stacked types, Series is the segment number from 1 to 8. Besides
                            ' the label series fragment, two workbook names are built from the
                            ' FRONT stem. For Series = 3 and the stem X_Y_STACKEDHORSTD, they are
                            ' X_Y_STACKEDHORSTD_DATA_FRONT3_FONTCOLOR3 and
                            ' X_Y_STACKEDHORSTD_DATA_FRONT3_FONTOUTLINE3.
                            Case "STACKEDHORSTD", "STACKEDVERSTD"
                                Select Case Series

                                    Case 1
                                        strSeriesName = mstFirstPartName & "_DATA_LAB_POS1"
                                        strOutlineName = mstFirstPartName & "_DATA_FRONT1"
                                        strFontColorName = strOutlineName & "_FONTCOLOR1"
                                        ' Names.Item raises when the name does not exist. The
                                        ' lookup happens before the series scan, so a missing name
                                        ' ends the method in the Catch block before any label is
                                        ' touched.
                                        MyChartName = ExcelNames.Item(strFontColorName)
                                        strFontOutlineName = strOutlineName & "_FONTOUTLINE1"
                                        MyOutlineName = ExcelNames.Item(strFontOutlineName)

                                    Case 2
                                        strSeriesName = mstFirstPartName & "_DATA_LAB_POS2"
                                        strOutlineName = mstFirstPartName & "_DATA_FRONT2"
                                        strFontColorName = strOutlineName & "_FONTCOLOR2"
                                        MyChartName = ExcelNames.Item(strFontColorName)
                                        strFontOutlineName = strOutlineName & "_FONTOUTLINE2"
                                        MyOutlineName = ExcelNames.Item(strFontOutlineName)

                                    Case 3
                                        strSeriesName = mstFirstPartName & "_DATA_LAB_POS3"
                                        strOutlineName = mstFirstPartName & "_DATA_FRONT3"
                                        strFontColorName = strOutlineName & "_FONTCOLOR3"
                                        MyChartName = ExcelNames.Item(strFontColorName)
                                        strFontOutlineName = strOutlineName & "_FONTOUTLINE3"
                                        MyOutlineName = ExcelNames.Item(strFontOutlineName)

                                    Case 4
                                        strSeriesName = mstFirstPartName & "_DATA_LAB_POS4"
                                        strOutlineName = mstFirstPartName & "_DATA_FRONT4"
                                        strFontColorName = strOutlineName & "_FONTCOLOR4"
                                        MyChartName = ExcelNames.Item(strFontColorName)
                                        strFontOutlineName = strOutlineName & "_FONTOUTLINE4"
                                        MyOutlineName = ExcelNames.Item(strFontOutlineName)

                                    Case 5
                                        strSeriesName = mstFirstPartName & "_DATA_LAB_POS5"
                                        strOutlineName = mstFirstPartName & "_DATA_FRONT5"
                                        strFontColorName = strOutlineName & "_FONTCOLOR5"
                                        MyChartName = ExcelNames.Item(strFontColorName)
                                        strFontOutlineName = strOutlineName & "_FONTOUTLINE5"
                                        MyOutlineName = ExcelNames.Item(strFontOutlineName)

                                    Case 6
                                        strSeriesName = mstFirstPartName & "_DATA_LAB_POS6"
                                        strOutlineName = mstFirstPartName & "_DATA_FRONT6"
                                        strFontColorName = strOutlineName & "_FONTCOLOR6"
                                        MyChartName = ExcelNames.Item(strFontColorName)
                                        strFontOutlineName = strOutlineName & "_FONTOUTLINE6"
                                        MyOutlineName = ExcelNames.Item(strFontOutlineName)

                                    Case 7
                                        strSeriesName = mstFirstPartName & "_DATA_LAB_POS7"
                                        strOutlineName = mstFirstPartName & "_DATA_FRONT7"
                                        strFontColorName = strOutlineName & "_FONTCOLOR7"
                                        MyChartName = ExcelNames.Item(strFontColorName)
                                        strFontOutlineName = strOutlineName & "_FONTOUTLINE7"
                                        MyOutlineName = ExcelNames.Item(strFontOutlineName)

                                    Case 8
                                        strSeriesName = mstFirstPartName & "_DATA_LAB_POS8"
                                        strOutlineName = mstFirstPartName & "_DATA_FRONT8"
                                        strFontColorName = strOutlineName & "_FONTCOLOR8"
                                        MyChartName = ExcelNames.Item(strFontColorName)
                                        strFontOutlineName = strOutlineName & "_FONTOUTLINE8"
                                        MyOutlineName = ExcelNames.Item(strFontOutlineName)

                                End Select

                                ' One scan serves all eight segments, since the fragment already
                                ' carries the segment number; only strSeriesName is searched on
                                ' this path.
                                For intSerie As Integer = MySeriesCollection.Count To 1 Step -1
                                    MySerieTemp = MySeriesCollection.Item(intSerie)
                                    If MySerieTemp.Formula.Contains(strSeriesName) Then MySerieData = MySerieTemp
                                    If MySerieTemp IsNot MySerieData AndAlso MySerieTemp IsNot MySerieCustomLabel Then VELBENO_COM.Release(MySerieTemp)
                                    MySerieTemp = Nothing
                                Next

                        End Select

                        ' Formatting happens only when a matching series was found and it already
                        ' shows data labels; labels are never switched on here.
                        If IsNothing(MySerieData) = False Then

                            If MySerieData.HasDataLabels Then

                                MyDLabels = MySerieData.DataLabels()

                                ' Point = 0 formats the whole DataLabels collection; any other
                                ' value formats only that label, with the same steps applied to a
                                ' single DataLabel.
                                If Point = 0 Then

                                    With MyDLabels

                                        ' Font attributes come from the saved System.Drawing.Font
                                        ' setting, and its Strikeout property is mapped onto
                                        ' Excel's Strikethrough.
                                        .Font.Name = My.Settings.StyleActiveFontDLabelsFont.Name
                                        .Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                                        .Font.Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                                        .Font.Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                                        .Font.Underline = My.Settings.StyleActiveFontDLabelsFont.Underline
                                        .Font.Strikethrough = My.Settings.StyleActiveFontDLabelsFont.Strikeout
                                        ' For stacked types, this series-wide colour is
                                        ' overwritten label by label inside the loop below.
                                        .Font.Color = My.Settings.StyleActiveFontDLabelsColor

                                        ' The outline is drawn as a glow: fully opaque
                                        ' (Transparency 0), with the saved radius and colour. RGB
                                        ' packs the channels as R + G*256 + B*65536, so pure red
                                        ' (255, 0, 0) becomes 255. When the setting is off, any
                                        ' existing glow is left as it is.
                                        If mblnOutline = True Then
                                            With .Format.TextFrame2.TextRange.Font.Glow
                                                .Color.RGB = RGB(myColor.R, myColor.G, myColor.B)
                                                .Transparency = 0
                                                .Radius = mdblOutlineRadius
                                            End With
                                        End If

                                        ' Main labels go Above for COLUMN, LINE, STEP, FOOTHOR and
                                        ' the listed HOR and area types, Right for BAR, TORNADO,
                                        ' FOOTVER and the listed VER types, and Center for stacked
                                        ' types.
                                        Select Case mstTipoGrafico

                                            Case "COLUMN", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR", "LINE", "STEP", "FOOTHOR"
                                                .Position = Excel.XlDataLabelPosition.xlLabelPositionAbove

                                            Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO"
                                                .Position = Excel.XlDataLabelPosition.xlLabelPositionRight

                                            ' Stacked labels are centred on their segments and
                                            ' then styled one by one from the worksheet. The i-th
                                            ' cell of the FONTCOLOR name gives the i-th label its
                                            ' colour, and the i-th cell of the FONTOUTLINE name
                                            ' decides its glow.
                                            Case "STACKEDHORSTD", "STACKEDVERSTD" 'And UpperData(Series) <= 0
                                                .Position = Excel.XlDataLabelPosition.xlLabelPositionCenter
                                                For intLabel As Integer = 1 To MyDLabels.Count
                                                    MyLabel = MyDLabels.Item(intLabel)
                                                    ' RefersToRange is read again on each pass and
                                                    ' dropped at the end of the pass; reading it raises
                                                    ' if the name does not refer to a range.
                                                    CellsAuxiCusLabel = MyChartName.RefersToRange
                                                    FormattedLabel = MyOutlineName.RefersToRange
                                                    CellAuxi = CellsAuxiCusLabel.Item(intLabel)
                                                    ' FromOle reads the low byte of the cell's number as
                                                    ' red, so a cell value of 255 gives red and 16711680
                                                    ' gives blue.
                                                    MyLabel.Font.Color = ColorTranslator.FromOle(CellAuxi.Value())
                                                    CellAuxi = Nothing
                                                    CellAuxi = FormattedLabel.Item(intLabel)
                                                    ' A flag of exactly 1 applies the saved glow to this
                                                    ' label. Any other value sets the radius to 0, which
                                                    ' removes the glow even when the series-wide outline
                                                    ' setting applied one above.
                                                    If CellAuxi.Value() = 1 Then
                                                        With MyLabel.Format.TextFrame2.TextRange.Font.Glow
                                                            .Color.RGB = RGB(myColor.R, myColor.G, myColor.B)
                                                            .Transparency = 0
                                                            .Radius = mdblOutlineRadius
                                                        End With
                                                    Else
                                                        MyLabel.Format.TextFrame2.TextRange.Font.Glow.Radius = 0
                                                    End If
                                                    CellAuxi = Nothing
                                                    CellsAuxiCusLabel = Nothing
                                                    FormattedLabel = Nothing
                                                    MyLabel = Nothing
                                                Next
                                        End Select

                                        ' After positioning, every type gets these settings: the
                                        ' text stays on one line, the label box grows to fit the
                                        ' text, and its background fill is hidden.
                                        .Format.TextFrame2.WordWrap = MsoTriState.msoFalse
                                        .Format.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeShapeToFitText
                                        .Format.Fill.Visible = MsoTriState.msoFalse
                                    End With
                                Else

                                    ' Item takes a 1-based point index; an index beyond the label
                                    ' count raises and is logged by the Catch block.
                                    MyLabel = MyDLabels.Item(Point)

                                    With MyLabel

                                        .Font.Name = My.Settings.StyleActiveFontDLabelsFont.Name
                                        .Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                                        .Font.Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                                        .Font.Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                                        .Font.Underline = My.Settings.StyleActiveFontDLabelsFont.Underline
                                        .Font.Strikethrough = My.Settings.StyleActiveFontDLabelsFont.Strikeout
                                        ' For a single stacked point, this colour is replaced by
                                        ' the worksheet colour further down.
                                        .Font.Color = My.Settings.StyleActiveFontDLabelsColor

                                        ' This is the same outline rule as for the whole series,
                                        ' applied to one label only, so neighbouring labels keep
                                        ' their current glow.
                                        If mblnOutline = True Then
                                            With .Format.TextFrame2.TextRange.Font.Glow
                                                .Color.RGB = RGB(myColor.R, myColor.G, myColor.B)
                                                .Transparency = 0
                                                .Radius = mdblOutlineRadius
                                            End With
                                        End If

                                        Select Case mstTipoGrafico

                                            Case "COLUMN", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR", "LINE", "STEP", "FOOTHOR"
                                                .Position = Excel.XlDataLabelPosition.xlLabelPositionAbove

                                            Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO"
                                                .Position = Excel.XlDataLabelPosition.xlLabelPositionRight

                                            Case "STACKEDHORSTD", "STACKEDVERSTD" 'And UpperData(Series) <= 0
                                                .Position = Excel.XlDataLabelPosition.xlLabelPositionCenter
                                                ' The loop runs exactly once, with intLabel = Point.
                                                ' The With target stays the label taken above even
                                                ' though MyLabel is reassigned inside; both refer to
                                                ' item Point of the same collection, so that point's
                                                ' cell colour and glow flag are applied to it.
                                                For intLabel As Integer = Point To Point
                                                    MyLabel = MyDLabels.Item(intLabel)
                                                    CellsAuxiCusLabel = MyChartName.RefersToRange
                                                    FormattedLabel = MyOutlineName.RefersToRange
                                                    CellAuxi = CellsAuxiCusLabel.Item(intLabel)
                                                    .Font.Color = ColorTranslator.FromOle(CellAuxi.Value())
                                                    CellAuxi = Nothing
                                                    CellAuxi = FormattedLabel.Item(intLabel)
                                                    ' This is the same flag rule as in the series-wide
                                                    ' loop: 1 turns the glow on for this point, and
                                                    ' anything else sets the radius to 0.
                                                    If CellAuxi.Value() = 1 Then
                                                        With .Format.TextFrame2.TextRange.Font.Glow
                                                            .Color.RGB = RGB(myColor.R, myColor.G, myColor.B)
                                                            .Transparency = 0
                                                            .Radius = mdblOutlineRadius
                                                        End With
                                                    Else
                                                        .Format.TextFrame2.TextRange.Font.Glow.Radius = 0
                                                    End If
                                                    CellAuxi = Nothing
                                                    CellsAuxiCusLabel = Nothing
                                                    FormattedLabel = Nothing
                                                    MyLabel = Nothing
                                                Next
                                        End Select

                                        ' These settings run on the With target after the loop, so
                                        ' they apply to the label taken from
                                        ' MyDLabels.Item(Point).
                                        .Format.TextFrame2.WordWrap = MsoTriState.msoFalse
                                        .Format.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeShapeToFitText
                                        .Format.Fill.Visible = MsoTriState.msoFalse

                                    End With

                                    MyLabel = Nothing

                                End If

                            End If
                        End If

                        ' This second label series is found only by branches that search for an
                        ' _MN fragment. It receives the same font and glow settings as the main
                        ' series, but mirrored positions.
                        If IsNothing(MySerieCustomLabel) = False Then

                            ' As for the main series, labels that are switched off are not turned
                            ' on; the method then simply reaches Finally.
                            If MySerieCustomLabel.HasDataLabels Then

                                MyDCustomLabels = MySerieCustomLabel.DataLabels()

                                If Point = 0 Then

                                    With MyDCustomLabels

                                        .Font.Name = My.Settings.StyleActiveFontDLabelsFont.Name
                                        .Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                                        .Font.Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                                        .Font.Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                                        .Font.Underline = My.Settings.StyleActiveFontDLabelsFont.Underline
                                        .Font.Strikethrough = My.Settings.StyleActiveFontDLabelsFont.Strikeout
                                        .Font.Color = My.Settings.StyleActiveFontDLabelsColor

                                        If mblnOutline = True Then
                                            With .Format.TextFrame2.TextRange.Font.Glow
                                                .Color.RGB = RGB(myColor.R, myColor.G, myColor.B)
                                                .Transparency = 0
                                                .Radius = mdblOutlineRadius
                                            End With
                                        End If

                                        Select Case mstTipoGrafico

                                            ' Below and Left are the opposite sides of the Above
                                            ' and Right used for the main series, so the two label
                                            ' sets sit on opposite sides of their points.
                                            Case "COLUMN", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR", "LINE", "STEP", "FOOTHOR"
                                                .Position = Excel.XlDataLabelPosition.xlLabelPositionBelow

                                            Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO"
                                                .Position = Excel.XlDataLabelPosition.xlLabelPositionLeft

                                            Case "STACKEDHORSTD", "STACKEDVERSTD" 'And UpperData(Series) <= 0
                                                .Position = Excel.XlDataLabelPosition.xlLabelPositionCenter
                                                For intLabel As Integer = 1 To MyDLabels.Count
                                                    MyLabel = MyDLabels.Item(intLabel)
                                                    CellsAuxiCusLabel = MyChartName.RefersToRange
                                                    FormattedLabel = MyOutlineName.RefersToRange
                                                    CellAuxi = CellsAuxiCusLabel.Item(intLabel)
                                                    .Font.Color = ColorTranslator.FromOle(CellAuxi.Value())
                                                    CellAuxi = Nothing
                                                    CellAuxi = FormattedLabel.Item(intLabel)
                                                    If CellAuxi.Value() = 1 Then
                                                        With .Format.TextFrame2.TextRange.Font.Glow
                                                            .Color.RGB = RGB(myColor.R, myColor.G, myColor.B)
                                                            .Transparency = 0
                                                            .Radius = mdblOutlineRadius
                                                        End With
                                                    Else
                                                        .Format.TextFrame2.TextRange.Font.Glow.Radius = 0
                                                    End If
                                                    CellAuxi = Nothing
                                                    CellsAuxiCusLabel = Nothing
                                                    FormattedLabel = Nothing
                                                    MyLabel = Nothing
                                                Next
                                        End Select

                                        .Format.TextFrame2.WordWrap = MsoTriState.msoFalse
                                        .Format.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeShapeToFitText
                                        .Format.Fill.Visible = MsoTriState.msoFalse
                                    End With
                                Else

                                    ' Point is taken as the same 1-based index in this series, so
                                    ' this series must have at least that many labels or Item
                                    ' raises.
                                    MyLabel = MyDCustomLabels.Item(Point)

                                    With MyLabel

                                        .Font.Name = My.Settings.StyleActiveFontDLabelsFont.Name
                                        .Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                                        .Font.Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                                        .Font.Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                                        .Font.Underline = My.Settings.StyleActiveFontDLabelsFont.Underline
                                        .Font.Strikethrough = My.Settings.StyleActiveFontDLabelsFont.Strikeout
                                        .Font.Color = My.Settings.StyleActiveFontDLabelsColor

                                        If mblnOutline = True Then
                                            With .Format.TextFrame2.TextRange.Font.Glow
                                                .Color.RGB = RGB(myColor.R, myColor.G, myColor.B)
                                                .Transparency = 0
                                                .Radius = mdblOutlineRadius
                                            End With
                                        End If

                                        Select Case mstTipoGrafico

                                            Case "COLUMN", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR", "LINE", "STEP", "FOOTHOR"
                                                ' The single-point path uses the same mirrored
                                                ' positions as the series-wide path above it.
                                                .Position = Excel.XlDataLabelPosition.xlLabelPositionBelow

                                            Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO"
                                                .Position = Excel.XlDataLabelPosition.xlLabelPositionLeft

                                            Case "STACKEDHORSTD", "STACKEDVERSTD" 'And UpperData(Series) <= 0
                                                .Position = Excel.XlDataLabelPosition.xlLabelPositionCenter
                                                For intLabel As Integer = 1 To MyDLabels.Count
                                                    MyLabel = MyDLabels.Item(intLabel)
                                                    CellsAuxiCusLabel = MyChartName.RefersToRange
                                                    FormattedLabel = MyOutlineName.RefersToRange
                                                    CellAuxi = CellsAuxiCusLabel.Item(intLabel)
                                                    .Font.Color = ColorTranslator.FromOle(CellAuxi.Value())
                                                    CellAuxi = Nothing
                                                    CellAuxi = FormattedLabel.Item(intLabel)
                                                    If CellAuxi.Value() = 1 Then
                                                        With .Format.TextFrame2.TextRange.Font.Glow
                                                            .Color.RGB = RGB(myColor.R, myColor.G, myColor.B)
                                                            .Transparency = 0
                                                            .Radius = mdblOutlineRadius
                                                        End With
                                                    Else
                                                        .Format.TextFrame2.TextRange.Font.Glow.Radius = 0
                                                    End If
                                                    CellAuxi = Nothing
                                                    CellsAuxiCusLabel = Nothing
                                                    FormattedLabel = Nothing
                                                    MyLabel = Nothing
                                                Next
                                        End Select

                                        .Format.TextFrame2.WordWrap = MsoTriState.msoFalse
                                        .Format.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeShapeToFitText
                                        .Format.Fill.Visible = MsoTriState.msoFalse

                                    End With

                                    MyLabel = Nothing

                                End If
                            End If
                        End If

                    End If

                End If

            Catch ex As Exception
                ' Any failure is logged with this message and swallowed, including a missing
                ' defined name, an unexpected shape name or a bad point index. Formatting applied
                ' before the failure stays in place.
                Log.Error(ex, "Error during data label default format change.")
            Finally
                ' This runs on success and on error alike. Every COM reference taken above is
                ' handed to VELBENO_COM.Release, with child objects before their parents, so that
                ' Excel is not kept alive by leftover references.
                VELBENO_COM.Release(MyOutlineName)
                VELBENO_COM.Release(MyChartName)
                VELBENO_COM.Release(FormattedLabel)
                VELBENO_COM.Release(CellsAuxiCusLabel)
                VELBENO_COM.Release(CellAuxi)
                VELBENO_COM.Release(MyLabel)
                VELBENO_COM.Release(MyDCustomLabels)
                VELBENO_COM.Release(MyDLabels)
                VELBENO_COM.Release(MySerieCustomLabel)
                VELBENO_COM.Release(MySerieData)
                ' MySerieTemp is normally Nothing here; it is still set only when an error struck
                ' inside a series scan between fetching it and clearing it.
                VELBENO_COM.Release(MySerieTemp)
                VELBENO_COM.Release(MySeriesCollection)
                VELBENO_COM.Release(MyChart)
                VELBENO_COM.Release(MyShape)
                VELBENO_COM.Release(ChartShapes)
                VELBENO_COM.Release(ChartArea)
                VELBENO_COM.Release(PlotArea)
                VELBENO_COM.Release(MyName)
                VELBENO_COM.Release(ExcelNames)
                VELBENO_COM.Release(ActiveWK)
                VELBENO_COM.Release(Selection)
            End Try
        End Sub
#End Region

    End Class

End Class
