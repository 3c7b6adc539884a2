Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class VELBENO_ChartsMisc

    Partial Public Class VELBENO_VarianceLine

        ''' <summary>
        ''' Adds variance line n (the next number of the chart) between points FirstPoint and
        ''' SecondPoint (1-based) of the selected add-in chart: a horizontal line from each point
        ''' to the line position (LINE_POS, one category beyond the data and beyond the chart's
        ''' other variance lines), a vertical line there between the two values (the increase in
        ''' the positive, the decrease in the negative colour of LblIncr: GOOD, BAD or NEUTRAL)
        ''' and its labels: the absolute (Absolute) and the relative (Relative) difference.
        ''' The value of each end is looked up by INDEX in the chart's _VL0_ range of its series:
        ''' _VL0_F (front) or _VL0_B (back) chosen by SeriesFirst / SeriesSecond for charts with
        ''' two series and by FType (1 front, 2 back) for one-series choices, _VL0_Dif1 /
        ''' _VL0_Dif2 for line, step and stacked charts.
        ''' Everything lives in one row of the calc sheet, named PrefixCht_N_TYPE_VLn, with the
        ''' cells named Prefix_N_TYPE_VLn_FIRST, _SECOND, _LINE_POS, _FIRST_VAL, _SECOND_VAL,
        ''' _POZIOM_FIRST / _POZIOM_SECOND (length of the horizontal lines), _VERTICAL_PL /
        ''' _VERTICAL_MN (the vertical line up / down), _LAB_SWITCH_ABS / _REL (1 shows the label),
        ''' _LAB_VAL_ABS / _REL (the label values), _LAB_VAL_CHECK (relative unit: 0 %, 1 number,
        ''' 2 pp, 3 bps), _LAB_POS / _LAB_FREE (label positions) and _NO; and in the five series
        ''' "Variance line n.1 HOR", ".2 HOR", ".3 VER", ".4 VER" and ".5 LAB" that Delete, Move,
        ''' ChangePoints, ChangeLabelFormat, ChangeLineFormat, HighlightLabel, RePositionVL and the
        ''' edit pane work on. The chart is then widened (or heightened) to the new line.
        ''' </summary>
        Public Shared Sub Create(ByVal FirstPoint As Integer,
                ByVal SecondPoint As Integer,
                ByVal Absolute As Boolean,
                ByVal Relative As Boolean,
                ByVal FType As Integer,
                ByVal LblIncr As String,
                ByVal SeriesFirst As Integer,
                ByVal SeriesSecond As Integer,
                ByVal Dif1 As Integer,
                ByVal Dif2 As Integer,
                ByVal FirstPointID As Integer,
                ByVal SecondPointID As Integer)

            Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim xlBook As Excel.Workbook = Nothing
            Dim xlNames As Excel.Names = Nothing
            Dim xlName As Excel.Name = Nothing
            Dim xlSelection As Object = Nothing
            Dim xlChart As Excel.Chart = Nothing
            Dim xlChartArea As Excel.ChartArea = Nothing
            Dim xlPlotArea As Excel.PlotArea = Nothing
            Dim xlShapes As Excel.Shapes = Nothing
            Dim xlShape As Excel.Shape = Nothing
            Dim xlCalcSheet As Excel.Worksheet = Nothing
            Dim xlChartSheet As Excel.Worksheet = Nothing
            Dim xlCells As Excel.Range = Nothing
            Dim xlLast As Excel.Range = Nothing
            Dim xlRange As Excel.Range = Nothing
            Dim xlSeriesCollection As Excel.SeriesCollection = Nothing
            Dim xlSeries As Excel.Series = Nothing
            Dim xlErrorBars As Excel.ErrorBars = Nothing
            Dim xlLabels As Excel.DataLabels = Nothing
            Dim xlLabel As Excel.DataLabel = Nothing

            Try
                xlBook = xlApp.ActiveWorkbook
                xlNames = xlBook.Names
                xlSelection = xlApp.Selection
                If Not (TypeName(xlSelection) = "ChartArea" Or TypeName(xlSelection) = "PlotArea") Then Exit Sub
                If FirstPoint < 1 Or SecondPoint < 1 Then
                    MsgBox(VELBENO_Language.MsgVLNotSelectedFirstPoint, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Sub
                End If
                If FirstPoint = SecondPoint Then
                    MsgBox(VELBENO_Language.MsgVLNotSelectedSecondPoint, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Sub
                End If

                xlChart = xlApp.ActiveChart
                xlChartArea = xlChart.ChartArea
                xlPlotArea = xlChart.PlotArea
                xlShapes = xlChart.Shapes
                xlShape = xlShapes.Item(1)
                Dim shapeName As String = xlShape.Name
                If Left(shapeName, VELBENO_Language.PrefixCht.Length) <> VELBENO_Language.PrefixCht Then Exit Sub
                Dim hashPos As Integer = shapeName.IndexOf("#")
                Dim typeStart As Integer = shapeName.IndexOf("_", shapeName.IndexOf("_") + 1)
                Dim chartType As String = Mid(shapeName, typeStart + 2, hashPos - typeStart - 1)
                Dim seriesDigit As String = shapeName.Substring(hashPos + 1, 1)
                Dim isTornadoT As Boolean = (chartType = "TORNADO" AndAlso Right(shapeName, 1) = "T")
                Dim chartName As String = Left(shapeName, hashPos)
                Dim baseName As String = Replace(chartName, VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                Dim vertical As Boolean = IsVertical(chartType)

                ' The lookup range of each end.
                Dim lookFirst As String, lookSecond As String
                Select Case chartType
                    Case "LINE", "STEP", "STACKEDHORSTD", "STACKEDVERSTD"
                        lookFirst = baseName & "_VL0_" & Math.Max(Dif1, 1)
                        lookSecond = baseName & "_VL0_" & Math.Max(Dif2, 1)
                    Case "TORNADO"
                        lookFirst = baseName & If(FType = 2, "_VL0_B", "_VL0_F")
                        lookSecond = lookFirst
                    Case Else
                        If seriesDigit = "2" Or chartType = "FOOTHOR" Or chartType = "FOOTVER" Then
                            If SeriesFirst >= 0 Or SeriesSecond >= 0 Then
                                lookFirst = baseName & If(SeriesFirst = 1, "_VL0_B", "_VL0_F")
                                lookSecond = baseName & If(SeriesSecond = 1, "_VL0_B", "_VL0_F")
                            Else
                                lookFirst = baseName & If(FType = 2, "_VL0_B", "_VL0_F")
                                lookSecond = lookFirst
                            End If
                        Else
                            lookFirst = baseName & "_VL0_F"
                            lookSecond = lookFirst
                        End If
                End Select
                ' Both lookup ranges must exist (Item throws for a missing one), and the points
                ' must be in them.
                Dim lenFirst As Integer = NameCellCount(xlNames, lookFirst)
                Dim lenSecond As Integer = NameCellCount(xlNames, lookSecond)
                If FirstPoint > lenFirst Or SecondPoint > lenSecond Then
                    MsgBox(VELBENO_Language.MsgVLCannotCreate, vbInformation, VELBENO_Language.MsgBoxTITLE)
                    Exit Sub
                End If

                ' Number of the new line, and where the other lines of the chart stand.
                Dim dataLength As Integer = 0
                For Each suffix As String In {"_VL0_F", "_VL0_B", "_VL0_1", "_VL0_2", "_VL0_3", "_VL0_4", "_VL0_5", "_VL0_6", "_VL0_7", "_VL0_8"}
                    dataLength = Math.Max(dataLength, NameCellCount(xlNames, baseName & suffix))
                Next
                Dim vlIndex As Integer = 0
                Dim linePos As Double = dataLength + If(IsHalfStep(chartType), 1.5, 1)
                Dim vlLabel As String = chartName & "_VL"
                For i As Integer = 1 To xlNames.Count
                    xlName = xlNames.Item(i)
                    Dim existing As String = xlName.Name
                    Dim n As Integer
                    If existing.StartsWith(vlLabel) AndAlso Integer.TryParse(existing.Substring(vlLabel.Length), n) Then
                        vlIndex = Math.Max(vlIndex, n)
                        Dim posCount As Integer = NameCellCount(xlNames, baseName & "_VL" & n & "_LINE_POS")
                        If posCount > 0 Then
                            xlRange = xlNames.Item(baseName & "_VL" & n & "_LINE_POS").RefersToRange
                            linePos = Math.Max(linePos, CDbl(xlRange.Value) + 1)
                            VELBENO_COM.Release(xlRange)
                        End If
                    End If
                    VELBENO_COM.Release(xlName)
                Next
                vlIndex += 1
                VL_counter = vlIndex
                Dim vl As String = baseName & "_VL" & vlIndex

                ' Size of one category before the line is added.
                Dim extentBefore As Double = CategoryExtent(xlChart, vertical)
                Dim chartLength As Double = If(vertical, xlChartArea.Height, xlChartArea.Width)
                Dim perCategory As Double = If(extentBefore > 0, Math.Round(chartLength / extentBefore, 0), VELBENO_Language.ChtSizeFront)

                ' The row on the calc sheet, below everything on it.
                xlCalcSheet = xlBook.Worksheets(VELBENO_Language.CalcSheetName)
                xlCells = xlCalcSheet.Cells
                xlLast = xlCells.Find("*", , , , XlSearchOrder.xlByRows, XlSearchDirection.xlPrevious)
                Dim row As Long = If(xlLast Is Nothing, VELBENO_Language.CalcSheetFirstRow, Math.Max(xlLast.Row + 1, VELBENO_Language.CalcSheetFirstRow))
                Dim cellOf = Function(offset As Integer) As String
                                 Return "$" & VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + offset)) & "$" & row
                             End Function
                Dim setCell = Sub(offset As Integer, content As Object, suffix As String)
                                  Dim c As Excel.Range = xlCalcSheet.Range(cellOf(offset))
                                  If TypeOf content Is String AndAlso CStr(content).StartsWith("=") Then
                                      c.Formula = content
                                  Else
                                      c.Value = content
                                  End If
                                  If suffix <> "" Then VELBENO_COM.Release(xlNames.Add(vl & suffix, c, VELBENO_Language.CalcSheetNamesVisible))
                                  VELBENO_COM.Release(c)
                              End Sub

                Dim firstPos As Double = FirstPoint, secondPos As Double = SecondPoint
                Dim plusStr As String = ")"
                If chartType = "BAR" Then
                    firstPos -= 0.5 : secondPos -= 0.5 : plusStr = "+0.5)"
                ElseIf isTornadoT Then
                    firstPos += 1 : secondPos += 1
                End If

                setCell(0, vl, "")
                setCell(1, firstPos, "_FIRST")
                setCell(2, secondPos, "_SECOND")
                setCell(3, linePos, "_LINE_POS")
                ' The lookup reads the position cell itself, as ChangePoints writes it.
                Dim indexFirst As String = cellOf(1)
                Dim indexSecond As String = cellOf(2)
                setCell(4, "=INDEX(" & lookFirst & "," & indexFirst & plusStr, "_FIRST_VAL")
                setCell(5, "=INDEX(" & lookSecond & "," & indexSecond & plusStr, "_SECOND_VAL")
                setCell(6, "=" & cellOf(3) & "-" & cellOf(1), "_POZIOM_FIRST")
                setCell(7, "=" & cellOf(3) & "-" & cellOf(2), "_POZIOM_SECOND")
                setCell(8, "=MAX(" & cellOf(5) & "-" & cellOf(4) & ",0)", "_VERTICAL_PL")
                setCell(9, "=MAX(" & cellOf(4) & "-" & cellOf(5) & ",0)", "_VERTICAL_MN")
                setCell(10, If(Absolute, 1, 0), "_LAB_SWITCH_ABS")
                setCell(11, If(Relative, 1, 0), "_LAB_SWITCH_REL")
                setCell(12, "=" & cellOf(5) & "-" & cellOf(4), "_LAB_VAL_ABS")
                ' The relative value in the unit _LAB_VAL_CHECK names: ratio (shown as %), number
                ' of percent, percentage points, basis points.
                Dim ratio As String = "(" & cellOf(5) & "-" & cellOf(4) & ")/ABS(" & cellOf(4) & ")"
                setCell(13, "=IF(" & cellOf(4) & "=0,NA(),IF(" & cellOf(14) & "=0," & ratio & ",IF(" & cellOf(14) & "=3," & ratio & "*10000," & ratio & "*100)))", "_LAB_VAL_REL")
                setCell(14, 0, "_LAB_VAL_CHECK")
                setCell(15, vlIndex, "_NO")
                ' Label positions across the value axis: the middle of the vertical line; a
                ' label that is off gets #N/A, so no point and no label.
                Dim middle As String = "(" & cellOf(4) & "+" & cellOf(5) & ")/2"
                setCell(16, "=" & middle, "")
                setCell(17, "=IF(" & cellOf(10) & "=1," & middle & ",NA())", "")
                setCell(18, "=IF(" & cellOf(11) & "=1," & middle & ",NA())", "")
                ' ... and along the categories: at the line, then a category beyond it, where Move
                ' and Delete take the chart to end (their count of categories and their size per
                ' category come from the furthest of these).
                setCell(19, "=" & cellOf(3), "")
                setCell(20, "=" & cellOf(3) & "+1", "")
                setCell(21, "=" & cellOf(3) & "+1", "")
                VELBENO_COM.Release(xlNames.Add(vl & "_LAB_POS", xlCalcSheet.Range(cellOf(16) & ":" & cellOf(18)), VELBENO_Language.CalcSheetNamesVisible))
                VELBENO_COM.Release(xlNames.Add(vl & "_LAB_FREE", xlCalcSheet.Range(cellOf(19) & ":" & cellOf(21)), VELBENO_Language.CalcSheetNamesVisible))
                VELBENO_COM.Release(xlNames.Add(chartName & "_VL" & vlIndex, xlCalcSheet.Range(cellOf(0) & ":" & cellOf(21)), VELBENO_Language.CalcSheetNamesVisible))
                xlRange = xlCalcSheet.Range(cellOf(12))
                xlRange.NumberFormat = "+#,##0;-#,##0"
                VELBENO_COM.Release(xlRange)
                xlRange = xlCalcSheet.Range(cellOf(13))
                xlRange.NumberFormat = "+#,##0%;-#,##0%"
                VELBENO_COM.Release(xlRange)
                xlCalcSheet.Calculate()

                ' The series, referring to the names through the chart's sheet.
                xlChartSheet = CType(CType(xlChart.Parent, Excel.ChartObject).Parent, Excel.Worksheet)
                Dim refOf = Function(suffix As String) As String
                                Return "='" & xlChartSheet.Name.Replace("'", "''") & "'!" & vl & suffix
                            End Function
                Dim posColor, negColor As Color
                Select Case LblIncr
                    Case "BAD"
                        posColor = My.Settings.StyleActiveVarLineColorNeg : negColor = My.Settings.StyleActiveVarLineColorPos
                    Case "NEUTRAL"
                        posColor = My.Settings.StyleActiveVarLineColorNeutral : negColor = My.Settings.StyleActiveVarLineColorNeutral
                    Case Else
                        posColor = My.Settings.StyleActiveVarLineColorPos : negColor = My.Settings.StyleActiveVarLineColorNeg
                End Select
                Dim neutral As Color = My.Settings.StyleActiveVarLineColorNeutral
                xlSeriesCollection = xlChart.SeriesCollection
                ' Along the categories: horizontal lines for column-like charts.
                Dim alongDir As XlErrorBarDirection = If(vertical, XlErrorBarDirection.xlY, XlErrorBarDirection.xlX)
                Dim acrossDir As XlErrorBarDirection = If(vertical, XlErrorBarDirection.xlX, XlErrorBarDirection.xlY)
                AddLineSeries(xlSeriesCollection, "Variance line " & vlIndex & ".1 HOR", refOf("_FIRST"), refOf("_FIRST_VAL"), vertical,
                              alongDir, XlErrorBarInclude.xlErrorBarIncludePlusValues, refOf("_POZIOM_FIRST"), neutral, 0.75)
                AddLineSeries(xlSeriesCollection, "Variance line " & vlIndex & ".2 HOR", refOf("_SECOND"), refOf("_SECOND_VAL"), vertical,
                              alongDir, XlErrorBarInclude.xlErrorBarIncludePlusValues, refOf("_POZIOM_SECOND"), neutral, 0.75)
                AddLineSeries(xlSeriesCollection, "Variance line " & vlIndex & ".3 VER", refOf("_LINE_POS"), refOf("_FIRST_VAL"), vertical,
                              acrossDir, XlErrorBarInclude.xlErrorBarIncludePlusValues, refOf("_VERTICAL_PL"), posColor, 2)
                AddLineSeries(xlSeriesCollection, "Variance line " & vlIndex & ".4 VER", refOf("_LINE_POS"), refOf("_FIRST_VAL"), vertical,
                              acrossDir, XlErrorBarInclude.xlErrorBarIncludeMinusValues, refOf("_VERTICAL_MN"), negColor, 2)

                ' The labels: point 2 the absolute, point 3 the relative difference, each linked
                ' to its value cell so it shows it in the cell's number format.
                xlSeries = xlSeriesCollection.NewSeries
                xlSeries.Name = "Variance line " & vlIndex & ".5 LAB"
                xlSeries.ChartType = XlChartType.xlXYScatter
                If vertical Then
                    xlSeries.XValues = refOf("_LAB_POS")
                    xlSeries.Values = refOf("_LAB_FREE")
                Else
                    xlSeries.XValues = refOf("_LAB_FREE")
                    xlSeries.Values = refOf("_LAB_POS")
                End If
                xlSeries.MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
                xlSeries.Format.Line.Visible = MsoTriState.msoFalse
                xlSeries.HasDataLabels = True
                xlLabels = xlSeries.DataLabels
                xlLabels.ShowValue = True
                Try
                    With xlLabels.Font
                        .Name = My.Settings.StyleActiveFontDLabelsFont.Name
                        .Size = My.Settings.StyleActiveFontDLabelsFont.Size
                        .Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                        .Color = RGB(My.Settings.StyleActiveFontDLabelsColor.R, My.Settings.StyleActiveFontDLabelsColor.G, My.Settings.StyleActiveFontDLabelsColor.B)
                    End With
                Catch exFont As Exception
                    Log.Warn(exFont, "Variance line label font")
                End Try
                xlLabel = xlLabels.Item(1)
                xlLabel.Text = ""
                VELBENO_COM.Release(xlLabel)
                xlLabel = xlLabels.Item(2)
                xlLabel.Formula = "='" & xlCalcSheet.Name & "'!" & cellOf(12)
                xlLabel.Position = If(vertical, XlDataLabelPosition.xlLabelPositionRight, XlDataLabelPosition.xlLabelPositionCenter)
                VELBENO_COM.Release(xlLabel)
                xlLabel = xlLabels.Item(3)
                xlLabel.Formula = "='" & xlCalcSheet.Name & "'!" & cellOf(13)
                xlLabel.Position = XlDataLabelPosition.xlLabelPositionBelow
                VELBENO_COM.Release(xlLabel)
                VELBENO_COM.Release(xlLabels)
                VELBENO_COM.Release(xlSeries)

                ' The chart grows by the categories the line needs, at its size per category.
                Dim extentAfter As Double = CategoryExtent(xlChart, vertical)
                If extentAfter > extentBefore Then
                    For i As Integer = 1 To xlSeriesCollection.Count
                        xlSeries = xlSeriesCollection.Item(i)
                        If xlSeries.Name = "SizeControl" Then
                            Dim zeros(xlApp.WorksheetFunction.RoundDown(linePos, 0)) As Object
                            For z As Integer = 0 To UBound(zeros)
                                zeros(z) = 0
                            Next
                            xlSeries.Values = zeros
                        End If
                        VELBENO_COM.Release(xlSeries)
                    Next
                    If vertical Then
                        xlChartArea.Height = xlApp.WorksheetFunction.RoundDown(extentAfter, 0) * perCategory
                        xlPlotArea.InsideHeight = xlChartArea.Height - 1
                        xlPlotArea.Height = xlChartArea.Height - 1
                    Else
                        xlChartArea.Width = xlApp.WorksheetFunction.RoundDown(extentAfter, 0) * perCategory
                        xlPlotArea.InsideWidth = xlChartArea.Width - 1
                        xlPlotArea.Width = xlChartArea.Width - 1
                    End If
                End If
                xlChartArea.Select()

            Catch ex As Exception
                Log.Error(ex, "Error during variance line creation (inside sub)")
            Finally
                VELBENO_COM.Release(xlLabel)
                VELBENO_COM.Release(xlLabels)
                VELBENO_COM.Release(xlErrorBars)
                VELBENO_COM.Release(xlSeries)
                VELBENO_COM.Release(xlSeriesCollection)
                VELBENO_COM.Release(xlRange)
                VELBENO_COM.Release(xlLast)
                VELBENO_COM.Release(xlCells)
                VELBENO_COM.Release(xlChartSheet)
                VELBENO_COM.Release(xlCalcSheet)
                VELBENO_COM.Release(xlShape)
                VELBENO_COM.Release(xlShapes)
                VELBENO_COM.Release(xlPlotArea)
                VELBENO_COM.Release(xlChartArea)
                VELBENO_COM.Release(xlChart)
                VELBENO_COM.Release(xlSelection)
                VELBENO_COM.Release(xlName)
                VELBENO_COM.Release(xlNames)
                VELBENO_COM.Release(xlBook)
            End Try
        End Sub

        ''' <summary>Charts whose categories run down the value axis (bars).</summary>
        Private Shared Function IsVertical(ByVal chartType As String) As Boolean
            Select Case chartType
                Case "BAR", "WATERFALLVER", "FOOTVER", "TORNADO", "VARIANCEWATVER", "STACKEDVERSTD"
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>The types whose line sits half a category further out, as RePositionVL keeps it.</summary>
        Private Shared Function IsHalfStep(ByVal chartType As String) As Boolean
            Select Case chartType
                Case "WATERFALLVER", "VARIANCEWATVER", "FOOTVER", "TORNADO", "STACKEDVERSTD"
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>The number of cells of a workbook name's range, 0 for a missing name.</summary>
        Private Shared Function NameCellCount(ByVal xlNames As Excel.Names, ByVal name As String) As Integer
            Dim nm As Excel.Name = Nothing
            Dim rng As Excel.Range = Nothing
            Try
                nm = xlNames.Item(name)
                rng = nm.RefersToRange
                Return rng.Count
            Catch ex As Exception
                Return 0
            Finally
                VELBENO_COM.Release(rng)
                VELBENO_COM.Release(nm)
            End Try
        End Function

        ''' <summary>
        ''' The number of categories the chart shows, counted as Delete and Move count them: the
        ''' points of the data series and, for free-label series, their positions.
        ''' </summary>
        Private Shared Function CategoryExtent(ByVal chart As Excel.Chart, ByVal vertical As Boolean) As Double
            Dim seriesCol As Excel.SeriesCollection = chart.SeriesCollection
            Dim ser As Excel.Series = Nothing
            Dim extent As Double = 0
            Try
                For i As Integer = 1 To seriesCol.Count
                    ser = seriesCol.Item(i)
                    Dim f As String = ser.Formula
                    If f.Contains("LAB_FREE") Then
                        Try
                            Dim positions As Object = If(vertical, ser.Values, ser.XValues)
                            For Each p As Object In CType(positions, Array)
                                If IsNumeric(p) AndAlso CDbl(p) > extent Then extent = CDbl(p)
                            Next
                        Catch ex As Exception
                        End Try
                    ElseIf Not (vertical AndAlso (f.Contains("VAL") Or f.Contains("SCALE") Or f.Contains("LAB_POS"))) AndAlso Not ser.Name.StartsWith("Variance line") Then
                        extent = Math.Max(extent, ser.Points.Count)
                    End If
                    VELBENO_COM.Release(ser)
                Next
            Finally
                VELBENO_COM.Release(ser)
                VELBENO_COM.Release(seriesCol)
            End Try
            Return extent
        End Function

        ''' <summary>
        ''' A scatter series of one invisible point at (position, value) (swapped for vertical
        ''' charts) that draws its line as a custom error bar of the named length.
        ''' </summary>
        Private Shared Sub AddLineSeries(ByVal seriesCol As Excel.SeriesCollection, ByVal name As String, ByVal positionRef As String, ByVal valueRef As String,
                                         ByVal vertical As Boolean, ByVal direction As XlErrorBarDirection, ByVal include As XlErrorBarInclude,
                                         ByVal amountRef As String, ByVal color As Color, ByVal weight As Single)
            Dim ser As Excel.Series = seriesCol.NewSeries
            Dim bars As Excel.ErrorBars = Nothing
            Try
                ser.Name = name
                ser.ChartType = XlChartType.xlXYScatter
                If vertical Then
                    ser.XValues = valueRef
                    ser.Values = positionRef
                Else
                    ser.XValues = positionRef
                    ser.Values = valueRef
                End If
                ser.MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
                ser.Format.Line.Visible = MsoTriState.msoFalse
                If include = XlErrorBarInclude.xlErrorBarIncludeMinusValues Then
                    ser.ErrorBar(direction, include, XlErrorBarType.xlErrorBarTypeCustom, "={0}", amountRef)
                Else
                    ser.ErrorBar(direction, include, XlErrorBarType.xlErrorBarTypeCustom, amountRef, "={0}")
                End If
                bars = ser.ErrorBars
                bars.EndStyle = XlEndStyleCap.xlNoCap
                bars.Format.Line.Visible = MsoTriState.msoTrue
                bars.Format.Line.ForeColor.RGB = RGB(color.R, color.G, color.B)
                bars.Format.Line.Weight = weight
            Finally
                VELBENO_COM.Release(bars)
                VELBENO_COM.Release(ser)
            End Try
        End Sub

    End Class

End Class
