' Toggles a highlight border on chart data labels and selects groups of charts on the active
' worksheet, all through Excel COM interop. LabelHighlight starts from the current selection and
' parses the name of the chart's first embedded shape to get the chart kind and a label base name.
' It then finds label series whose formulas contain that base name plus a suffix chosen by chart
' kind, and switches the border of their labels on or off. Select_All_Charts and
' Select_All_Charts_SpecificScalingGroup walk the active sheet's chart objects and keep those
' whose first embedded shape carries the chart prefix (and, for the second, a matching alternative
' text). They then select the kept charts together as one shape range. Each method logs its own
' errors and hands the COM references it holds to VELBENO_COM.Release in a Finally block.
Imports Microsoft.Office.Interop
Imports ObroVik.XL

Imports System.Runtime.InteropServices
Imports ObroVik.MSO
Imports System.IO.Compression
Imports System.Windows.Forms
Imports System.Reflection
Imports System.Linq
Imports Microsoft.Office.Core

''' <summary>
''' calculation, functions in ribbon bar
''' </summary>
''' <remarks></remarks>
Partial Public Class VELBENO_ChartsMisc

    Partial Public Class VELBENO_Labels

        ''' <summary>
        ''' activate/deactivate leading lines on datalabels 
        ''' </summary>
        ''' <param name="Series">Series seq.to be slected-default 1</param>
        ''' <param name="Point">Point seq.to be slected-default 0 for all</param>
        ''' <remarks></remarks>
        Public Shared Sub LabelHighlight(Optional ByVal Series As Integer = 1, Optional ByVal Point As Integer = 0, Optional ByVal SeriesNameFromCbx As String = "")


            ' The parameters steer the search. Series picks front (1) or back (any other value)
            ' labels for column-like charts, the MNPOS or PLPOS side for TORNADO, and stack
            ' position 1 to 8 for stacked charts. SeriesNameFromCbx is read only for LINE and
            ' STEP. Point 0 toggles every label of a found series; any other value toggles only
            ' the label with that index.
            Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
            Dim Selection As Object = Nothing
            Dim PlotArea As Excel.PlotArea = Nothing
            Dim chartArea As Excel.ChartArea = Nothing
            Dim chartShapes As Excel.Shapes = Nothing
            Dim chartShape As Excel.Shape = Nothing

            Dim xlChart As Excel.Chart = Nothing
            Dim Series1 As Excel.Series = Nothing
            Dim xlSeriesCol As Excel.SeriesCollection = Nothing
            Dim LabelSeries As Excel.Series = Nothing
            ' myLabelSeriesPrior holds the positive (or only) label series found and
            ' myLabelSeriesAfter the negative one. Either stays Nothing when no series matches,
            ' and the toggle blocks further down then skip it.
            Dim myLabelSeriesPrior As Excel.Series = Nothing
            Dim myLabelSeriesAfter As Excel.Series = Nothing
            Dim myLabelSeries As Excel.Series = Nothing


            Dim myDataLabelsCol As Excel.DataLabels = Nothing
            Dim myDataLabel As Excel.DataLabel = Nothing

            ' Any failure is only logged in the Catch. For example, a first shape name without "#"
            ' gives IndexOf = -1, so the Mid length and the Left count become negative and the
            ' string functions throw.
            Try
                Selection = xlApp.Selection

                ' Only a selected chart area or plot area is handled; for any other selection the
                ' method ends without changing anything.
                If TypeName(Selection) = "ChartArea" Or TypeName(Selection) = "PlotArea" Then

                    If TypeName(Selection) = "ChartArea" Then
                        chartArea = CType(Selection, Excel.ChartArea)
                        ' Both kinds of area have the chart as Parent, so either selection leads
                        ' to the same chart.
                        xlChart = DirectCast(chartArea.Parent, Excel.Chart)
                    Else
                        PlotArea = CType(Selection, Excel.PlotArea)
                        xlChart = DirectCast(PlotArea.Parent, Excel.Chart)
                    End If

                    chartShapes = xlChart.Shapes

                    ' Missing.Value leaves out the Index argument, so the whole series collection
                    ' is returned instead of a single series.
                    xlSeriesCol = xlChart.SeriesCollection(Missing.Value)

                    ' The name of the first embedded shape inside the chart carries the naming
                    ' scheme that every lookup below depends on.
                    If chartShapes.Item(1) Is Nothing = False Then

                        chartShape = chartShapes.Item(1)

                        Dim PosName01 = chartShape.Name
                        Dim ClPosName01 As Integer
                        Dim ClPosName02 As Integer
                        Dim clPosName03 As Integer
                        Dim NameOfChartShape01 As String
                        Dim NameOfChartShape02 As String
                        ' ClPosName01 is the index of the second "_" and ClPosName02 that of "#".
                        ' For a name such as "X_Y_COLUMN#1" these are 3 and 10.
                        ClPosName01 = chartShape.Name.IndexOf("_", chartShape.Name.IndexOf("_") + 1)
                        ClPosName02 = chartShape.Name.IndexOf("#")


                        ' Number of characters between the second "_" and "#": 10 - 3 - 1 = 6 for
                        ' the example above.
                        clPosName03 = ClPosName02 - ClPosName01 - 1

                        ' Mid is 1-based, so start ClPosName01 + 2 is the first character after
                        ' the second "_". The example yields "COLUMN", the chart kind the Select
                        ' Case dispatches on.
                        NameOfChartShape01 = Mid(chartShape.Name, ClPosName01 + 2, clPosName03)
                        NameOfChartShape02 = Right(Left(chartShape.Name, ClPosName02 + 2), 1)

                        Dim LabelPosName As String

                        ' The label base name is everything before "#" ("X_Y_COLUMN" in the
                        ' example), with the chart prefix replaced by the general prefix. This is
                        ' the text searched for in the label series formulas.
                        LabelPosName = Replace(Microsoft.VisualBasic.Left(chartShape.Name, ClPosName02), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                        ' Each branch scans the series from last to first and overwrites on every
                        ' match, so when several series match, the one with the lowest index wins.
                        ' A chart kind not listed here leaves both label series Nothing, and no
                        ' label is changed.
                        Select Case NameOfChartShape01

                            Case "COLUMN", "BAR", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER"
                                'Front
                                For i = xlSeriesCol.Count To 1 Step -1
                                    LabelSeries = xlSeriesCol.Item(i)
                                    ' Series 1 selects the front labels; any other value selects
                                    ' the back labels.
                                    If Series = 1 Then
                                        ' The _PL series is kept as the positive labels and the
                                        ' _MN series as the negative ones. Both can be found in
                                        ' one pass and are toggled separately later.
                                        If LabelSeries.Formula.Contains(LabelPosName & "_LAB_FRONT_VAL_PL") Then
                                            myLabelSeriesPrior = LabelSeries 'Positive
                                        End If
                                        If LabelSeries.Formula.Contains(LabelPosName & "_LAB_FRONT_VAL_MN") Then
                                            myLabelSeriesAfter = LabelSeries 'Negative
                                        End If
                                    Else
                                        'Back
                                        If LabelSeries.Formula.Contains(LabelPosName & "_LAB_BACK_VAL_PL") Then
                                            myLabelSeriesPrior = LabelSeries 'Positive
                                        End If
                                        If LabelSeries.Formula.Contains(LabelPosName & "_LAB_BACK_VAL_MN") Then
                                            myLabelSeriesAfter = LabelSeries 'Negative
                                        End If

                                    End If

                                Next
                            Case "LINE", "STEP"

                                ' Maps the six localised line series names to the numbers 1 to 6
                                ' that appear in the label series names.
                                Dim Labels As New Dictionary(Of Integer, String) From {
        {1, VELBENO_Language.TPSeriesLineName1},
        {2, VELBENO_Language.TPSeriesLineName2},
        {3, VELBENO_Language.TPSeriesLineName3},
        {4, VELBENO_Language.TPSeriesLineName4},
        {5, VELBENO_Language.TPSeriesLineName5},
        {6, VELBENO_Language.TPSeriesLineName6}
    }
                                ' For example, the third name gives 3 and the search text
                                ' "..._LAB_DATA_3_VAL_PL". If SeriesNameFromCbx matches none of
                                ' the six names, FirstOrDefault returns a default pair whose Key
                                ' is 0, so "_LAB_DATA_0_VAL_PL" and "_LAB_DATA_0_VAL_MN" are
                                ' searched instead.
                                Dim Result As Integer = Labels.FirstOrDefault(Function(kvp) kvp.Value = SeriesNameFromCbx).Key

                                For i = xlSeriesCol.Count To 1 Step -1

                                    LabelSeries = xlSeriesCol.Item(i)

                                    ' Series is not consulted in this branch; only the combo box
                                    ' name decides which line's labels are found.
                                    If LabelSeries.Formula.Contains(LabelPosName & "_LAB_DATA_" & Result & "_VAL_PL") Then
                                        myLabelSeriesPrior = LabelSeries 'Positive
                                    End If

                                    If LabelSeries.Formula.Contains(LabelPosName & "_LAB_DATA_" & Result & "_VAL_MN") Then
                                        myLabelSeriesAfter = LabelSeries 'Negative
                                    End If

                                    LabelSeries = Nothing

                                Next
                            Case "FOOTHOR", "FOOTVER"
                                ' Only one label series is used for these kinds. "_LAB_FRONT_VAL"
                                ' is also contained in longer names such as "_LAB_FRONT_VAL_PL",
                                ' so any series whose formula includes it matches.
                                For i = xlSeriesCol.Count To 1 Step -1
                                    LabelSeries = xlSeriesCol.Item(i)

                                    If Series = 1 Then
                                        If LabelSeries.Formula.Contains(LabelPosName & "_LAB_FRONT_VAL") Then
                                            myLabelSeriesPrior = LabelSeries
                                        End If
                                    Else
                                        If LabelSeries.Formula.Contains(LabelPosName & "_LAB_BACK_VAL") Then
                                            myLabelSeriesPrior = LabelSeries
                                        End If
                                    End If

                                Next
                            Case "TORNADO"
                                For i = xlSeriesCol.Count To 1 Step -1
                                    LabelSeries = xlSeriesCol.Item(i)

                                    ' Series 1 picks the MNPOS label series and any other value
                                    ' the PLPOS one; in both cases the result goes into
                                    ' myLabelSeriesPrior.
                                    If Series = 1 Then
                                        If LabelSeries.Formula.Contains(LabelPosName & "_DATA_LAB_MNPOS") Then
                                            myLabelSeriesPrior = LabelSeries
                                        End If
                                    Else
                                        If LabelSeries.Formula.Contains(LabelPosName & "_DATA_LAB_PLPOS") Then
                                            myLabelSeriesPrior = LabelSeries
                                        End If
                                    End If

                                Next
                            Case "STACKEDHORSTD", "STACKEDVERSTD"
                                For i = xlSeriesCol.Count To 1 Step -1

                                    LabelSeries = xlSeriesCol.Item(i)

                                    ' A Series value from 1 to 8 selects the label series for that
                                    ' stack position. A value outside 1 to 8 matches nothing and
                                    ' leaves the chart unchanged.
                                    Select Case Series
                                        Case 1
                                            If LabelSeries.Formula.Contains(LabelPosName & "_DATA_LAB_POS1") Then
                                                myLabelSeriesPrior = LabelSeries
                                            End If
                                        Case 2
                                            If LabelSeries.Formula.Contains(LabelPosName & "_DATA_LAB_POS2") Then
                                                myLabelSeriesPrior = LabelSeries
                                            End If
                                        Case 3
                                            If LabelSeries.Formula.Contains(LabelPosName & "_DATA_LAB_POS3") Then
                                                myLabelSeriesPrior = LabelSeries
                                            End If
                                        Case 4
                                            If LabelSeries.Formula.Contains(LabelPosName & "_DATA_LAB_POS4") Then
                                                myLabelSeriesPrior = LabelSeries
                                            End If
                                        Case 5
                                            If LabelSeries.Formula.Contains(LabelPosName & "_DATA_LAB_POS5") Then
                                                myLabelSeriesPrior = LabelSeries
                                            End If
                                        Case 6
                                            If LabelSeries.Formula.Contains(LabelPosName & "_DATA_LAB_POS6") Then
                                                myLabelSeriesPrior = LabelSeries
                                            End If
                                        Case 7
                                            If LabelSeries.Formula.Contains(LabelPosName & "_DATA_LAB_POS7") Then
                                                myLabelSeriesPrior = LabelSeries
                                            End If
                                        Case 8
                                            If LabelSeries.Formula.Contains(LabelPosName & "_DATA_LAB_POS8") Then
                                                myLabelSeriesPrior = LabelSeries
                                            End If
                                    End Select


                                Next
                        End Select

                        ' VB's RGB packs the colour as R + G*256 + B*65536, the same encoding that
                        ' ForeColor.RGB returns. This lets the two values be compared directly to
                        ' detect a label that already has the highlight.
                        Dim myColor As Integer = RGB(My.Settings.StyleActiveHighlightColor.R, My.Settings.StyleActiveHighlightColor.G, My.Settings.StyleActiveHighlightColor.B)
                        ' wasInactive becomes True when the reference label already has a visible
                        ' border in the highlight colour; a True value then triggers removal
                        ' instead of application.
                        Dim wasInactive As Boolean = False
                        If IsNothing(myLabelSeriesPrior) = False Then
                            If myLabelSeriesPrior.HasDataLabels = True Then

                                myDataLabelsCol = myLabelSeriesPrior.DataLabels(Missing.Value)

                                ' With Point 0, the first label's state decides for the whole
                                ' series. All labels then end up either highlighted or without a
                                ' border, even if they were mixed before.
                                If Point = 0 Then
                                    myDataLabel = myDataLabelsCol.Item(1)

                                    ' VB's And evaluates both sides. A border that is visible but
                                    ' in another colour counts as not highlighted, so it is
                                    ' recoloured rather than hidden.
                                    If myDataLabel.Format.Line.Visible = MsoTriState.msoTrue And myDataLabel.Format.Line.ForeColor.RGB = myColor Then wasInactive = True Else wasInactive = False

                                    myDataLabel = Nothing

                                    For i = 1 To myDataLabelsCol.Count
                                        myDataLabel = myDataLabelsCol.Item(i)
                                        If wasInactive Then
                                            myDataLabel.Format.Line.Visible = MsoTriState.msoFalse
                                        Else
                                            With myDataLabel.Format.Line
                                                ' The highlight is a 1.5 pt single line in the
                                                ' configured colour, and it is made visible after
                                                ' its look is set.
                                                .Weight = 1.5
                                                .Style = MsoLineStyle.msoLineSingle
                                                .ForeColor.RGB = myColor
                                                .Visible = MsoTriState.msoTrue
                                            End With
                                        End If
                                        myDataLabel = Nothing
                                    Next

                                Else
                                    ' A non-zero Point is passed straight to DataLabels.Item and
                                    ' toggles only that label; the other labels of the series keep
                                    ' their borders.
                                    myDataLabel = myDataLabelsCol.Item(Point)

                                    ' Same test as for Point 0, but it acts on this one label: a
                                    ' present highlight is hidden, and anything else gets the
                                    ' highlight.
                                    If myDataLabel.Format.Line.Visible = MsoTriState.msoTrue And myDataLabel.Format.Line.ForeColor.RGB = myColor Then
                                        myDataLabel.Format.Line.Visible = MsoTriState.msoFalse
                                    Else
                                        With myDataLabel.Format.Line
                                            .Weight = 1.5
                                            .Style = MsoLineStyle.msoLineSingle
                                            .ForeColor.RGB = myColor
                                            .Visible = MsoTriState.msoTrue
                                        End With
                                    End If

                                    myDataLabel = Nothing

                                End If
                            End If
                        End If

                        ' The negative label series is toggled the same way but judged by its own
                        ' first label. Its state can therefore differ from the positive series
                        ' afterwards.
                        If IsNothing(myLabelSeriesAfter) = False Then
                            If myLabelSeriesAfter.HasDataLabels = True Then
                                myDataLabelsCol = myLabelSeriesAfter.DataLabels(Missing.Value)

                                If Point = 0 Then
                                    myDataLabel = myDataLabelsCol.Item(1)

                                    ' wasInactive is reassigned here, so the value computed for
                                    ' the positive series does not carry over.
                                    If myDataLabel.Format.Line.Visible = MsoTriState.msoTrue And myDataLabel.Format.Line.ForeColor.RGB = myColor Then wasInactive = True Else wasInactive = False

                                    myDataLabel = Nothing

                                    For i = 1 To myDataLabelsCol.Count
                                        myDataLabel = myDataLabelsCol.Item(i)
                                        If wasInactive Then
                                            myDataLabel.Format.Line.Visible = MsoTriState.msoFalse
                                        Else
                                            With myDataLabel.Format.Line
                                                .Weight = 1.5
                                                .Style = MsoLineStyle.msoLineSingle
                                                .ForeColor.RGB = myColor
                                                .Visible = MsoTriState.msoTrue
                                            End With
                                        End If
                                        myDataLabel = Nothing
                                    Next

                                Else
                                    ' Same single-label toggle as for the positive series, using
                                    ' the same Point index.
                                    myDataLabel = myDataLabelsCol.Item(Point)

                                    If myDataLabel.Format.Line.Visible = MsoTriState.msoTrue And myDataLabel.Format.Line.ForeColor.RGB = myColor Then
                                        myDataLabel.Format.Line.Visible = MsoTriState.msoFalse
                                    Else
                                        With myDataLabel.Format.Line
                                            .Weight = 1.5
                                            .Style = MsoLineStyle.msoLineSingle
                                            .ForeColor.RGB = myColor
                                            .Visible = MsoTriState.msoTrue
                                        End With
                                    End If

                                    myDataLabel = Nothing

                                End If
                            End If
                        End If

                    End If

                End If

            Catch ex As Exception
                ' Errors are logged and not rethrown, so the caller sees no failure, and label
                ' changes already made stay in place.
                Log.Error(ex, "Error during data label highlight")
            Finally
                ' Hands the COM references in these variables to the release helper on both the
                ' success path and the error path.
                Call VELBENO_COM.Release([myDataLabel])
                Call VELBENO_COM.Release([myDataLabelsCol])
                Call VELBENO_COM.Release([myLabelSeriesPrior])
                Call VELBENO_COM.Release([myLabelSeriesAfter])
                Call VELBENO_COM.Release([Series1])
                Call VELBENO_COM.Release([myLabelSeries])
                Call VELBENO_COM.Release([LabelSeries])
                Call VELBENO_COM.Release([xlSeriesCol])
                Call VELBENO_COM.Release([xlChart])
                Call VELBENO_COM.Release([chartShape])
                Call VELBENO_COM.Release([chartShapes])
                Call VELBENO_COM.Release([chartArea])
                Call VELBENO_COM.Release([PlotArea])
                Call VELBENO_COM.Release([Selection])
            End Try

        End Sub

    End Class


    Partial Public Class VELBENO_Resize

        ''' <summary>
        ''' selection of all VELBENO charts on the active-sheet
        ''' </summary>
        ''' <remarks></remarks>
        Public Shared Sub Select_All_Charts()
            Dim xlapp As Excel.Application
            Dim myShapeSheet As Excel.Worksheet = Nothing
            Dim myShapes As Excel.Shapes = Nothing
            Dim myShape As Excel.Shapes = Nothing
            Dim xlShape As Excel.Shape = Nothing
            Dim myChart As Excel.Chart = Nothing
            Dim myChartObjects As Excel.ChartObjects = Nothing
            Dim myChartO As Excel.ChartObject = Nothing
            Dim myShapeRange As Excel.ShapeRange = Nothing

            Try

                ' Nothing is selected when the check reports that the selected sheets are
                ' protected.
                If VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected() = True Then
                    Exit Sub
                End If

                xlapp = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)

                xlapp.ScreenUpdating = True

                myShapeSheet = CType(xlapp.ActiveSheet, Excel.Worksheet)

                ' Missing.Value leaves out the Index argument, so all chart objects of the sheet
                ' are returned.
                myChartObjects = DirectCast(myShapeSheet.ChartObjects(Missing.Value), Excel.ChartObjects)

                Dim List As New List(Of String)

                ' A chart object is kept only if the first shape inside its chart has a name
                ' containing the chart prefix.
                For i = 1 To myChartObjects.Count
                    myChartO = myChartObjects.Item(i)
                    myChart = myChartO.Chart

                    myShape = myChart.Shapes
                    Dim Failed As Boolean = False
                    ' Any error while reading the first embedded shape is caught here and only
                    ' excludes this chart, so the scan continues with the next one.
                    Try
                        xlShape = myShape.Item(1)
                        If Not xlShape.Name.Contains(VELBENO_Language.PrefixCht) Then
                            Failed = True
                        End If

                    Catch ex As Exception
                        Failed = True
                    End Try

                    If Failed = False Then

                        ' The chart object's name is also its shape name on the worksheet, which
                        ' lets Shapes.Range find it below.
                        List.Add(myChartO.Name)


                    End If


                    xlShape = Nothing
                    myShape = Nothing
                    myChart = Nothing
                    myChartO = Nothing

                Next

                ' Shapes.Range takes an array of names. With an empty list the upper bound is -1,
                ' which makes a zero-length array.
                Dim strA(List.Count - 1) As String
                For i = 0 To List.Count - 1
                    strA(i) = List(i)
                Next

                myShapes = myShapeSheet.Shapes
                ' All kept charts become one shape range and are selected together in a single
                ' call.
                myShapeRange = myShapes.Range(strA)
                myShapeRange.Select(Missing.Value)

            Catch ex As Exception
                ' Any failure, including one from building or selecting the range, is only logged.
                Log.Error(ex, "Error during selecting all VELBENO charts on activesheet.")

            Finally
                ' Hands the COM references in these variables to the release helper whether or not
                ' the selection succeeded.
                Call VELBENO_COM.Release([myShapeRange])
                Call VELBENO_COM.Release([xlShape])
                Call VELBENO_COM.Release([myShape])
                Call VELBENO_COM.Release([myChart])
                Call VELBENO_COM.Release([myChartO])
                Call VELBENO_COM.Release([myChartObjects])
                Call VELBENO_COM.Release([myShapes])
                Call VELBENO_COM.Release([myShapeSheet])

            End Try

        End Sub

        ''' <summary>
        ''' selection of all VELBENO charts on the active-sheet with specific Alternative Text 
        ''' </summary>
        ''' <remarks></remarks>
        Public Shared Sub Select_All_Charts_SpecificScalingGroup(GroupNr As String)
            Dim xlapp As Excel.Application
            Dim myShapeSheet As Excel.Worksheet = Nothing
            Dim myShapes As Excel.Shapes = Nothing
            Dim myShape As Excel.Shapes = Nothing
            Dim xlShape As Excel.Shape = Nothing
            Dim myChart As Excel.Chart = Nothing
            Dim myChartObjects As Excel.ChartObjects = Nothing
            Dim myChartO As Excel.ChartObject = Nothing
            Dim myShapeRange As Excel.ShapeRange = Nothing

            Try

                ' Nothing is selected when the check reports that the selected sheets are
                ' protected.
                If VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected() = True Then
                    Exit Sub
                End If

                xlapp = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)

                xlapp.ScreenUpdating = True

                myShapeSheet = CType(xlapp.ActiveSheet, Excel.Worksheet)

                ' Missing.Value leaves out the Index argument, so all chart objects of the sheet
                ' are returned.
                myChartObjects = DirectCast(myShapeSheet.ChartObjects(Missing.Value), Excel.ChartObjects)

                Dim List As New List(Of String)

                For i = 1 To myChartObjects.Count
                    myChartO = myChartObjects.Item(i)
                    myChart = myChartO.Chart

                    myShape = myChart.Shapes
                    Dim Failed As Boolean = False
                    ' Any error while reading the first embedded shape is caught here and only
                    ' excludes this chart.
                    Try
                        xlShape = myShape.Item(1)
                        If Not xlShape.Name.Contains(VELBENO_Language.PrefixCht) Then
                            Failed = True
                        End If

                    Catch ex As Exception
                        Failed = True
                    End Try

                    If Failed = False Then
                        ' Failed is False only when Item(1) succeeded, so xlShape is set here.
                        ' Only charts whose first embedded shape has alternative text equal to
                        ' GroupNr are kept.
                        If xlShape.AlternativeText = GroupNr Then
                            List.Add(myChartO.Name)
                        End If
                    End If


                    xlShape = Nothing
                    myShape = Nothing
                    myChart = Nothing
                    myChartO = Nothing

                Next

                ' Converts the kept names to the array that Shapes.Range expects; an empty list
                ' gives a zero-length array.
                Dim strA(List.Count - 1) As String
                For i = 0 To List.Count - 1
                    strA(i) = List(i)
                Next

                myShapes = myShapeSheet.Shapes
                ' The matching charts of the group become one shape range and are selected
                ' together.
                myShapeRange = myShapes.Range(strA)
                myShapeRange.Select(Missing.Value)

            Catch ex As Exception
                ' Any failure, including one from building or selecting the range, is only logged.
                Log.Error(ex, "Error during selecting all VELBENO charts on activesheet.")

            Finally
                ' Hands the COM references in these variables to the release helper whether or not
                ' the selection succeeded.
                Call VELBENO_COM.Release([myShapeRange])
                Call VELBENO_COM.Release([xlShape])
                Call VELBENO_COM.Release([myShape])
                Call VELBENO_COM.Release([myChart])
                Call VELBENO_COM.Release([myChartO])
                Call VELBENO_COM.Release([myChartObjects])
                Call VELBENO_COM.Release([myShapes])
                Call VELBENO_COM.Release([myShapeSheet])

            End Try

        End Sub

    End Class

End Class
