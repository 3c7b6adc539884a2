' Toggles the bold state of data labels on the Excel chart that is currently selected. Bold reads
' the active selection, climbs to the chart when a chart area or plot area is selected, and parses
' the name of the chart's first shape to get a label type and a name stem. It then scans the
' series formulas for that stem plus a suffix picked by the label type and the Series or
' SeriesNameFromCbx argument. It keeps at most two matching series and flips bold on all their
' labels, or on the single label chosen by Point. COM references are handed to VELBENO_COM.Release
' in the loop or in the Finally block, and errors are logged instead of rethrown.
Imports NLog
Imports Excel = Microsoft.Office.Interop.Excel
Imports msoVersion = Microsoft.Office.Core.MsoAutomationSecurity
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.Devices
Imports System.Xml.Serialization
Imports QlmLicenseLib
Imports System.Drawing

Partial Public Class VELBENO_ChartsMisc

    Partial Public Class VELBENO_Labels

        ''' <summary>
        ''' Series picks the front labels when 1 and the back labels for any other value for most
        ''' chart types; for TORNADO it picks MNPOS versus PLPOS, and for stacked charts it is the
        ''' position 1 to 8. Point 0 means every label, and any other value is a 1-based label
        ''' index. SeriesNameFromCbx is only read for LINE and STEP charts.
        ''' </summary>
        Public Shared Sub Bold(Optional ByVal Series As Integer = 1, Optional ByVal Point As Integer = 0, Optional ByVal SeriesNameFromCbx As String = "")

            Dim oApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)

            Dim oSelection As Object = Nothing
            Dim oPlotArea As Excel.PlotArea = Nothing
            Dim oChartArea As Excel.ChartArea = Nothing
            Dim oShapes As Excel.Shapes = Nothing
            Dim oShape As Excel.Shape = Nothing
            Dim oChart As Excel.Chart = Nothing
            Dim oSeriesCollection As Excel.SeriesCollection = Nothing
            ' oSeries1 receives the PL or single matching series and oSeries2 the MN series; they
            ' stay Nothing when no formula matches, which turns the later toggling blocks into
            ' no-ops.
            Dim oSeries, oSeries1, oSeries2 As Excel.Series
            Dim oSeriesPrevCol, oSeriesCurCol As Excel.Series
            Dim oDataLabels As Excel.DataLabels = Nothing
            Dim oDataLabel As Excel.DataLabel = Nothing

            Try
                oSelection = oApp.Selection

                ' Any other selection, such as a selected series or a cell range, skips all work
                ' and only runs the Finally releases.
                If TypeName(oSelection) = "ChartArea" Or TypeName(oSelection) = "PlotArea" Then

                    If TypeName(oSelection) = "ChartArea" Then
                        oChartArea = oSelection
                        ' The Parent of a chart area or plot area is the Chart itself, so both
                        ' branches converge on the same oChart.
                        oChart = oChartArea.Parent
                    Else
                        oPlotArea = oSelection
                        oChart = oPlotArea.Parent
                    End If

                    oShapes = oChart.Shapes
                    oSeriesCollection = oChart.SeriesCollection

                    ' Only the first shape's name is consulted; it carries the chart's label type
                    ' and the stem that its series formulas embed.
                    If oShapes.Item(1) IsNot Nothing Then

                        oShape = oShapes.Item(1)

                        Dim strName As String = oShape.Name
                        Dim intPreviousSeparator, intNextSeparator As Integer
                        ' This finds the second underscore by searching again just past the first
                        ' one. For a name "P_Q_COLUMN#1", the second underscore is at index 3 and
                        ' "#" is at index 10, so intLength is 6.
                        intPreviousSeparator = oShape.Name.IndexOf("_", oShape.Name.IndexOf("_") + 1)
                        intNextSeparator = oShape.Name.IndexOf("#")
                        Dim intLength As Integer = intNextSeparator - intPreviousSeparator - 1
                        ' Mid is 1-based, so position intPreviousSeparator + 2 is the character
                        ' right after the second underscore; in the example Mid(name, 5, 6) yields
                        ' "COLUMN". A name without "#" makes intLength negative, Mid throws, and
                        ' the Catch logs the error.
                        Dim strLabelType As String = Mid(oShape.Name, intPreviousSeparator + 2, intLength)
                        Dim strSerieType As String = Right(Left(oShape.Name, intNextSeparator + 2), 1)
                        ' The stem is everything before "#" ("P_Q_COLUMN" in the example), with
                        ' the chart prefix swapped for the plain prefix that appears in the series
                        ' formulas.
                        Dim strVariance As String = Replace(Left(oShape.Name, intNextSeparator), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        ' A label type not listed here leaves both series unset, so nothing is
                        ' toggled.
                        Select Case strLabelType
                            Case "COLUMN", "BAR", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", _
                                 "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER"

                                ' Each series is fetched once and tested by substring against its
                                ' SERIES formula; the loop runs from the last series down to the
                                ' first.
                                For intSerie As Integer = oSeriesCollection.Count To 1 Step -1
                                    oSeries = oSeriesCollection.Item(intSerie)
                                    If Series = 1 Then
                                        If oSeries.Formula.Contains(strVariance & "_LAB_FRONT_VAL_PL") Then oSeries1 = oSeries
                                        If oSeries.Formula.Contains(strVariance & "_LAB_FRONT_VAL_MN") Then oSeries2 = oSeries
                                    Else
                                        If oSeries.Formula.Contains(strVariance & "_LAB_BACK_VAL_PL") Then oSeries1 = oSeries
                                        If oSeries.Formula.Contains(strVariance & "_LAB_BACK_VAL_MN") Then oSeries2 = oSeries
                                    End If
                                    ' Series that matched neither pattern are released right away,
                                    ' while matches stay alive until the Finally block.
                                    If oSeries IsNot oSeries1 AndAlso oSeries IsNot oSeries2 Then VELBENO_COM.Release(oSeries)
                                    ' Clearing the loop variable keeps the Finally block from
                                    ' releasing the last fetched series a second time.
                                    oSeries = Nothing
                                Next

                            Case "LINE", "STEP"
                                ' This maps the combo box text back to its position among the six
                                ' localized line-series names. For example, if the text equals
                                ' TPSeriesLineName3, the number is 3 and the search is for stem &
                                ' "_LAB_DATA_3_VAL_PL". Text that matches no name yields the
                                ' default key 0.
                                Dim intOrderNumber As Integer = (New Dictionary(Of Integer, String) From {{1, VELBENO_Language.TPSeriesLineName1}, {2, VELBENO_Language.TPSeriesLineName2}, {3, VELBENO_Language.TPSeriesLineName3}, {4, VELBENO_Language.TPSeriesLineName4}, {5, VELBENO_Language.TPSeriesLineName5}, {6, VELBENO_Language.TPSeriesLineName6}}).FirstOrDefault(Function(myKVP) myKVP.Value = SeriesNameFromCbx).Key

                                For intSerie As Integer = oSeriesCollection.Count To 1 Step -1
                                    oSeries = oSeriesCollection.Item(intSerie)
                                    If oSeries.Formula.Contains(strVariance & "_LAB_DATA_" & intOrderNumber & "_VAL_PL") Then oSeries1 = oSeries
                                    If oSeries.Formula.Contains(strVariance & "_LAB_DATA_" & intOrderNumber & "_VAL_MN") Then oSeries2 = oSeries
                                    If oSeries IsNot oSeries1 AndAlso oSeries IsNot oSeries2 Then VELBENO_COM.Release(oSeries)
                                    oSeries = Nothing
                                Next

                            ' Footer charts have one label series per side, so only oSeries1 is
                            ' filled. The suffix "_LAB_FRONT_VAL" would also match a longer name
                            ' that starts with it.
                            Case "FOOTHOR", "FOOTVER"
                                For intSerie As Integer = oSeriesCollection.Count To 1 Step -1
                                    oSeries = oSeriesCollection.Item(intSerie)
                                    If Series = 1 Then
                                        If oSeries.Formula.Contains(strVariance & "_LAB_FRONT_VAL") Then oSeries1 = oSeries
                                    Else
                                        If oSeries.Formula.Contains(strVariance & "_LAB_BACK_VAL") Then oSeries1 = oSeries
                                    End If
                                    If oSeries IsNot oSeries1 AndAlso oSeries IsNot oSeries2 Then VELBENO_COM.Release(oSeries)
                                    oSeries = Nothing
                                Next

                            ' For tornado charts, Series = 1 selects the MNPOS label series and
                            ' any other value selects PLPOS.
                            Case "TORNADO"
                                For intSerie As Integer = oSeriesCollection.Count To 1 Step -1
                                    oSeries = oSeriesCollection.Item(intSerie)
                                    If Series = 1 Then
                                        If oSeries.Formula.Contains(strVariance & "_DATA_LAB_MNPOS") Then oSeries1 = oSeries
                                    Else
                                        If oSeries.Formula.Contains(strVariance & "_DATA_LAB_PLPOS") Then oSeries1 = oSeries
                                    End If
                                    If oSeries IsNot oSeries1 AndAlso oSeries IsNot oSeries2 Then VELBENO_COM.Release(oSeries)
                                    oSeries = Nothing
                                Next

                            ' Series values outside 1 to 8 fall through the Select Case, so no
                            ' stacked series is matched.
                            Case "STACKEDHORSTD", "STACKEDVERSTD"
                                For intSerie As Integer = oSeriesCollection.Count To 1 Step -1
                                    oSeries = oSeriesCollection.Item(intSerie)
                                    Select Case Series
                                        Case 1
                                            If oSeries.Formula.Contains(strVariance & "_DATA_LAB_POS1") Then oSeries1 = oSeries
                                        Case 2
                                            If oSeries.Formula.Contains(strVariance & "_DATA_LAB_POS2") Then oSeries1 = oSeries
                                        Case 3
                                            If oSeries.Formula.Contains(strVariance & "_DATA_LAB_POS3") Then oSeries1 = oSeries
                                        Case 4
                                            If oSeries.Formula.Contains(strVariance & "_DATA_LAB_POS4") Then oSeries1 = oSeries
                                        Case 5
                                            If oSeries.Formula.Contains(strVariance & "_DATA_LAB_POS5") Then oSeries1 = oSeries
                                        Case 6
                                            If oSeries.Formula.Contains(strVariance & "_DATA_LAB_POS6") Then oSeries1 = oSeries
                                        Case 7
                                            If oSeries.Formula.Contains(strVariance & "_DATA_LAB_POS7") Then oSeries1 = oSeries
                                        Case 8
                                            If oSeries.Formula.Contains(strVariance & "_DATA_LAB_POS8") Then oSeries1 = oSeries
                                    End Select
                                    If oSeries IsNot oSeries1 AndAlso oSeries IsNot oSeries2 Then VELBENO_COM.Release(oSeries)
                                    oSeries = Nothing
                                Next

                        End Select

                        ' The same toggle runs for oSeries1 here and for oSeries2 below. A series
                        ' without data labels is skipped, because reading DataLabels on it would
                        ' not give usable labels.
                        If Not IsNothing(oSeries1) Then
                            If oSeries1.HasDataLabels Then
                                oDataLabels = oSeries1.DataLabels
                                If Point = 0 Then
                                    ' DataLabels.Item is 1-based, so the loop covers every label
                                    ' of the series.
                                    For intLabel As Integer = 1 To oDataLabels.Count
                                        oDataLabel = oDataLabels.Item(intLabel)
                                        ' Each label flips on its own, so labels in a mixed state
                                        ' stay mixed, with each one inverted, rather than all
                                        ' becoming bold.
                                        If oDataLabel.Font.Bold = True Then
                                            oDataLabel.Font.Bold = False
                                        Else
                                            oDataLabel.Font.Bold = True
                                        End If
                                        oDataLabel = Nothing
                                    Next
                                Else
                                    ' A Point beyond the number of labels makes the COM call fail,
                                    ' and the failure goes to the Catch block.
                                    oDataLabel = oDataLabels.Item(Point)
                                    If oDataLabel.Font.Bold = True Then
                                        oDataLabel.Font.Bold = False
                                    Else
                                        oDataLabel.Font.Bold = True
                                    End If
                                    oDataLabel = Nothing
                                End If
                            End If
                        End If

                        ' oDataLabels is reused here, so it holds the second series' labels when
                        ' Finally runs.
                        If Not IsNothing(oSeries2) Then
                            If oSeries2.HasDataLabels Then
                                oDataLabels = oSeries2.DataLabels
                                If Point = 0 Then
                                    For intLabel As Integer = 1 To oDataLabels.Count
                                        oDataLabel = oDataLabels.Item(intLabel)
                                        If oDataLabel.Font.Bold = True Then
                                            oDataLabel.Font.Bold = False
                                        Else
                                            oDataLabel.Font.Bold = True
                                        End If
                                        oDataLabel = Nothing
                                    Next
                                Else
                                    oDataLabel = oDataLabels.Item(Point)
                                    If oDataLabel.Font.Bold = True Then
                                        oDataLabel.Font.Bold = False
                                    Else
                                        oDataLabel.Font.Bold = True
                                    End If
                                    oDataLabel = Nothing
                                End If
                            End If
                        End If

                    End If

                End If

            Catch ex As Exception
                ' The exception is only logged, so the caller gets no signal that the toggle did
                ' not happen.
                Log.Error(ex, "Error during data label bold")
            Finally
                ' References are released from the innermost objects (labels, series) out to the
                ' chart and the original selection.
                VELBENO_COM.Release(oDataLabel)
                VELBENO_COM.Release(oDataLabels)
                VELBENO_COM.Release(oSeries1)
                VELBENO_COM.Release(oSeries2)
                VELBENO_COM.Release(oSeriesPrevCol)
                VELBENO_COM.Release(oSeriesCurCol)
                VELBENO_COM.Release(oSeries)
                VELBENO_COM.Release(oSeriesCollection)
                VELBENO_COM.Release(oChart)
                VELBENO_COM.Release(oShape)
                VELBENO_COM.Release(oShapes)
                VELBENO_COM.Release(oChartArea)
                VELBENO_COM.Release(oPlotArea)
                VELBENO_COM.Release(oSelection)
            End Try

        End Sub

    End Class

End Class
