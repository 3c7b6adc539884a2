' Changes the font size or the visibility of data labels on helper label series in the chart that
' is currently selected in Excel. The chart comes from a selected chart area or plot area. The
' name of the chart's first shape is parsed into a chart type and a root name. The series
' collection is then searched for the one or two label series whose formula holds that root plus a
' suffix that depends on the type. The change is applied to every label of those series, or to one
' label, and every COM reference taken along the way is released in the Finally block, with errors
' logged rather than rethrown.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System.Drawing
Imports ObroVik.XL
Partial Public Class VELBENO_ChartsMisc

#Region " Runtime Utils "

    Partial Public Class VELBENO_Labels
        ''' <summary>
        ''' Formatting must be exactly "INC", "DEC", "DEFAULT", "SHOW" or "HIDE", and any other text
        ''' changes nothing. Point 0 means all labels, and any other value is a 1-based label index.
        ''' Series picks front or back labels, or a stacked position from 1 to 8. SeriesNameFromCbx
        ''' is read only for LINE and STEP charts.
        ''' </summary>
        Public Shared Sub IncreaseDecreaseShowHide(ByVal Series As Integer, ByVal Point As Integer, ByVal Formatting As String, Optional ByVal SeriesNameFromCbx As String = "")
            Dim oExcel As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim oSelection As Object = Nothing
            Dim oPlotArea As Excel.PlotArea = Nothing
            Dim oChartArea As Excel.ChartArea = Nothing
            Dim oShapes As Excel.Shapes = Nothing
            Dim oShape As Excel.Shape = Nothing
            Dim oChart As Excel.Chart = Nothing
            Dim oSeriesCollection As Excel.SeriesCollection = Nothing
            Dim oSeries As Excel.Series = Nothing
            Dim oSeriesMax As Excel.Series = Nothing
            Dim oSeriesMin As Excel.Series = Nothing
            Dim oSeriesShow As Excel.Series = Nothing
            Dim oSeriesVarToDetail As Excel.Series = Nothing
            Dim oDataLabels As Excel.DataLabels = Nothing
            Dim oDataLabel As Excel.DataLabel = Nothing
            Try
                oSelection = oExcel.Selection

                ' Only a selected chart area or plot area leads anywhere. With any other
                ' selection, such as a cell range or a single series, the method does nothing and
                ' ends in the Finally block.
                If TypeName(oSelection) = "ChartArea" Or TypeName(oSelection) = "PlotArea" Then

                    If TypeName(oSelection) = "ChartArea" Then
                        oChartArea = oSelection
                        ' For both a ChartArea and a PlotArea, Parent is the Chart that holds
                        ' them, so both branches reach the same chart object.
                        oChart = oChartArea.Parent
                    Else
                        oPlotArea = oSelection
                        oChart = oPlotArea.Parent
                    End If


                    oShapes = oChart.Shapes
                    oSeriesCollection = oChart.SeriesCollection

                    ' The first shape in the chart carries the naming scheme parsed below, and the
                    ' label series are found only through that name.
                    If Not oShapes.Item(1) Is Nothing Then
                        oShape = oShapes.Item(1)

                        Dim sFullCharType As String = oShape.Name

                        ' IndexOf is 0-based while Mid is 1-based, which is why 2 is added to the
                        ' start and 1 is subtracted from the length. For the name
                        ' "ab_cd_COLUMN#1", the second underscore is at 5 and the # is at 12. The
                        ' length is 12-5-1=6 and the start is 7, which gives "COLUMN".
                        Dim iFirstUS As Integer = oShape.Name.IndexOf("_", oShape.Name.IndexOf("_") + 1)
                        Dim iLastCH As Integer = oShape.Name.IndexOf("#")
                        Dim iSize As Integer = iLastCH - iFirstUS - 1
                        Dim sChartType As String = Mid(oShape.Name, iFirstUS + 2, iSize)

                        Dim sSeries As String = Right(Left(oShape.Name, iLastCH + 2), 1)
                        ' The root is the name up to the # ("ab_cd_COLUMN" in the example), with
                        ' the PrefixCht text swapped for Prefix so that it matches the names that
                        ' label series reference in their formulas.
                        Dim sSeriesRootName As String = Replace(Left(oShape.Name, iLastCH), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        ' The match is case-sensitive. A chart type not listed here leaves both
                        ' target series as Nothing, so no label is changed.
                        Select Case sChartType
                            Case "BAR", "COLUMN", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "VARIANCEWATVER", "VARIANCEWATHOR", "VARIANCEVERREL", "VARIANCEHORREL", "VARIANCEHORABS", "VARIANCEVERABS", "WATERFALLVER", "WATERFALLHOR"
                                ' Recieve Series to be performed Max or Min
                                For iSer As Integer = oSeriesCollection.Count To 1 Step -1
                                    ' The loop runs from the last series to the first and assigns
                                    ' on every match. If several formulas contain the searched
                                    ' text, the match with the lowest index is the one kept.
                                    oSeries = oSeriesCollection.Item(iSer)

                                    ' Series 1 selects the front label series and any other value
                                    ' selects the back ones. The _PL series goes to oSeriesMax and
                                    ' the _MN series goes to oSeriesMin, so both are changed
                                    ' later.
                                    If Series = 1 Then
                                        If oSeries.Formula.Contains(sSeriesRootName & "_LAB_FRONT_VAL_PL") Then
                                            oSeriesMax = oSeries
                                        End If
                                        If oSeries.Formula.Contains(sSeriesRootName & "_LAB_FRONT_VAL_MN") Then
                                            oSeriesMin = oSeries
                                        End If
                                    Else
                                        If oSeries.Formula.Contains(sSeriesRootName & "_LAB_BACK_VAL_PL") Then
                                            oSeriesMax = oSeries
                                        End If
                                        If oSeries.Formula.Contains(sSeriesRootName & "_LAB_BACK_VAL_MN") Then
                                            oSeriesMin = oSeries
                                        End If
                                    End If
                                Next iSer
                            Case "LINE", "STEP"
                                Dim varChartSeries As New Dictionary(Of Integer, String)
                                varChartSeries.Add(1, VELBENO_Language.TPSeriesLineName1)
                                varChartSeries.Add(2, VELBENO_Language.TPSeriesLineName2)
                                varChartSeries.Add(3, VELBENO_Language.TPSeriesLineName3)
                                varChartSeries.Add(4, VELBENO_Language.TPSeriesLineName4)
                                varChartSeries.Add(5, VELBENO_Language.TPSeriesLineName5)
                                varChartSeries.Add(6, VELBENO_Language.TPSeriesLineName6)

                                ' When no localized line name equals SeriesNameFromCbx,
                                ' FirstOrDefault returns a default pair whose Key is 0. The search
                                ' then looks for "_LAB_DATA_0_VAL_PL" and "_LAB_DATA_0_VAL_MN".
                                Dim iVarLineName As Integer = varChartSeries.FirstOrDefault(Function(Kvp) Kvp.Value = SeriesNameFromCbx).Key

                                For iSer As Integer = oSeriesCollection.Count To 1 Step -1
                                    oSeries = oSeriesCollection.Item(iSer)

                                    ' With the third line name selected, iVarLineName is 3 and the
                                    ' searched text is the root followed by "_LAB_DATA_3_VAL_PL".
                                    If oSeries.Formula.Contains(sSeriesRootName & "_LAB_DATA_" & iVarLineName & "_VAL_PL") Then
                                        oSeriesMax = oSeries
                                    End If
                                    If oSeries.Formula.Contains(sSeriesRootName & "_LAB_DATA_" & iVarLineName & "_VAL_MN") Then
                                        oSeriesMin = oSeries
                                    End If

                                    ' Only this loop clears oSeries on each pass. In the other
                                    ' branches, the last series visited stays in oSeries until the
                                    ' Finally block.
                                    oSeries = Nothing
                                Next iSer
                            ' Footer charts fill only oSeriesMax, so a single series changes.
                            ' Contains matches substrings, so any formula holding
                            ' "_LAB_FRONT_VAL", including longer names that start with it, counts
                            ' as a match.
                            Case "FOOTVER", "FOOTHOR"
                                For iSer As Integer = oSeriesCollection.Count To 1 Step -1
                                    oSeries = oSeriesCollection.Item(iSer)

                                    If Series = 1 Then
                                        If oSeries.Formula.Contains(sSeriesRootName & "_LAB_FRONT_VAL") Then
                                            oSeriesMax = oSeries
                                        End If
                                    Else
                                        If oSeries.Formula.Contains(sSeriesRootName & "_LAB_BACK_VAL") Then
                                            oSeriesMax = oSeries
                                        End If
                                    End If
                                Next iSer
                            Case "TORNADO"
                                For iSer As Integer = oSeriesCollection.Count To 1 Step -1
                                    oSeries = oSeriesCollection.Item(iSer)

                                    ' For tornado charts, Series 1 maps to the MNPOS series and
                                    ' any other value maps to PLPOS. Both are stored in
                                    ' oSeriesMax, so only one series changes.
                                    If Series = 1 Then
                                        If oSeries.Formula.Contains(sSeriesRootName & "_DATA_LAB_MNPOS") Then
                                            oSeriesMax = oSeries
                                        End If
                                    Else
                                        If oSeries.Formula.Contains(sSeriesRootName & "_DATA_LAB_PLPOS") Then
                                            oSeriesMax = oSeries
                                        End If
                                    End If
                                Next iSer
                            Case "STACKEDHORSTD", "STACKEDVERSTD"
                                For iSer As Integer = oSeriesCollection.Count To 1 Step -1
                                    oSeries = oSeriesCollection.Item(iSer)

                                    ' Series values from 1 to 8 choose the matching POS label
                                    ' series. Any other value matches no case and leaves
                                    ' oSeriesMax as Nothing.
                                    Select Case Series
                                        Case 1
                                            If oSeries.Formula.Contains(sSeriesRootName & "_DATA_LAB_POS1") Then
                                                oSeriesMax = oSeries
                                            End If

                                        Case 2
                                            If oSeries.Formula.Contains(sSeriesRootName & "_DATA_LAB_POS2") Then
                                                oSeriesMax = oSeries
                                            End If

                                        Case 3
                                            If oSeries.Formula.Contains(sSeriesRootName & "_DATA_LAB_POS3") Then
                                                oSeriesMax = oSeries
                                            End If

                                        Case 4
                                            If oSeries.Formula.Contains(sSeriesRootName & "_DATA_LAB_POS4") Then
                                                oSeriesMax = oSeries
                                            End If

                                        Case 5
                                            If oSeries.Formula.Contains(sSeriesRootName & "_DATA_LAB_POS5") Then
                                                oSeriesMax = oSeries
                                            End If

                                        Case 6
                                            If oSeries.Formula.Contains(sSeriesRootName & "_DATA_LAB_POS6") Then
                                                oSeriesMax = oSeries
                                            End If

                                        Case 7
                                            If oSeries.Formula.Contains(sSeriesRootName & "_DATA_LAB_POS7") Then
                                                oSeriesMax = oSeries
                                            End If

                                        Case 8
                                            If oSeries.Formula.Contains(sSeriesRootName & "_DATA_LAB_POS8") Then
                                                oSeriesMax = oSeries
                                            End If

                                    End Select
                                Next iSer
                        End Select

                        If Not IsNothing(oSeriesMax) Then
                            ' A series found without data labels is skipped rather than being
                            ' given labels.
                            If oSeriesMax.HasDataLabels Then
                                oDataLabels = oSeriesMax.DataLabels

                                ' With a nonzero Point, Item uses it as a 1-based index. An index
                                ' outside 1..Count makes Item fail, which jumps to the Catch and
                                ' leaves the min series untouched.
                                If Point = 0 Then
                                    For iPoint As Integer = 1 To oDataLabels.Count
                                        oDataLabel = oDataLabels.Item(iPoint)

                                        Select Case Formatting

                                            Case "INC"
                                                ' INC and DEC move the size by one point per call,
                                                ' so 9 becomes 10 or 8. DEFAULT resets the size to
                                                ' the font stored in
                                                ' My.Settings.StyleActiveFontDLabelsFont.
                                                oDataLabel.Font.Size += 1
                                            Case "DEC"
                                                oDataLabel.Font.Size -= 1
                                            Case "DEFAULT"
                                                oDataLabel.Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                                            Case "SHOW"
                                                ' SHOW and HIDE change only the text fill
                                                ' transparency: 0 makes it opaque and 1 makes it
                                                ' fully transparent. The label itself stays in the
                                                ' chart with its size and position.
                                                oDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = 0
                                            Case "HIDE"
                                                oDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = 1
                                        End Select
                                        ' The variable is cleared on each pass, so the Finally
                                        ' release of oDataLabel only acts on a label left over
                                        ' when an exception interrupts the loop.
                                        oDataLabel = Nothing
                                    Next iPoint
                                Else
                                    ' Single-label mode applies the same five formatting choices
                                    ' as the loop above, to one index only.
                                    oDataLabel = oDataLabels.Item(Point)

                                    Select Case Formatting
                                        Case "INC"
                                            oDataLabel.Font.Size += 1
                                        Case "DEC"
                                            oDataLabel.Font.Size -= 1
                                        Case "DEFAULT"
                                            oDataLabel.Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                                        Case "SHOW"
                                            oDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = 0
                                        Case "HIDE"
                                            oDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = 1
                                    End Select
                                    oDataLabel = Nothing
                                End If
                            End If
                        End If



                        ' The min series is handled exactly like the max series. It is set only by
                        ' the front/back _MN search and the LINE/STEP _MN search, so other chart
                        ' types skip this block.
                        If Not IsNothing(oSeriesMin) Then
                            If oSeriesMin.HasDataLabels Then
                                ' oDataLabels is reassigned here, so after this point the Finally
                                ' block sees the min series' labels.
                                oDataLabels = oSeriesMin.DataLabels

                                If Point = 0 Then
                                    For iPoint As Integer = 1 To oDataLabels.Count
                                        oDataLabel = oDataLabels.Item(iPoint)

                                        Select Case Formatting
                                            Case "INC"
                                                oDataLabel.Font.Size += 1
                                            Case "DEC"
                                                oDataLabel.Font.Size -= 1
                                            Case "DEFAULT"
                                                oDataLabel.Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                                            Case "SHOW"
                                                oDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = 0
                                            Case "HIDE"
                                                oDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = 1
                                        End Select
                                        oDataLabel = Nothing
                                    Next iPoint
                                Else
                                    ' As for the max series, Point is a 1-based index into this
                                    ' series' own label collection.
                                    oDataLabel = oDataLabels.Item(Point)

                                    Select Case Formatting
                                        Case "INC"
                                            oDataLabel.Font.Size += 1
                                        Case "DEC"
                                            oDataLabel.Font.Size -= 1
                                        Case "DEFAULT"
                                            oDataLabel.Font.Size = My.Settings.StyleActiveFontDLabelsFont.Size
                                        Case "SHOW"
                                            oDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = 0
                                        Case "HIDE"
                                            oDataLabel.Format.TextFrame2.TextRange.Font.Fill.Transparency = 1
                                    End Select
                                    oDataLabel = Nothing
                                End If
                            End If
                        End If

                    End If
                End If

            Catch Ex As System.Exception
                ' The exception is logged and swallowed, so the caller gets no signal that the
                ' labels were left unchanged or only partly changed.
                Log.Error(Ex, "Error during data label IncDecShowHide")
            Finally
                ' Every COM reference is passed to VELBENO_COM.Release, innermost objects first
                ' and the selection last. Some of these variables may still be Nothing, depending
                ' on how far the code got.
                VELBENO_COM.Release(oDataLabel)
                VELBENO_COM.Release(oDataLabels)
                VELBENO_COM.Release(oSeriesMax)
                VELBENO_COM.Release(oSeriesMin)
                VELBENO_COM.Release(oSeriesShow)
                VELBENO_COM.Release(oSeriesVarToDetail)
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

#End Region

End Class
