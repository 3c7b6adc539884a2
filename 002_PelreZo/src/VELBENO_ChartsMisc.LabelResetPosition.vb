' Puts the data labels of a chart back at fixed default positions, with horizontal text.
' ResetPosition starts from the current Excel selection. When a chart area or plot area is
' selected, it reads the chart type and an ID prefix from the name of the chart's first shape. It
' then picks up to two label series whose formulas contain IDs built from that prefix, and sets
' their labels to a position pair chosen by chart type. Series, or SeriesNameFromCbx for line and
' step charts, decides which label series are touched, and Point decides whether one label or all
' are reset.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Imports Microsoft.VisualBasic

Partial Public Class VELBENO_ChartsMisc

#Region "Partial VELBENO_Labels"
    Partial Public Class VELBENO_Labels

        ''' <summary>
        ''' Point is a 1-based label index within the chosen series, with 0 meaning every label.
        ''' SeriesNameFromCbx is read only for LINE and STEP charts. Errors are logged and not
        ''' raised, so callers never see a failure.
        ''' </summary>
        Public Shared Sub ResetPosition(ByVal Series As Integer, ByVal Point As Integer, Optional ByVal SeriesNameFromCbx As String = "")

            Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
            ' Every COM reference starts as Nothing so the Finally block can release them all,
            ' whichever step stops the method.
            Dim xlSel As Object = Nothing
            Dim xlPlotArea As Excel.PlotArea = Nothing
            Dim xlChartArea As Excel.ChartArea = Nothing
            Dim xlShpColl As Excel.Shapes = Nothing
            Dim xlShp As Excel.Shape = Nothing
            Dim xlChart As Excel.Chart = Nothing
            Dim xlSeriesCol As Excel.SeriesCollection = Nothing
            Dim xlSeries As Excel.Series = Nothing
            Dim xlFrontSeries As Excel.Series = Nothing
            Dim xlBackSeries As Excel.Series = Nothing
            Dim xlDataLabels As Excel.DataLabels = Nothing
            Dim xlDtln As Excel.DataLabel = Nothing

            Try

                xlSel = xlApp.Selection

                ' Any other selection, such as a cell range or a single series, makes the method
                ' do nothing.
                If TypeName(xlSel) = "ChartArea" Or TypeName(xlSel) = "PlotArea" Then

                    If TypeName(xlSel) = "ChartArea" Then
                        xlChartArea = CType(xlSel, Excel.ChartArea)
                        ' Both branches reach the same chart through Parent; the area object is
                        ' kept only so it can be released at the end.
                        xlChart = CType(xlChartArea.Parent, Excel.Chart)
                    Else
                        xlPlotArea = CType(xlSel, Excel.PlotArea)
                        xlChart = CType(xlPlotArea.Parent, Excel.Chart)
                    End If

                    xlShpColl = xlChart.Shapes
                    xlSeriesCol = CType(xlChart.SeriesCollection, Excel.SeriesCollection)

                    ' Only the first shape is read, because its name carries the chart type and ID
                    ' prefix parsed below. If Item(1) yields Nothing, the method ends here and
                    ' Finally still releases what was obtained.
                    If xlShpColl.Item(1) Is Nothing Then
                        Exit Sub
                    Else
                        xlShp = xlShpColl.Item(1)
                    End If

                    Dim xlShpName As String = xlShp.Name
                    ' Despite its name, this is the index of the second underscore, because the
                    ' search starts one past the first. Take the name P_Q_COLUMN#1: the first
                    ' underscore is at 1 and the second at 3.
                    Dim shpFirstUnderscore As Integer = xlShp.Name.IndexOf("_", xlShp.Name.IndexOf("_") + 1)
                    Dim shpNumberSign As Integer = xlShp.Name.IndexOf("#")
                    ' In the example the # is at 10, so the length is 10 - 3 - 1 = 6. Mid counts
                    ' from 1 and starts at 3 + 2 = 5, the character right after the second
                    ' underscore, so it yields COLUMN.
                    Dim lenChtType As Integer = shpNumberSign - shpFirstUnderscore - 1
                    Dim chtType As String = Mid(xlShp.Name, shpFirstUnderscore + 2, lenChtType)
                    ' Left keeps everything up to one character past the #, and Right takes that
                    ' last character, so the example gives 1.
                    Dim shpDataMode As String = Right(Left(xlShp.Name, shpNumberSign + 2), 1)
                    ' Everything before the # (P_Q_COLUMN in the example), with
                    ' VELBENO_Language.PrefixCht swapped for VELBENO_Language.Prefix. It is the
                    ' stem of every series ID searched for below.
                    Dim strPrefix As String = Replace(Left(xlShp.Name, shpNumberSign), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                    Dim strFrontObjID As String = ""
                    Dim strBackObjID As String = ""
                    Dim labelPosFront As Excel.XlDataLabelPosition
                    Dim labelPosBack As Excel.XlDataLabelPosition

                    ' Each case finds its label series by a substring test on the series formula,
                    ' scanning from the last series down to the first. Chart types not named in
                    ' any case find no series, so nothing is changed for them.
                    Select Case chtType
                        Case "COLUMN", "BAR", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL",
                             "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "WATERFALLHOR", "WATERFALLVER", "VARIANCEWATHOR", "VARIANCEWATVER"

                            ' Series 1 selects the _LAB_FRONT_VAL pair and any other value selects
                            ' the _LAB_BACK_VAL pair. In both, the _PL series becomes the front
                            ' series and the _MN series the back series, so the two get opposite
                            ' positions further down.
                            If Series = 1 Then
                                strFrontObjID = strPrefix & "_LAB_FRONT_VAL" & "_PL"
                                strBackObjID = strPrefix & "_LAB_FRONT_VAL" & "_MN"
                                For i As Integer = xlSeriesCol.Count To 1 Step -1
                                    xlSeries = xlSeriesCol.Item(i)
                                    If xlSeries.Formula.Contains(strFrontObjID) Then xlFrontSeries = xlSeries
                                    If xlSeries.Formula.Contains(strBackObjID) Then xlBackSeries = xlSeries
                                    ' A series kept as front or back is still needed to set
                                    ' labels, so it is not released here but in Finally. Every
                                    ' other series is released at once.
                                    If xlSeries IsNot xlFrontSeries AndAlso xlSeries IsNot xlBackSeries Then VELBENO_COM.Release(xlSeries)
                                    xlSeries = Nothing
                                Next i
                            Else
                                strFrontObjID = strPrefix & "_LAB_BACK_VAL" & "_PL"
                                strBackObjID = strPrefix & "_LAB_BACK_VAL" & "_MN"
                                For i As Integer = xlSeriesCol.Count To 1 Step -1
                                    xlSeries = xlSeriesCol.Item(i)
                                    If xlSeries.Formula.Contains(strFrontObjID) Then xlFrontSeries = xlSeries
                                    If xlSeries.Formula.Contains(strBackObjID) Then xlBackSeries = xlSeries
                                    If xlSeries IsNot xlFrontSeries AndAlso xlSeries IsNot xlBackSeries Then VELBENO_COM.Release(xlSeries)
                                    xlSeries = Nothing
                                Next i
                            End If

                        Case "LINE", "STEP"

                            ' Maps the line name chosen by the caller to its number 1 to 6 by
                            ' comparing it with the six TPSeriesLineName values. A name that
                            ' matches none gives the default pair, whose Key is 0. The Series
                            ' argument is not read for these chart types.
                            Dim chartLineIndex As Integer = (New Dictionary(Of Integer, String) From {
                                {1, VELBENO_Language.TPSeriesLineName1},
                                {2, VELBENO_Language.TPSeriesLineName2},
                                {3, VELBENO_Language.TPSeriesLineName3},
                                {4, VELBENO_Language.TPSeriesLineName4},
                                {5, VELBENO_Language.TPSeriesLineName5},
                                {6, VELBENO_Language.TPSeriesLineName6}
                            }.FirstOrDefault(Function(kvp) kvp.Value = SeriesNameFromCbx)).Key
                            For i As Integer = xlSeriesCol.Count To 1 Step -1
                                xlSeries = xlSeriesCol.Item(i)
                                ' With index 2, the searched IDs are the prefix plus
                                ' _LAB_DATA_2_VAL_PL for the front series and _LAB_DATA_2_VAL_MN
                                ' for the back series.
                                If xlSeries.Formula.Contains(strPrefix & "_LAB_DATA_" & chartLineIndex & "_VAL" & "_PL") Then xlFrontSeries = xlSeries
                                If xlSeries.Formula.Contains(strPrefix & "_LAB_DATA_" & chartLineIndex & "_VAL" & "_MN") Then xlBackSeries = xlSeries
                                If xlSeries IsNot xlFrontSeries AndAlso xlSeries IsNot xlBackSeries Then VELBENO_COM.Release(xlSeries)
                                xlSeries = Nothing
                            Next i

                        Case "FOOTHOR", "FOOTVER"

                            ' Series 1 looks only for the _LAB_FRONT_VAL series and keeps it as
                            ' the front series. Any other value looks only for _LAB_BACK_VAL and
                            ' keeps it as the back series. The other variable stays Nothing, so
                            ' only one side is reset.
                            If Series = 1 Then
                                strFrontObjID = strPrefix & "_LAB_FRONT_VAL"
                                For i As Integer = xlSeriesCol.Count To 1 Step -1
                                    xlSeries = xlSeriesCol.Item(i)
                                    If xlSeries.Formula.Contains(strFrontObjID) Then xlFrontSeries = xlSeries
                                    If xlSeries IsNot xlFrontSeries AndAlso xlSeries IsNot xlBackSeries Then VELBENO_COM.Release(xlSeries)
                                    xlSeries = Nothing
                                Next i
                            Else
                                strFrontObjID = strPrefix & "_LAB_BACK_VAL"
                                For i As Integer = xlSeriesCol.Count To 1 Step -1
                                    xlSeries = xlSeriesCol.Item(i)
                                    ' The ID is held in strFrontObjID, but the match is stored as
                                    ' the back series so that it receives labelPosBack.
                                    If xlSeries.Formula.Contains(strFrontObjID) Then xlBackSeries = xlSeries
                                    If xlSeries IsNot xlFrontSeries AndAlso xlSeries IsNot xlBackSeries Then VELBENO_COM.Release(xlSeries)
                                    xlSeries = Nothing
                                Next i
                            End If

                        Case "TORNADO"

                            ' Series 1 resets the MNPOS label series with the front position; any
                            ' other value resets the PLPOS series with the back position.
                            If Series = 1 Then
                                strFrontObjID = strPrefix & "_DATA_LAB_" & "MNPOS"
                                For i As Integer = xlSeriesCol.Count To 1 Step -1
                                    xlSeries = xlSeriesCol.Item(i)
                                    If xlSeries.Formula.Contains(strFrontObjID) Then xlFrontSeries = xlSeries
                                    If xlSeries IsNot xlFrontSeries AndAlso xlSeries IsNot xlBackSeries Then VELBENO_COM.Release(xlSeries)
                                    xlSeries = Nothing
                                Next i
                            Else
                                strFrontObjID = strPrefix & "_DATA_LAB_" & "PLPOS"
                                For i As Integer = xlSeriesCol.Count To 1 Step -1
                                    xlSeries = xlSeriesCol.Item(i)
                                    If xlSeries.Formula.Contains(strFrontObjID) Then xlBackSeries = xlSeries
                                    If xlSeries IsNot xlFrontSeries AndAlso xlSeries IsNot xlBackSeries Then VELBENO_COM.Release(xlSeries)
                                    xlSeries = Nothing
                                Next i
                            End If

                        Case "STACKEDHORSTD", "STACKEDVERSTD"

                            ' Series 1 to 8 each select their own POS label series. Only a front
                            ' series is filled here, and stacked types center both positions
                            ' anyway.
                            Select Case Series
                                Case 1
                                    strFrontObjID = strPrefix & "_DATA_LAB_POS1"
                                Case 2
                                    strFrontObjID = strPrefix & "_DATA_LAB_POS2"
                                Case 3
                                    strFrontObjID = strPrefix & "_DATA_LAB_POS3"
                                Case 4
                                    strFrontObjID = strPrefix & "_DATA_LAB_POS4"
                                Case 5
                                    strFrontObjID = strPrefix & "_DATA_LAB_POS5"
                                Case 6
                                    strFrontObjID = strPrefix & "_DATA_LAB_POS6"
                                Case 7
                                    strFrontObjID = strPrefix & "_DATA_LAB_POS7"
                                Case 8
                                    strFrontObjID = strPrefix & "_DATA_LAB_POS8"
                            End Select
                            For i As Integer = xlSeriesCol.Count To 1 Step -1
                                xlSeries = xlSeriesCol.Item(i)
                                If xlSeries.Formula.Contains(strFrontObjID) Then xlFrontSeries = xlSeries
                                If xlSeries IsNot xlFrontSeries AndAlso xlSeries IsNot xlBackSeries Then VELBENO_COM.Release(xlSeries)
                                xlSeries = Nothing
                            Next i

                    End Select

                    ' The first list puts front labels above and back labels below, and FOOTHOR
                    ' reverses that. The BAR list puts front right and back left, and FOOTVER and
                    ' TORNADO reverse that. Stacked types center both. Every type that can find a
                    ' series in the Select above is listed here, so a found series always has its
                    ' position set.
                    Select Case chtType
                        Case "COLUMN", "LINE", "STEP", "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO",
                             "VARIANCEAREAINPUT", "WATERFALLHOR", "VARIANCEWATHOR"

                            labelPosFront = Excel.XlDataLabelPosition.xlLabelPositionAbove
                            labelPosBack = Excel.XlDataLabelPosition.xlLabelPositionBelow

                        Case "FOOTHOR"

                            labelPosFront = Excel.XlDataLabelPosition.xlLabelPositionBelow
                            labelPosBack = Excel.XlDataLabelPosition.xlLabelPositionAbove

                        Case "BAR", "VARIANCEVERABS", "VARIANCEVERREL", "WATERFALLVER", "VARIANCEWATVER"

                            labelPosFront = Excel.XlDataLabelPosition.xlLabelPositionRight
                            labelPosBack = Excel.XlDataLabelPosition.xlLabelPositionLeft

                        Case "FOOTVER", "TORNADO"

                            labelPosFront = Excel.XlDataLabelPosition.xlLabelPositionLeft
                            labelPosBack = Excel.XlDataLabelPosition.xlLabelPositionRight

                        Case "STACKEDHORSTD", "STACKEDVERSTD"

                            labelPosFront = Excel.XlDataLabelPosition.xlLabelPositionCenter
                            labelPosBack = Excel.XlDataLabelPosition.xlLabelPositionCenter

                    End Select

                    ' Point 0 resets every label of the series; any other value resets only the
                    ' label at that 1-based index, so Point 3 moves only the third label.
                    ' Orientation 0 puts the label text back at zero degrees.
                    If Not IsNothing(xlFrontSeries) Then
                        If xlFrontSeries.HasDataLabels Then
                            xlDataLabels = xlFrontSeries.DataLabels
                            If Point = 0 Then
                                For i As Integer = 1 To xlDataLabels.Count
                                    xlDtln = xlDataLabels.Item(i)
                                    xlDtln.Position = labelPosFront
                                    xlDtln.Orientation = 0
                                    ' Released and cleared in each pass, so the Finally block only releases a
                                    ' label that is still held when an exception stops the loop.
                                    VELBENO_COM.Release(xlDtln)
                                    xlDtln = Nothing
                                Next i
                            Else
                                ' An exception from this lookup goes to the Catch block and is
                                ' only logged. Because front labels are set before back ones, a
                                ' failure on the back series keeps the front changes.
                                xlDtln = xlDataLabels.Item(Point)
                                xlDtln.Position = labelPosFront
                                xlDtln.Orientation = 0
                                xlDtln = Nothing
                            End If

                        End If
                        ' Cleared after release so that Finally does not release the same front
                        ' labels again and the back block can reuse the variable.
                        VELBENO_COM.Release(xlDataLabels)
                        xlDataLabels = Nothing
                    End If

                    ' Back labels get the same treatment with labelPosBack; here xlDataLabels is
                    ' left for the Finally block to release.
                    If IsNothing(xlBackSeries) = False Then
                        If xlBackSeries.HasDataLabels Then
                            xlDataLabels = xlBackSeries.DataLabels
                            If Point = 0 Then
                                For i As Integer = 1 To xlDataLabels.Count
                                    xlDtln = xlDataLabels.Item(i)
                                    xlDtln.Position = labelPosBack
                                    xlDtln.Orientation = 0
                                    VELBENO_COM.Release(xlDtln)
                                    xlDtln = Nothing
                                Next i
                            Else
                                xlDtln = xlDataLabels.Item(Point)
                                xlDtln.Position = labelPosBack
                                xlDtln.Orientation = 0
                                xlDtln = Nothing
                            End If
                        End If
                    End If

                End If

            Catch ex As Exception
                ' The caller gets neither an exception nor a result, so a failure shows only in
                ' the log.
                Log.Error(ex, "Error during data label format change.")
            Finally
                ' Runs after a normal end, after the early Exit Sub, or after a logged exception,
                ' so references obtained on any path are released. Variables released inside the
                ' method were already set to Nothing.
                VELBENO_COM.Release(xlDtln)
                VELBENO_COM.Release(xlDataLabels)
                VELBENO_COM.Release(xlBackSeries)
                VELBENO_COM.Release(xlFrontSeries)
                VELBENO_COM.Release(xlSeries)
                VELBENO_COM.Release(xlSeriesCol)
                VELBENO_COM.Release(xlChart)
                VELBENO_COM.Release(xlShp)
                VELBENO_COM.Release(xlShpColl)
                VELBENO_COM.Release(xlChartArea)
                VELBENO_COM.Release(xlPlotArea)
                VELBENO_COM.Release(xlSel)
            End Try

        End Sub

    End Class
#End Region

End Class
