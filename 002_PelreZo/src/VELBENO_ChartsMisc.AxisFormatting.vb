' Restyles the lines of data points in a variance chart using the colour, weight and line styles
' stored in My.Settings for one of four scenarios. The chart comes from the current Excel
' selection (chart area or plot area) or, when drawing objects are selected, from the chart the
' caller passes in. The name of the chart's first embedded shape gives a chart kind and a key for
' a workbook-level named range, and the series whose formula mentions that range is the one
' restyled. Either every point of that series is formatted (ID 0) or only point ID+1. Errors are
' logged, not thrown, and the Finally block hands every COM reference to VELBENO_COM.Release.
Imports System.Reflection
Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core

Partial Public Class VELBENO_ChartsMisc
    Partial Public Class VELBENO_Formatting
        ''' <summary>
        ''' ID 0 formats every point of the matched series, and a positive ID formats the single
        ''' point at 1-based position ID+1. Scenario picks one of four sets of settings, and any
        ''' value outside 1 to 4 falls back to Scenario 1. paramChart is read only when the
        ''' selection is DrawingObjects, so a caller in that state must pass the chart.
        ''' </summary>
        Public Shared Sub ChangeAxisFormatting(ByVal ID As Integer, ByVal Scenario As Integer, Optional ByVal paramChart As Excel.Chart = Nothing)


            ' Declared at method level, so when LineStyle is outside 0 to 4 the value from the
            ' previous point stays in place.
            Dim Line As MsoLineStyle
            ' Like Line, this persists across loop iterations, so a LinePatternStyle outside 0 to
            ' 4 leaves the previous pattern in place.
            Dim LinePattern As MsoLineDashStyle
            ' Starts at 0 and is raised to the cell count of the looked-up range, so it bounds the
            ' outer loop in the ID 0 branch. If the name lookup fails it stays 0 and no point is
            ' touched.
            Dim lMaxCount As Integer

            ' The host Excel instance comes from the add-in module. Workbook, sheet, selection and
            ' names are all read from it.
            Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
            ' Every COM handle below starts as Nothing, so the Finally block can pass each one to
            ' VELBENO_COM.Release whether or not the Try body ever reached its assignment.
            Dim xlBook As Excel.Workbook = Nothing
            Dim xlSheet As Excel.Worksheet = Nothing
            Dim xlSelection As Object = Nothing
            Dim xlCalcSheet As Excel.Worksheet = Nothing

            Dim xlSeriesCollection As Excel.SeriesCollection = Nothing
            Dim xlSeries As Excel.Series = Nothing

            Dim xlChartGroup As Excel.ChartGroup = Nothing
            Dim xlChart As Excel.Chart = Nothing
            Dim xlShapes As Excel.Shapes = Nothing
            Dim xlShape As Excel.Shape = Nothing
            Dim xlChartArea As Excel.ChartArea = Nothing
            Dim xlPlotArea As Excel.PlotArea = Nothing

            Dim xlNames As Excel.Names = Nothing
            Dim xlNameX1 As Excel.Name = Nothing
            Dim xlNameX2 As Excel.Name = Nothing
            Dim xlName As Excel.Name = Nothing
            Dim xlNamePreSorted As Excel.Name = Nothing
            Dim xlRangeX1 As Excel.Range = Nothing
            Dim xlRangeX2 As Excel.Range = Nothing
            Dim xlRangeRef As Excel.Range = Nothing
            Dim xlRangeCurrentRow As Excel.Range = Nothing

            Dim xlPoints As Excel.Points = Nothing
            Dim xlPoint As Excel.Point = Nothing
            Dim xlPointX1 As Excel.Point = Nothing

            ' Holds the chart kind cut out of the shape name. It stays empty for shapes without
            ' the chart prefix, and then none of the kind comparisons match.
            Dim ChartIDShort As String = ""

            Try

                ' Workbook names are read from the active workbook, so the named ranges must live
                ' in the workbook the user is working in.
                xlBook = xlApp.ActiveWorkbook
                xlNames = xlBook.Names
                xlSheet = CType(xlApp.ActiveSheet, Excel.Worksheet)
                xlSelection = xlApp.Selection
                Try
                    ' Worksheets(name) throws when no sheet has that name. The exception is logged
                    ' here and xlCalcSheet stays Nothing, which ends the method at the next check.
                    xlCalcSheet = CType(xlBook.Worksheets(VELBENO_Language.CalcSheetName), Excel.Worksheet)
                Catch ex As Exception
                    Log.Error(ex, "Error during changing axis on variance chart. There is no chart data worksheet.")
                End Try

                ' The calc sheet is not otherwise read below. Its presence is only a precondition
                ' before any chart work starts.
                If xlCalcSheet Is Nothing Then
                    Exit Sub
                End If

                ' TypeName gives the COM class name of the selection. Any other selection, for
                ' example a cell range or a single series, makes the method do nothing.
                If TypeName(xlSelection) = "ChartArea" Or TypeName(xlSelection) = "PlotArea" Or TypeName(xlSelection) = "DrawingObjects" Then

                    If TypeName(xlSelection) = "ChartArea" Then
                        xlChartArea = CType(xlSelection, Excel.ChartArea)
                        ' The Parent of a chart area is its chart, which is how the chart is
                        ' reached from the selection.
                        xlChart = CType(xlChartArea.Parent, Excel.Chart)
                    ElseIf TypeName(xlSelection) = "PlotArea" Then
                        xlPlotArea = CType(xlSelection, Excel.PlotArea)
                        xlChart = CType(xlPlotArea.Parent, Excel.Chart)
                    ElseIf TypeName(xlSelection) = "DrawingObjects" Then
                        ' With drawing objects selected there is no selected chart element to
                        ' climb from, so the caller's chart is used. If paramChart is Nothing, the
                        ' next line throws and the outer Catch logs it.
                        xlChart = paramChart
                    End If

                    ' These are the shapes embedded in the chart itself, not the worksheet's
                    ' shapes. The first one carries the identifying name.
                    xlShapes = xlChart.Shapes

                    If Not xlShapes.Item(1) Is Nothing Then
                        xlShape = xlShapes.Item(1)
                    Else
                        Exit Sub
                    End If

                    ' Only shapes whose name starts with the chart prefix are parsed. For other
                    ' shapes the method falls through and formats nothing.
                    If Left(xlShape.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                        ' n is the index of the second underscore, and b is the index of the first
                        ' '#'. The chart kind is the text strictly between them.
                        Dim n As Integer = xlShape.Name.IndexOf("_", xlShape.Name.IndexOf("_") + 1)
                        Dim b As Integer = xlShape.Name.IndexOf("#")
                        Dim Anzahl As Integer = b - n - 1

                        ' Example: for a shape name A_B_VARIANCEHORABS#2, n is 3 and b is 18, so
                        ' Anzahl is 18-3-1 = 14. Mid, which is 1-based, starts at position n+2 = 5
                        ' (index 4) and returns the 14 characters VARIANCEHORABS.
                        ChartIDShort = Mid(xlShape.Name, n + 2, Anzahl)
                        ' ChartID is everything before the '#' with the chart prefix swapped for
                        ' the general prefix. Suffixes are added to it below to form the workbook
                        ' name to look up.
                        Dim ChartID As String = Replace(Left(xlShape.Name, b), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                        ' Passing Missing.Value returns the whole series collection rather than
                        ' one series.
                        xlSeriesCollection = xlChart.SeriesCollection(Missing.Value)

                        ' Only these seven variance chart kinds are restyled. Any other kind
                        ' parsed from a prefixed name is left untouched without a log entry.
                        If ChartIDShort = "VARIANCEHORABS" Or ChartIDShort = "VARIANCEVERABS" Or ChartIDShort = "VARIANCEHORREL" Or ChartIDShort = "VARIANCEVERREL" Or ChartIDShort = "VARIANCEWATHOR" Or ChartIDShort = "VARIANCEWATVER" Or ChartIDShort = "VARIANCEAREAZERO" Then
                            ' isXAxes records that the named range was found, isMatch records that
                            ' a series name is ready for matching, and gefundenerName holds the
                            ' workbook name searched for in series formulas.
                            Dim isXAxes As Boolean = False
                            Dim isMatch As Boolean = False
                            Dim Color As Color
                            Dim Weigth As Double
                            Dim gefundenerName As String = ""
                            Dim iAxis As Integer
                            Dim iPoint As Integer
                            Dim LineStyle As Integer
                            Dim LinePatternStyle As Integer

                            If ID = 0 Then
                                ' The area-zero kind keeps its axis data under the _XAXIS name,
                                ' and every other variance kind uses _DATA_AXIS_PLOT.
                                If ChartIDShort = "VARIANCEAREAZERO" Then
                                    Try
                                        ' Names.Item throws when the name does not exist. The
                                        ' empty Catch then leaves isXAxes False and lMaxCount 0.
                                        xlNameX1 = xlNames.Item(ChartID & "_XAXIS", Missing.Value, Missing.Value)
                                        isXAxes = True
                                        xlRangeX1 = xlNameX1.RefersToRange
                                        If xlRangeX1.Count > lMaxCount Then lMaxCount = xlRangeX1.Count
                                    Catch exc As Exception
                                    End Try
                                Else
                                    Try
                                        xlNameX1 = xlNames.Item(ChartID & "_DATA_AXIS_PLOT", Missing.Value, Missing.Value)
                                        isXAxes = True
                                        xlRangeX1 = xlNameX1.RefersToRange
                                        If xlRangeX1.Count > lMaxCount Then lMaxCount = xlRangeX1.Count
                                    Catch exc As Exception

                                    End Try
                                End If

                                ' Runs once per cell of the named range. Each pass searches the
                                ' series again and formats all points of the series it finds.
                                For iAxis = 1 To lMaxCount
                                    ' Reset each pass, so gefundenerName is set again only while
                                    ' iAxis is within the range's cell count.
                                    isMatch = False
                                    If Not isMatch Then
                                        If isXAxes Then
                                            If iAxis <= xlRangeX1.Count Then
                                                gefundenerName = xlNameX1.Name
                                                isMatch = True
                                            End If
                                        End If
                                    End If

                                    ' Walks from the last series back to the first and stops at
                                    ' the first formula containing the workbook name. When several
                                    ' series reference the range, the highest-numbered one wins.
                                    For iSeries As Integer = xlSeriesCollection.Count To 1 Step -1
                                        ' The previous pass's series is released before the
                                        ' variable is reused, so a COM reference from an earlier
                                        ' iteration is not left alive.
                                        VELBENO_COM.Release(xlSeries)
                                        xlSeries = xlSeriesCollection.Item(iSeries)
                                        If xlSeries.Formula.Contains(gefundenerName) Then
                                            ' The old Points collection is released before the
                                            ' matched series' points replace it.
                                            VELBENO_COM.Release(xlPoints)
                                            xlPoints = xlSeries.Points(Missing.Value)
                                            Exit For
                                        End If
                                        ' A series that does not match is released and cleared, so
                                        ' after the loop xlSeries is either the matched series or
                                        ' Nothing.
                                        VELBENO_COM.Release(xlSeries)
                                        xlSeries = Nothing
                                    Next

                                    ' Each point of the matched series is formatted in turn.
                                    ' Points are 1-based.
                                    For iPoint = 1 To xlPoints.Count
                                        VELBENO_COM.Release(xlPoint)
                                        ' The previous point is released before the next is
                                        ' fetched, which keeps at most one point reference alive.
                                        xlPoint = xlPoints.Item(iPoint)

                                        ' The two relative kinds read the VarRel settings. Every
                                        ' other accepted kind (absolute, waterfall and area-zero)
                                        ' reads the VarAbs settings.
                                        If ChartIDShort = "VARIANCEHORREL" Or ChartIDShort = "VARIANCEVERREL" Then
                                            Select Case Scenario
                                                Case 1
                                                    Color = My.Settings.StyleActiveVarRelAxisScenario1Color
                                                    Weigth = My.Settings.StyleActiveVarRelAxisScenario1Weight
                                                    LineStyle = My.Settings.StyleActiveVarRelAxisScenario1LineStyle
                                                    LinePatternStyle = My.Settings.StyleActiveVarRelAxisScenario1LinePattern
                                                Case 2
                                                    Color = My.Settings.StyleActiveVarRelAxisScenario2Color
                                                    Weigth = My.Settings.StyleActiveVarRelAxisScenario2Weight
                                                    LineStyle = My.Settings.StyleActiveVarRelAxisScenario2LineStyle
                                                    LinePatternStyle = My.Settings.StyleActiveVarRelAxisScenario2LinePattern
                                                Case 3
                                                    Color = My.Settings.StyleActiveVarRelAxisScenario3Color
                                                    Weigth = My.Settings.StyleActiveVarRelAxisScenario3Weight
                                                    LineStyle = My.Settings.StyleActiveVarRelAxisScenario3LineStyle
                                                    LinePatternStyle = My.Settings.StyleActiveVarRelAxisScenario3LinePattern
                                                Case 4
                                                    Color = My.Settings.StyleActiveVarRelAxisScenario4Color
                                                    Weigth = My.Settings.StyleActiveVarRelAxisScenario4Weight
                                                    LineStyle = My.Settings.StyleActiveVarRelAxisScenario4LineStyle
                                                    LinePatternStyle = My.Settings.StyleActiveVarRelAxisScenario4LinePattern
                                                ' Scenario values other than 1 to 4, for example 0
                                                ' or 7, use the Scenario 1 settings.
                                                Case Else
                                                    Color = My.Settings.StyleActiveVarRelAxisScenario1Color
                                                    Weigth = My.Settings.StyleActiveVarRelAxisScenario1Weight
                                                    LineStyle = My.Settings.StyleActiveVarRelAxisScenario1LineStyle
                                                    LinePatternStyle = My.Settings.StyleActiveVarRelAxisScenario1LinePattern
                                            End Select
                                        Else
                                            Select Case Scenario
                                                Case 1
                                                    Color = My.Settings.StyleActiveVarAbsAxisScenario1Color
                                                    Weigth = My.Settings.StyleActiveVarAbsAxisScenario1Weight
                                                    LineStyle = My.Settings.StyleActiveVarAbsAxisScenario1LineStyle
                                                    LinePatternStyle = My.Settings.StyleActiveVarAbsAxisScenario1LinePattern
                                                Case 2
                                                    Color = My.Settings.StyleActiveVarAbsAxisScenario2Color
                                                    Weigth = My.Settings.StyleActiveVarAbsAxisScenario2Weight
                                                    LineStyle = My.Settings.StyleActiveVarAbsAxisScenario2LineStyle
                                                    LinePatternStyle = My.Settings.StyleActiveVarAbsAxisScenario2LinePattern
                                                Case 3
                                                    Color = My.Settings.StyleActiveVarAbsAxisScenario3Color
                                                    Weigth = My.Settings.StyleActiveVarAbsAxisScenario3Weight
                                                    LineStyle = My.Settings.StyleActiveVarAbsAxisScenario3LineStyle
                                                    LinePatternStyle = My.Settings.StyleActiveVarAbsAxisScenario3LinePattern
                                                Case 4
                                                    Color = My.Settings.StyleActiveVarAbsAxisScenario4Color
                                                    Weigth = My.Settings.StyleActiveVarAbsAxisScenario4Weight
                                                    LineStyle = My.Settings.StyleActiveVarAbsAxisScenario4LineStyle
                                                    LinePatternStyle = My.Settings.StyleActiveVarAbsAxisScenario4LinePattern
                                                ' Same fallback as the relative branch: an unknown
                                                ' scenario uses the Scenario 1 absolute settings.
                                                Case Else
                                                    Color = My.Settings.StyleActiveVarAbsAxisScenario1Color
                                                    Weigth = My.Settings.StyleActiveVarAbsAxisScenario1Weight
                                                    LineStyle = My.Settings.StyleActiveVarAbsAxisScenario1LineStyle
                                                    LinePatternStyle = My.Settings.StyleActiveVarAbsAxisScenario1LinePattern
                                            End Select
                                        End If

                                        ' Set to True only for pattern codes 0 and 2, and it
                                        ' selects the square-dot or round-dot style below.
                                        Dim isDotted = False
                                        ' Maps the stored integer 0 to 4 onto an Office compound
                                        ' line style. Example: a setting of 2 gives
                                        ' msoLineThickThin.
                                        Select Case LineStyle
                                            Case 0
                                                Line = MsoLineStyle.msoLineSingle
                                            Case 1
                                                Line = MsoLineStyle.msoLineThinThin
                                            Case 2
                                                Line = MsoLineStyle.msoLineThickThin
                                            Case 3
                                                Line = MsoLineStyle.msoLineThinThick
                                            Case 4
                                                Line = MsoLineStyle.msoLineThickBetweenThin
                                        End Select
                                        ' Maps the stored integer 0 to 4 onto an Office dash
                                        ' style. Example: a setting of 3 gives msoLineDashDot.
                                        Select Case LinePatternStyle
                                            Case 0
                                                LinePattern = MsoLineDashStyle.msoLineSolid
                                                isDotted = True
                                            Case 1
                                                LinePattern = MsoLineDashStyle.msoLineSysDot
                                            Case 2
                                                LinePattern = MsoLineDashStyle.msoLineDash
                                                isDotted = True
                                            Case 3
                                                LinePattern = MsoLineDashStyle.msoLineDashDot
                                            Case 4
                                                LinePattern = MsoLineDashStyle.msoLineDashDotDot
                                        End Select

                                        ' A point can come back as Nothing, and this guard skips
                                        ' formatting it.
                                        If Not xlPoint Is Nothing Then
                                            ' Rebuilds the colour from its ARGB parts so the
                                            ' settings value is used as a plain colour.
                                            Dim rgbColor As Color = Color.FromArgb(Color.A, Color.R, Color.G, Color.B)
                                            ' ColorTranslator.ToOle converts the .NET colour into
                                            ' the OLE BGR integer that Office's ForeColor.RGB
                                            ' expects.
                                            xlPoint.Format.Line.ForeColor.RGB = System.Drawing.ColorTranslator.ToOle(rgbColor)
                                            xlPoint.Format.Line.Weight = Weigth

                                            If isDotted Then
                                                xlPoint.Format.Line.DashStyle = MsoLineDashStyle.msoLineSquareDot
                                            Else
                                                xlPoint.Format.Line.DashStyle = MsoLineDashStyle.msoLineRoundDot
                                            End If

                                            ' The dash style from the scenario setting is applied
                                            ' after the dot style chosen by isDotted.
                                            xlPoint.Format.Line.DashStyle = LinePattern
                                            xlPoint.Format.Line.Style = Line
                                        End If
                                    Next
                                Next
                            Else
                                ' The single-point branch uses the same per-kind choice of range
                                ' name as the ID 0 branch, but it needs no loop count.
                                If ChartIDShort = "VARIANCEAREAZERO" Then
                                    Try
                                        ' A missing name throws here, and the empty Catch leaves
                                        ' isXAxes False. No series can then match, so no point is
                                        ' formatted.
                                        xlNameX1 = xlNames.Item(ChartID & "_XAXIS", Missing.Value, Missing.Value)

                                        isXAxes = True
                                        xlRangeX1 = xlNameX1.RefersToRange
                                    Catch exc As Exception
                                    End Try
                                    If Not isMatch Then
                                        If isXAxes Then
                                            ' ID must be at most Count-1 because point ID+1 has to
                                            ' exist. Example: with a range of 5 cells, ID 4
                                            ' selects point 5, and ID 5 fails the test, so nothing
                                            ' is formatted.
                                            If ID <= xlRangeX1.Count - 1 Then
                                                gefundenerName = xlNameX1.Name
                                                isMatch = True
                                            End If
                                        End If
                                    End If
                                Else
                                    Try
                                        xlNameX1 = xlNames.Item(ChartID & "_DATA_AXIS_PLOT", Missing.Value, Missing.Value)
                                        isXAxes = True
                                        xlRangeX1 = xlNameX1.RefersToRange
                                    Catch exc As Exception

                                    End Try
                                    If Not isMatch Then
                                        If isXAxes Then
                                            ' Same bound as the area-zero branch: the range's cell
                                            ' count caps the largest ID that can be formatted.
                                            If ID <= xlRangeX1.Count - 1 Then
                                                gefundenerName = xlNameX1.Name
                                                isMatch = True
                                            End If
                                        End If
                                    End If
                                End If
                                ' As in the ID 0 branch, the highest-numbered series whose formula
                                ' contains the name is picked. Without a match, xlPoint stays
                                ' Nothing.
                                For iSeries As Integer = xlSeriesCollection.Count To 1 Step -1
                                    xlSeries = xlSeriesCollection.Item(iSeries)
                                    If isMatch AndAlso xlSeries.Formula.Contains(gefundenerName) Then
                                        xlPoints = xlSeries.Points(Missing.Value)
                                        ' Points are 1-based and ID is 0-based, hence ID + 1.
                                        xlPoint = xlPoints.Item(ID + 1)
                                        Exit For
                                    End If
                                    xlSeries = Nothing
                                Next

                                ' Style settings are picked exactly as in the ID 0 branch: VarRel
                                ' settings for the two relative kinds and VarAbs settings
                                ' otherwise, with Scenario 1 as the fallback.
                                If ChartIDShort = "VARIANCEHORREL" Or ChartIDShort = "VARIANCEVERREL" Then
                                    Select Case Scenario
                                        Case 1
                                            Color = My.Settings.StyleActiveVarRelAxisScenario1Color
                                            Weigth = My.Settings.StyleActiveVarRelAxisScenario1Weight
                                            LineStyle = My.Settings.StyleActiveVarRelAxisScenario1LineStyle
                                            LinePatternStyle = My.Settings.StyleActiveVarRelAxisScenario1LinePattern
                                        Case 2
                                            Color = My.Settings.StyleActiveVarRelAxisScenario2Color
                                            Weigth = My.Settings.StyleActiveVarRelAxisScenario2Weight
                                            LineStyle = My.Settings.StyleActiveVarRelAxisScenario2LineStyle
                                            LinePatternStyle = My.Settings.StyleActiveVarRelAxisScenario2LinePattern
                                        Case 3
                                            Color = My.Settings.StyleActiveVarRelAxisScenario3Color
                                            Weigth = My.Settings.StyleActiveVarRelAxisScenario3Weight
                                            LineStyle = My.Settings.StyleActiveVarRelAxisScenario3LineStyle
                                            LinePatternStyle = My.Settings.StyleActiveVarRelAxisScenario3LinePattern
                                        Case 4
                                            Color = My.Settings.StyleActiveVarRelAxisScenario4Color
                                            Weigth = My.Settings.StyleActiveVarRelAxisScenario4Weight
                                            LineStyle = My.Settings.StyleActiveVarRelAxisScenario4LineStyle
                                            LinePatternStyle = My.Settings.StyleActiveVarRelAxisScenario4LinePattern
                                        Case Else
                                            Color = My.Settings.StyleActiveVarRelAxisScenario1Color
                                            Weigth = My.Settings.StyleActiveVarRelAxisScenario1Weight
                                            LineStyle = My.Settings.StyleActiveVarRelAxisScenario1LineStyle
                                            LinePatternStyle = My.Settings.StyleActiveVarRelAxisScenario1LinePattern
                                    End Select
                                Else
                                    Select Case Scenario
                                        Case 1
                                            Color = My.Settings.StyleActiveVarAbsAxisScenario1Color
                                            Weigth = My.Settings.StyleActiveVarAbsAxisScenario1Weight
                                            LineStyle = My.Settings.StyleActiveVarAbsAxisScenario1LineStyle
                                            LinePatternStyle = My.Settings.StyleActiveVarAbsAxisScenario1LinePattern
                                        Case 2
                                            Color = My.Settings.StyleActiveVarAbsAxisScenario2Color
                                            Weigth = My.Settings.StyleActiveVarAbsAxisScenario2Weight
                                            LineStyle = My.Settings.StyleActiveVarAbsAxisScenario2LineStyle
                                            LinePatternStyle = My.Settings.StyleActiveVarAbsAxisScenario2LinePattern
                                        Case 3
                                            Color = My.Settings.StyleActiveVarAbsAxisScenario3Color
                                            Weigth = My.Settings.StyleActiveVarAbsAxisScenario3Weight
                                            LineStyle = My.Settings.StyleActiveVarAbsAxisScenario3LineStyle
                                            LinePatternStyle = My.Settings.StyleActiveVarAbsAxisScenario3LinePattern
                                        Case 4
                                            Color = My.Settings.StyleActiveVarAbsAxisScenario4Color
                                            Weigth = My.Settings.StyleActiveVarAbsAxisScenario4Weight
                                            LineStyle = My.Settings.StyleActiveVarAbsAxisScenario4LineStyle
                                            LinePatternStyle = My.Settings.StyleActiveVarAbsAxisScenario4LinePattern
                                        Case Else
                                            Color = My.Settings.StyleActiveVarAbsAxisScenario1Color
                                            Weigth = My.Settings.StyleActiveVarAbsAxisScenario1Weight
                                            LineStyle = My.Settings.StyleActiveVarAbsAxisScenario1LineStyle
                                            LinePatternStyle = My.Settings.StyleActiveVarAbsAxisScenario1LinePattern
                                    End Select
                                End If

                                ' Same integer-to-style mappings as the per-point loop, applied
                                ' once for the single selected point.
                                Dim isDotted = False
                                Select Case LineStyle
                                    Case 0
                                        Line = MsoLineStyle.msoLineSingle
                                    Case 1
                                        Line = MsoLineStyle.msoLineThinThin
                                    Case 2
                                        Line = MsoLineStyle.msoLineThickThin
                                    Case 3
                                        Line = MsoLineStyle.msoLineThinThick
                                    Case 4
                                        Line = MsoLineStyle.msoLineThickBetweenThin
                                End Select
                                Select Case LinePatternStyle
                                    Case 0
                                        LinePattern = MsoLineDashStyle.msoLineSolid
                                        isDotted = True
                                    Case 1
                                        LinePattern = MsoLineDashStyle.msoLineSysDot
                                    Case 2
                                        LinePattern = MsoLineDashStyle.msoLineDash
                                        isDotted = True
                                    Case 3
                                        LinePattern = MsoLineDashStyle.msoLineDashDot
                                    Case 4
                                        LinePattern = MsoLineDashStyle.msoLineDashDotDot
                                End Select

                                ' Without a matching series or with an out-of-range ID, xlPoint is
                                ' Nothing and the formatting is skipped.
                                If Not xlPoint Is Nothing Then
                                    Dim rgbColor As Color = Color.FromArgb(Color.A, Color.R, Color.G, Color.B)
                                    ' Colour conversion is the same as in the loop: ARGB parts to
                                    ' a .NET colour, then ToOle to the BGR integer Office expects.
                                    xlPoint.Format.Line.ForeColor.RGB = System.Drawing.ColorTranslator.ToOle(rgbColor)
                                    xlPoint.Format.Line.Weight = Weigth

                                    If isDotted Then
                                        xlPoint.Format.Line.DashStyle = MsoLineDashStyle.msoLineSquareDot
                                    Else
                                        xlPoint.Format.Line.DashStyle = MsoLineDashStyle.msoLineRoundDot
                                    End If

                                    xlPoint.Format.Line.DashStyle = LinePattern
                                    xlPoint.Format.Line.Style = Line
                                End If
                                ' The references are cleared once the formatting is done, so the
                                ' Finally block receives Nothing for these three.
                                xlPoints = Nothing
                                xlPoint = Nothing
                                xlPointX1 = Nothing
                            End If

                        End If

                    End If

                End If


            Catch innerException As Exception
                ' Any COM or lookup failure inside the outer Try ends up here. It is logged and
                ' not rethrown, so the caller sees no error.
                Log.Error(innerException, "Error during cutting off outliers")
            Finally

                ' Every COM variable is passed to VELBENO_COM.Release, including ones never assigned,
                ' which are still Nothing. Points, ranges and names are released before the chart,
                ' sheet and workbook they came from.
                VELBENO_COM.Release(xlPointX1)
                ' The single point is released before its Points collection.
                VELBENO_COM.Release(xlPoint)
                VELBENO_COM.Release(xlPoints)

                ' The range and name handles are released before the Names collection they were
                ' taken from.
                VELBENO_COM.Release(xlRangeCurrentRow)
                VELBENO_COM.Release(xlRangeRef)
                VELBENO_COM.Release(xlRangeX2)
                VELBENO_COM.Release(xlRangeX1)
                VELBENO_COM.Release(xlNamePreSorted)
                VELBENO_COM.Release(xlName)
                VELBENO_COM.Release(xlNameX2)
                VELBENO_COM.Release(xlNameX1)
                VELBENO_COM.Release(xlNames)
                ' Chart elements come next, from the selected areas and shapes up to the chart
                ' itself.
                VELBENO_COM.Release(xlPlotArea)
                VELBENO_COM.Release(xlChartArea)
                VELBENO_COM.Release(xlShape)
                VELBENO_COM.Release(xlShapes)
                VELBENO_COM.Release(xlChart)
                VELBENO_COM.Release(xlChartGroup)
                ' The series and its collection are released after the chart, and the
                ' worksheet-level objects follow.
                VELBENO_COM.Release(xlSeries)
                VELBENO_COM.Release(xlSeriesCollection)

                ' The calc sheet, the selection, the active sheet and the workbook are released
                ' last.
                VELBENO_COM.Release(xlCalcSheet)
                VELBENO_COM.Release(xlSelection)
                VELBENO_COM.Release(xlSheet)
                VELBENO_COM.Release(xlBook)

            End Try

        End Sub
    End Class

End Class
