Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Partial Public Class VELBENO_ChartsMiscNEW

    Partial Public Class VELBENO_Formatting

        ''' <summary>
        ''' Highlights point ID (the General pane's point list: 0 all points, n point n) of series
        ''' Series (its series list: 0 front or first line, 1 back ...; SeriesNameFromCbx the text
        ''' shown there) of the selected add-in chart in StyleActiveHighlightColor. HighlightType
        ''' "POINT" outlines the point, "MARKER" marks it with a larger marker, "BOTH" does both.
        ''' A second call on a highlighted point takes the highlight off again (the series format
        ''' comes back). The state is kept in the chart's _HIGHLIGHT_C cells where the chart has
        ''' them (1 highlighted), as ChangeFormatting resets them to 0.
        ''' </summary>
        Public Shared Sub HighlightPoint(ByVal ID As Integer, ByVal Series As Integer, ByVal SeriesNameFromCbx As String, ByVal HighlightType As String)
            ' Only the objects obtained below are released in Finally; the application object is
            ' not.
            Dim oXL As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim oWB As Excel.Workbook = Nothing
            Dim oSelection As Object = Nothing
            Dim oChart As Excel.Chart = Nothing
            Dim oShapes As Excel.Shapes = Nothing
            Dim oShape As Excel.Shape = Nothing
            Dim oNames As Excel.Names = Nothing
            Dim oNameC As Excel.Name = Nothing
            Dim oRangeC As Excel.Range = Nothing
            Dim oSeriesCollection As Excel.SeriesCollection = Nothing
            Dim oSeries As Excel.Series = Nothing
            Dim oPoints As Excel.Points = Nothing
            Dim oPoint As Excel.Point = Nothing
            Dim ChartType As String = ""

            ' Any COM failure is logged with the chart type parsed so far. It is still empty if
            ' the failure comes before the shape name is read.
            Try
                ' Nothing chosen in the pane's lists.
                If ID < 0 Or Series < 0 Then
                    MsgBox(VELBENO_Language.MsgPointSelect, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Exit Sub
                End If

                oWB = oXL.ActiveWorkbook
                oNames = oWB.Names
                oSelection = oXL.Selection
                ' With a series, point or cell selected, the method leaves silently, without the
                ' message.
                If Not (TypeName(oSelection) = "ChartArea" Or TypeName(oSelection) = "PlotArea") Then Exit Sub
                oChart = oXL.ActiveChart
                oShapes = oChart.Shapes
                ' The add-in's tag is read from the first shape inside the chart; a chart with no
                ' shapes throws here and is only logged.
                oShape = oShapes.Item(1)
                If Left(oShape.Name, VELBENO_Language.PrefixCht.Length) <> VELBENO_Language.PrefixCht Then Exit Sub

                ' Finds the second underscore of the shape name, and M2 the "#". Example: for
                ' "AB_CD_LINE#3" the underscores sit at 2 and 5 and "#" at 10, so M1 = 5, M2 = 10,
                ' and Mid (1-based) from 7 for 4 characters gives "LINE". A name without "#" gives
                ' M2 = -1, a negative length, and lands in the Catch.
                Dim M1 As Integer = oShape.Name.IndexOf("_", oShape.Name.IndexOf("_") + 1)
                Dim M2 As Integer = oShape.Name.IndexOf("#")
                ChartType = Mid(oShape.Name, M1 + 2, M2 - M1 - 1)
                ' Everything before "#", with the chart prefix turned into the data prefix, so
                ' that suffixes such as "_DATA_FRONT" form workbook names. Replace changes every
                ' occurrence of the prefix, not just the leading one.
                Dim baseName As String = Replace(Left(oShape.Name, M2), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                ' The data name the chosen series is drawn from, and its highlight state cells.
                Dim dataName As String
                Dim stateName As String = ""
                ' LINE and STEP charts leave stateName empty, so their toggle is decided from the
                ' point's own formatting.
                If ChartType = "LINE" Or ChartType = "STEP" Then
                    ' A name that is not one of the six line names, at list position 2, gives
                    ' baseName & "_DATA3".
                    dataName = baseName & "_DATA" & LineNumber(SeriesNameFromCbx, Series)
                ElseIf Series = 1 Then
                    dataName = baseName & "_DATA_BACK"
                    stateName = baseName & "_DATA_BACK_HIGHLIGHT_C"
                Else
                    dataName = baseName & "_DATA_FRONT"
                    stateName = baseName & "_DATA_FRONT_HIGHLIGHT_C"
                End If

                oSeriesCollection = oChart.SeriesCollection
                For k As Integer = 1 To oSeriesCollection.Count
                    oSeries = oSeriesCollection.Item(k)
                    Dim f As String = oSeries.Formula
                    ' The trailing comma matches the name as a whole argument of the SERIES
                    ' formula, so "_DATA1," does not match "_DATA10,". Clearing oSeries on each
                    ' miss leaves it Nothing when the loop finds nothing.
                    If (f.Contains(dataName & ",") Or f.Contains(dataName & "_STEP,")) And Not f.Contains("_LAB") Then Exit For
                    oSeries = Nothing
                Next
                ' A chart of another layout: the series of that name, else the one that draws the
                ' chosen point (a value there, visible, no area, no label carrier; not an invisible
                ' waterfall base or the empty part of a variance), else the one at that place.
                If oSeries Is Nothing Then
                    For k As Integer = 1 To oSeriesCollection.Count
                        oSeries = oSeriesCollection.Item(k)
                        If oSeries.Name = SeriesNameFromCbx Then Exit For
                        oSeries = Nothing
                    Next
                End If
                ' This search needs one chosen point; with ID 0 there is no single value to test,
                ' so it is skipped.
                If oSeries Is Nothing AndAlso ID > 0 Then
                    For k As Integer = 1 To oSeriesCollection.Count
                        oSeries = oSeriesCollection.Item(k)
                        Dim v As Object = oSeries.Values
                        ' Excel returns Values as a 1-based array. The AndAlso chain reads v(ID)
                        ' only when ID is in range, and skips empty, text and zero entries.
                        If ID <= UBound(v) AndAlso TypeOf v(ID) Is Double AndAlso v(ID) <> 0 AndAlso oSeries.ChartType <> Excel.XlChartType.xlArea AndAlso Not oSeries.Formula.Contains("_LAB_") AndAlso
                           (oSeries.Format.Fill.Visible = MsoTriState.msoTrue Or oSeries.Format.Line.Visible = MsoTriState.msoTrue) Then Exit For
                        oSeries = Nothing
                    Next
                End If
                ' Last resort: list position n maps to collection item n + 1. Past the end,
                ' nothing is found and the method exits without a message.
                If oSeries Is Nothing AndAlso Series + 1 <= oSeriesCollection.Count Then oSeries = oSeriesCollection.Item(Series + 1)
                If oSeries Is Nothing Then Exit Sub

                ' A missing workbook name makes Item throw. It is caught here so the toggle falls
                ' back to reading the formatting.
                If stateName <> "" Then
                    Try
                        oNameC = oNames.Item(stateName)
                        oRangeC = oNameC.RefersToRange
                    Catch ex As Exception
                        oRangeC = Nothing
                    End Try
                End If

                oPoints = oSeries.Points
                ' A step chart draws each value as two points.
                Dim perValue As Integer = If(ChartType = "STEP", 2, 1)
                ' Example: a step series with 12 points holds 6 values, and value 3 covers points
                ' 5 and 6. An odd last point is dropped by the integer division.
                Dim valueCount As Integer = oPoints.Count \ perValue
                Dim firstValue As Integer = If(ID = 0, 1, ID)
                Dim lastValue As Integer = If(ID = 0, valueCount, ID)
                ' Catches an ID past the last value, and ID 0 on a series with no points
                ' (firstValue 1 > valueCount 0).
                If firstValue > valueCount Then
                    MsgBox(VELBENO_Language.MsgPointSelect, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Exit Sub
                End If

                Dim highlightColor As Drawing.Color = My.Settings.StyleActiveHighlightColor
                ' Converts the setting into the RGB integer Excel uses, so it can be compared with
                ' ForeColor.RGB and the marker colors below.
                Dim highlightRGB As Integer = RGB(highlightColor.R, highlightColor.G, highlightColor.B)
                Dim doPoint As Boolean = (HighlightType = "POINT" Or HighlightType = "BOTH")
                Dim doMarker As Boolean = (HighlightType = "MARKER" Or HighlightType = "BOTH")

                ' The first chosen value decides: highlighted points lose it, others get it.
                oPoint = oPoints.Item((firstValue - 1) * perValue + 1)
                Dim isOn As Boolean
                If oRangeC IsNot Nothing AndAlso oRangeC.Count >= firstValue Then
                    ' The state cell is picked by position in the named range. Only a value of 1
                    ' counts as on; an empty cell gives Val 0, which is off.
                    isOn = (Val(CType(oRangeC.Item(firstValue), Excel.Range).Value) = 1)
                Else
                    ' With "BOTH", only the outline is checked; the marker color decides only for
                    ' "MARKER" alone.
                    isOn = (doPoint AndAlso oPoint.Format.Line.Visible = MsoTriState.msoTrue AndAlso oPoint.Format.Line.ForeColor.RGB = highlightRGB) Or
                           (doMarker AndAlso Not doPoint AndAlso oPoint.MarkerForegroundColor = highlightRGB)
                End If
                VELBENO_COM.Release(oPoint)
                ' One decision covers the whole range, so with ID 0 and mixed states every point
                ' ends up the same.
                Dim turnOn As Boolean = Not isOn

                For v As Integer = firstValue To lastValue
                    ' For STEP charts both points of a value are formatted together, so each step
                    ' keeps one look.
                    For p As Integer = (v - 1) * perValue + 1 To v * perValue
                        oPoint = oPoints.Item(p)
                        If doPoint Then
                            With oPoint.Format.Line
                                If turnOn Then
                                    .Visible = MsoTriState.msoTrue
                                    .ForeColor.RGB = highlightRGB
                                    .Weight = 1.5
                                    .DashStyle = MsoLineDashStyle.msoLineSolid
                                Else
                                    ' Switching off copies the series line format back onto the
                                    ' point rather than clearing the point's own format.
                                    .Visible = oSeries.Format.Line.Visible
                                    .ForeColor.RGB = oSeries.Format.Line.ForeColor.RGB
                                    .Weight = oSeries.Format.Line.Weight
                                    .DashStyle = oSeries.Format.Line.DashStyle
                                End If
                            End With
                        End If
                        If doMarker Then
                            If turnOn Then
                                oPoint.MarkerStyle = Excel.XlMarkerStyle.xlMarkerStyleCircle
                                ' The marker grows by 3, capped at 72, Excel's largest marker
                                ' size. Series size 7 gives 10; 70 gives 72.
                                oPoint.MarkerSize = Math.Min(72, oSeries.MarkerSize + 3)
                                oPoint.MarkerForegroundColor = highlightRGB
                                oPoint.MarkerBackgroundColor = highlightRGB
                            Else
                                oPoint.MarkerStyle = oSeries.MarkerStyle
                                oPoint.MarkerSize = oSeries.MarkerSize
                                ' The restored marker colors come from the series line and fill
                                ' colors, not from the series marker colors.
                                oPoint.MarkerForegroundColor = oSeries.Format.Line.ForeColor.RGB
                                oPoint.MarkerBackgroundColor = oSeries.Format.Fill.ForeColor.RGB
                            End If
                        End If
                        VELBENO_COM.Release(oPoint)
                    Next
                    ' The state cell is written once per value, after its points, and only while
                    ' the range has that many cells.
                    If oRangeC IsNot Nothing AndAlso oRangeC.Count >= v Then
                        CType(oRangeC.Item(v), Excel.Range).Value = If(turnOn, 1, 0)
                    End If
                Next

            Catch ex As Exception
                Log.Error(ex, "Error during highlighting a point on chart: " & ChartType)
            Finally
                ' Runs whether the method returned early, finished or failed, since Exit Sub
                ' inside Try still passes through Finally.
                VELBENO_COM.Release(oPoint)
                VELBENO_COM.Release(oPoints)
                VELBENO_COM.Release(oSeries)
                VELBENO_COM.Release(oSeriesCollection)
                VELBENO_COM.Release(oRangeC)
                VELBENO_COM.Release(oNameC)
                VELBENO_COM.Release(oNames)
                VELBENO_COM.Release(oShape)
                VELBENO_COM.Release(oShapes)
                VELBENO_COM.Release(oChart)
                VELBENO_COM.Release(oSelection)
                VELBENO_COM.Release(oWB)
            End Try
        End Sub

        ''' <summary>
        ''' The line number (1-6) behind a line name of the pane's series list, or the list
        ''' position + 1 when the name is none of them.
        ''' </summary>
        Private Shared Function LineNumber(ByVal seriesName As String, ByVal listIndex As Integer) As Integer
            ' The line names are compared exactly and case-sensitively; the first match gives 1 to
            ' 6, and unset (Nothing) entries are skipped.
            Dim lineNames() As String = {VELBENO_Language.TPSeriesLineName1, VELBENO_Language.TPSeriesLineName2, VELBENO_Language.TPSeriesLineName3,
                                         VELBENO_Language.TPSeriesLineName4, VELBENO_Language.TPSeriesLineName5, VELBENO_Language.TPSeriesLineName6}
            For i As Integer = 0 To lineNames.Length - 1
                If lineNames(i) IsNot Nothing AndAlso lineNames(i) = seriesName Then Return i + 1
            Next
            Return listIndex + 1
        End Function

    End Class

End Class
