Option Explicit On
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices.Marshal
Imports ObroVik.MSO
Imports NLog
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports ObroVik.XL

Partial Public Class VELBENO_ChartsMisc

#Region "VarianceLine"
    Partial Public Class VELBENO_VarianceLine

        ''' <summary>
        ''' Moves variance line VL_index of the selected chart one step to the right when Direction
        ''' is 1 and to the left when it is -1. Other values are not rejected; they shift by that
        ''' amount, and the checks use the same sum. The new position is written to the workbook
        ''' only when the bound and header checks pass. Then the chart area and plot area are
        ''' resized to the new number of categories. A wrong selection or a failed check returns
        ''' without any message. Exceptions are logged and not rethrown, and writes already made are
        ''' not undone.
        ''' </summary>
        Public Shared Sub Move(Direction As Integer, VL_index As Integer)
            ' Direction = 1: Move right; = -1: Move left
            Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            ' Each COM reference below starts as Nothing. The Finally block passes every one of
            ' them to VELBENO_COM.Release however far the Try got, so a local that was never
            ' assigned reaches it as Nothing.
            Dim xlWkb As Excel.Workbook = Nothing
            ' Holds whatever Excel reports as selected. Its TypeName alone decides whether the sub
            ' does anything, and it points at the same object as the chart area or plot area local
            ' set from it.
            Dim xlSelect As Object = Nothing
            ' The workbook's defined-name collection. Every position, header and input cell this
            ' sub reads or writes is reached through it by a name built from the chart prefix.
            Dim xlNames As Excel.Names = Nothing
            ' Holds the defined name ending in "_FIRST" for this line. Its cell is one of the two
            ' lower limits in the header check and is never written.
            Dim xlHEDName As Excel.Name = Nothing
            ' Holds the defined name ending in "_SECOND". Its cell is the other lower limit in the
            ' header check and is never written.
            Dim xlHSDName As Excel.Name = Nothing
            ' Holds the "_LINE_POS" name. Its cell is the line position, which is read for the
            ' bound checks and array sizes and then overwritten once with the moved value.
            Dim xlNOUName As Excel.Name = Nothing
            ' This is the object whose Width or Height is actually set. When the plot area was
            ' selected it is fetched from the chart, so it is always assigned before sizing
            ' starts.
            Dim xlChartArea As Excel.ChartArea = Nothing
            ' Always the chart's own plot area, whichever area was selected. At the end its inside
            ' and outer size are set from the chart area's new size.
            Dim xlPlotArea As Excel.PlotArea = Nothing
            ' Set only when the selection is a plot area. It serves to reach the parent chart and
            ' is otherwise used only in the release.
            Dim xlDummyPlotArea As Excel.PlotArea = Nothing
            ' The chart's embedded shapes. Only the first item is read, and its name carries the
            ' prefix, the chart type and the orientation digit.
            Dim xlShapes As Excel.Shapes = Nothing
            Dim xlShape As Excel.Shape = Nothing
            ' Everything else (shapes, series, axes, plot and chart area) is reached from this
            ' chart object.
            Dim xlChart As Excel.Chart = Nothing
            ' Reused for the secondary value axis and for the primary category axis. It is cleared
            ' after each use, so it only reaches the Finally block set if an error interrupts an
            ' axis step.
            Dim xlAxis As Excel.Axis = Nothing
            ' The series collection is walked by every counting loop and by every 'SizeControl'
            ' search, so its Count sets how many series each pass visits.
            Dim xlSeriesCollection As Excel.SeriesCollection = Nothing
            ' First set to series 1 before the shape check, then overwritten by each counting
            ' loop. It is cleared at the end of most loop passes.
            Dim xlSeries As Excel.Series = Nothing
            ' The line position cell. The bound checks add Direction to its Value, and the array
            ' sizes below take RoundDown of it.
            Dim xlPositionRange As Excel.Range = Nothing
            ' Cell of the "_FIRST" name. Only its Value is used, in the header check.
            Dim xlHeaderNumberStartRange As Excel.Range = Nothing
            ' Cell of the "_SECOND" name. Only its Value is used, in the header check.
            Dim xlHeaderNumberStartNextRange As Excel.Range = Nothing
            ' The points of the series being counted. Its Count is one of the three inputs to the
            ' category maximum.
            Dim xlPoints As Excel.Points = Nothing
            ' Used only to find series named "SizeControl" and to write an array of zeros into
            ' their Values.
            Dim xlOperatorSeries As Excel.Series = Nothing
            ' Has two roles. It is the half-step offset in the bound check (0 or -0.5), and later
            ' scratch space for each free-label or axis value read in the counting loops. "=
            ' Nothing" on a Double gives 0.
            Dim XValueDummy As Double = Nothing
            ' Reused. It first holds the "_LINE_POS" name and then the "_FIRST" name, once the
            ' position name has been looked up.
            Dim VL_StartName As String = Nothing
            ' Holds the "_SECOND" name for the header lookup.
            Dim VL_EndName As String = Nothing
            ' Size of one category in points for orientation 1. It is later overwritten with the
            ' computed size, so the language default never reaches a Width or Height.
            Dim ChartValueFront As Double = Nothing
            ' Same as ChartValueFront for other orientation digits. After the computed size is
            ' copied into both, the orientation digit no longer changes any result.
            Dim ChartValueBack As Double = Nothing
            ' Size of one category in points, computed once per move from the language height or
            ' width setting divided by the first-pass category count.
            Dim ChartWidthMAX As Double = Nothing
            ' Serves two purposes. It holds the first input name of the bar-style types and, for
            ' line, step and stacked types, each grid name in turn.
            Dim xlStartDataName As Excel.Name = Nothing
            ' Used only for the second input name of the bar-style types (back, high or negative).
            Dim xlEndDataName As Excel.Name = Nothing
            ' Range of whichever name xlStartDataName holds at the time. Only its cell Count is
            ' used.
            Dim xlStartDataRange As Excel.Range = Nothing
            ' Range of the second input name. Only its cell Count is used, as the other side of
            ' the Math.Max bound.
            Dim xlEndDataRange As Excel.Range = Nothing
            ' The category count. It is built from zero twice: once before the move, to derive the
            ' per-category size, and once after, to size the chart and plot area.
            Dim XMaxValue As Double = Nothing

            ' Everything below runs inside one Try. Any raise, whether from a lookup, a conversion
            ' or Excel refusing a size, jumps straight to the logging Catch and then to the
            ' releases.
            Try
                ' All defined names are looked up in the active workbook, so the selected chart
                ' must belong to it. With no workbook open, the next line raises and the error is
                ' logged.
                xlWkb = xlApp.ActiveWorkbook
                ' The Names collection is read once and reused for every lookup in this sub.
                xlNames = xlWkb.Names
                ' These defaults are overwritten with the computed per-category size before any
                ' resizing uses them.
                ChartValueFront = VELBENO_Language.ChtSizeFront
                ChartValueBack = VELBENO_Language.ChtSizeBack
                ' Only a selected chart area or plot area is accepted. A cell range, a series or
                ' any other selection makes the whole sub a no-op.
                xlSelect = xlApp.Selection
                ' Cells selected or Workbook object selected?
                If TypeName(xlSelect) = "ChartArea" Or TypeName(xlSelect) = "PlotArea" Then
                    'Test if ChartArea or PlotArea is selected (with 2 different methods)
                    If TypeName(xlSelect) = "ChartArea" Then
                        ' The Object selection is assigned to a typed variable. TypeName has just
                        ' reported "ChartArea", so this is the chart area of the selected chart.
                        xlChartArea = xlSelect
                        ' A chart area's Parent is the chart it belongs to. From here on, both
                        ' selection kinds reach the same chart.
                        xlChart = xlChartArea.Parent
                    Else
                        ' In this branch the selection was reported as "PlotArea", so it is kept
                        ' in the separate dummy variable and not in xlPlotArea.
                        xlDummyPlotArea = xlSelect
                        xlChart = xlDummyPlotArea.Parent
                        ' The plot-area selection gives no chart area, so the chart area is read
                        ' from the chart. Without it, every later Width or Height assignment would
                        ' have no target.
                        xlChartArea = xlChart.ChartArea
                    End If
                    ' The plot area is always taken from the chart, so both selection kinds end up
                    ' resizing the same plot area.
                    xlPlotArea = xlChart.PlotArea
                    ' The chart's own shape collection. This is not the worksheet's, so the name
                    ' read below is the first shape inside the chart.
                    xlShapes = xlChart.Shapes
                    ' Read once. Every counting loop and 'SizeControl' search below walks this
                    ' same collection.
                    xlSeriesCollection = xlChart.SeriesCollection

                    ' Seletcing the first serie
                    xlSeries = xlSeriesCollection.Item(1)

                    ' The chart must contain at least one embedded shape, and the first one is the
                    ' one whose name must follow the naming pattern. Item(1) on an empty Shapes
                    ' collection raises, and the move ends in the log.
                    If Not xlShapes.Item(1) Is Nothing Then

                        ' Only this first shape's name is parsed. Any other shapes in the chart
                        ' play no part in the move.
                        xlShape = xlShapes.Item(1)
                        ' xlShape.Name has always the same structure prefix_CHARTTYPE#number_unlimitedname
                        ' Example: AC_VAR_BM_COLUMN#1_Con Status
                        Dim ChartName As String = xlShape.Name
                        ' The shape name is cut by position, not by splitting on "_". The chart
                        ' type is the text between the second underscore and the first "#". The
                        ' orientation is the one character right after "#". For
                        ' "AC_VAR_COLUMN#1_Sales", "#" is at index 13 and the second "_" is at
                        ' index 6, so the type is the 6 characters from 1-based position 8,
                        ' "COLUMN", and the orientation is "1". A name with no "#" gives a
                        ' negative length, Mid raises, and the move ends in the log.
                        Dim StartNumber As Integer = xlShape.Name.IndexOf("#")
                        ' IndexOf is zero-based and this search starts one past the first "_", so
                        ' this is the index of the second underscore. With fewer than two
                        ' underscores it is -1, and the type then becomes the whole text before
                        ' "#".
                        Dim StartTypeName As Integer = xlShape.Name.IndexOf("_", xlShape.Name.IndexOf("_") + 1)
                        ' The type length is the gap between "#" and the second underscore, minus
                        ' the underscore itself. For the "AC_VAR_BM_COLUMN#1_Con Status" example,
                        ' the indexes are 16 and 6, so the length is 9 and the type is
                        ' "BM_COLUMN", which matches none of the cases below.
                        Dim ChartTypeLenght As Integer = StartNumber - StartTypeName - 1
                        ' Mid is one-based while IndexOf is zero-based. StartTypeName + 2 is
                        ' therefore the first character after the second underscore.
                        Dim ChartType As String = Mid(xlShape.Name, StartTypeName + 2, ChartTypeLenght)
                        ' Left keeps StartNumber + 2 characters, which ends one character past
                        ' "#". Right then keeps only that last character. Only one digit is ever
                        ' read, so "#12" gives an orientation of "1".
                        Dim ChartOrientation As String = Right(Left(xlShape.Name, StartNumber + 2), 1)
                        ' The prefix is everything before "#", with every PrefixCht replaced by
                        ' Prefix using case-sensitive comparison. All defined names below are
                        ' built from this prefix. The shape name must therefore match the
                        ' workbook's names exactly, or the lookup on the next lines raises.
                        Dim ChartPrefix As String = Replace(Left(xlShape.Name, StartNumber), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1, CompareMethod.Binary)
                        ' For prefix P and VL_index 2 this is "P_VL2_LINE_POS". The same
                        ' prefix-plus-index pattern builds the header names below.
                        VL_StartName = ChartPrefix & "_VL" & VL_index & "_LINE_POS"
                        ' These three names are required. Unlike the input names further down, a
                        ' missing one is not caught here, so Item raises and the move is abandoned
                        ' before anything is written.
                        xlNOUName = xlNames.Item(VL_StartName)
                        ' This cell holds the current line position. It may be fractional for the
                        ' vertical types, which is why every array size below is taken through
                        ' RoundDown.
                        xlPositionRange = xlNOUName.RefersToRange

                        ' For prefix P and index 2 this is "P_VL2_FIRST". The string variable is
                        ' reused because the position name has already been looked up.
                        VL_StartName = ChartPrefix & "_VL" & VL_index & "_FIRST"
                        ' For prefix P and index 2 this is "P_VL2_SECOND".
                        VL_EndName = ChartPrefix & "_VL" & VL_index & "_SECOND"
                        ' A missing "_FIRST" name raises here and the move is abandoned, even for
                        ' chart types whose bound check would not need it.
                        xlHEDName = xlNames.Item(VL_StartName)
                        xlHSDName = xlNames.Item(VL_EndName)

                        ' Only the Value of this cell is read, in the header check after the
                        ' type-specific bound. The header cells are never written.
                        xlHeaderNumberStartRange = xlHEDName.RefersToRange
                        xlHeaderNumberStartNextRange = xlHSDName.RefersToRange

                        ' Starts at zero so that a missing input name adds nothing to the Math.Max
                        ' bound.
                        Dim LengthStartRangeInput As Integer = 0
                        ' A chart with only the first input name defined is therefore bounded by
                        ' that one range's cell count.
                        Dim LengthEndRangeInput As Integer = 0
                        ' This first Select only decides whether the move is allowed, and it
                        ' always returns before anything is written. Chart types not listed here
                        ' skip the bound check and go straight to the header check.
                        Select Case ChartType

                            ' Because of the negative variance has different InputData defined names and stacked could have 2 defined names
                            'we must start again
                            Case "COLUMN", "BAR", "TORNADO", "WATERFALLHOR", "WATERFALLVER", "FOOTHOR", "FOOTVER", "VARIANCEWATHOR", "VARIANCEWATVER"

                                ' Both suffixes are set by the inner Select, whose three cases
                                ' together cover exactly the nine types of this outer Case.
                                ' Neither is left unset when it is appended to the prefix.
                                Dim RangeStart As String
                                Dim RangeEnd As String
                                Select Case ChartType
                                    ' Column, bar, tornado and plain waterfall charts are bounded
                                    ' by their front and back input names.
                                    Case "COLUMN", "BAR", "TORNADO", "WATERFALLHOR", "WATERFALLVER"
                                        RangeStart = "_DATA_FRONT_INPUT"
                                        RangeEnd = "_DATA_BACK_INPUT"
                                    ' Foot charts are bounded by their low and high input names.
                                    Case "FOOTHOR", "FOOTVER"
                                        RangeStart = "_DATA_LOW_INPUT"
                                        RangeEnd = "_DATA_HIGH_INPUT"
                                    ' Variance waterfalls are bounded by their positive and
                                    ' negative input names, which can differ in length.
                                    Case "VARIANCEWATHOR", "VARIANCEWATVER"
                                        RangeStart = "_DATA_POSITIVE_INPUT"
                                        RangeEnd = "_DATA_NEGATIVE_INPUT"
                                End Select
                                ' A missing input name is tolerated. Item raises, the empty Catch
                                ' leaves the Name as Nothing, and that side then counts as length
                                ' zero. Count is the number of cells in the range, so a 3-row by
                                ' 2-column range counts as 6.
                                Try
                                    ' For prefix P and a column chart, this looks up
                                    ' "P_DATA_FRONT_INPUT". xlStartDataName is still Nothing from
                                    ' its declaration, so a failed lookup leaves it Nothing.
                                    xlStartDataName = xlNames.Item(ChartPrefix & RangeStart)
                                Catch ex As Exception
                                End Try
                                If Not xlStartDataName Is Nothing Then
                                    xlStartDataRange = xlStartDataName.RefersToRange
                                    ' With a 10-cell front input and no back input, the bound
                                    ' below is 10.
                                    LengthStartRangeInput = xlStartDataRange.Count
                                End If

                                Try
                                    ' The second lookup is independent of the first. With front 8
                                    ' cells and back 10 cells, the bound is 10.
                                    xlEndDataName = xlNames.Item(ChartPrefix & RangeEnd)
                                Catch ex As Exception
                                End Try
                                If Not xlEndDataName Is Nothing Then
                                    xlEndDataRange = xlEndDataName.RefersToRange
                                    ' Range.Count counts cells, so a second input laid out as 2
                                    ' rows by 5 columns counts as 10, the same as a single row of
                                    ' 10.
                                    LengthEndRangeInput = xlEndDataRange.Count
                                End If

                                ' Horizontal types compare with no offset. The value is set
                                ' explicitly because XValueDummy is also used as scratch in the
                                ' counting loops further down.
                                XValueDummy = 0

                                ' Test if there is really place to display
                                If ChartType = "WATERFALLVER" Or ChartType = "VARIANCEWATVER" Or ChartType = "FOOTVER" Or ChartType = "TORNADO" Then
                                    ' The vertical types compare half a step lower, so the line
                                    ' has to clear the data by more than a whole category.
                                    XValueDummy = -0.5
                                End If

                                ' The new position must lie beyond the longer of the two input
                                ' ranges, or nothing is written. With 5 input cells, position 7
                                ' and Direction -1 give 6 > 5, so the move goes ahead. Position 6
                                ' gives 5 <= 5, so the sub returns. For the vertical types the 0.5
                                ' offset raises the bar: a new position of 5.5 tests as 5.0 and is
                                ' refused, while 6.5 tests as 6.0 and passes.
                                If xlPositionRange.Value + Direction + XValueDummy <= Math.Max(LengthStartRangeInput, LengthEndRangeInput) Then
                                    ' Exit Sub inside the Try still runs the Finally block, so the
                                    ' references taken so far are released, and nothing has been
                                    ' written yet.
                                    Exit Sub
                                End If

                            ' Line and step charts are bounded by the longest of the grid names
                            ' _VL0_1 to _VL0_6. Names that do not exist are skipped. If none
                            ' exist, the bound is 0, and any new position above 0 passes.
                            Case "LINE", "STEP"
                                ' An Integer bound that only grows. It ends at the largest cell
                                ' count among the grid names that exist.
                                Dim ChartGridValues As Integer = 0
                                Dim GridValueName As String
                                ' Length is based on grid
                                GridValueName = ChartPrefix & "_VL0_1"
                                ' The six grid lookups below differ only in their final digit, and
                                ' each follows the same lookup-then-count pattern.
                                Try
                                    ' The Name is cleared before every lookup. A failed lookup
                                    ' would otherwise leave the previous grid name in place, and
                                    ' its range would be counted a second time.
                                    xlStartDataName = Nothing
                                    ' For prefix P this is "P_VL0_1". A failed lookup leaves
                                    ' xlStartDataName as Nothing, because it was cleared on the
                                    ' line above.
                                    xlStartDataName = xlNames.Item(GridValueName)
                                Catch ex As Exception
                                End Try
                                If Not xlStartDataName Is Nothing Then
                                    xlStartDataRange = Nothing
                                    xlStartDataRange = xlStartDataName.RefersToRange
                                    ' A grid range counts by cells. A grid of 2 rows by 6 columns
                                    ' counts as 12, and lifts the bound only if 12 is larger than
                                    ' every grid seen so far.
                                    If xlStartDataRange.Count > ChartGridValues Then
                                        ChartGridValues = xlStartDataRange.Count
                                    End If
                                End If

                                ' Second grid name. Because only the maximum is kept, the order of
                                ' the six lookups does not change the result.
                                GridValueName = ChartPrefix & "_VL0_2"
                                Try
                                    xlStartDataName = Nothing
                                    xlStartDataName = xlNames.Item(GridValueName)
                                Catch ex As Exception
                                End Try
                                If Not xlStartDataName Is Nothing Then
                                    xlStartDataRange = Nothing
                                    xlStartDataRange = xlStartDataName.RefersToRange
                                    If xlStartDataRange.Count > ChartGridValues Then
                                        ChartGridValues = xlStartDataRange.Count
                                    End If
                                End If

                                ' Third grid name, counted the same way.
                                GridValueName = ChartPrefix & "_VL0_3"
                                Try
                                    xlStartDataName = Nothing
                                    xlStartDataName = xlNames.Item(GridValueName)
                                Catch ex As Exception
                                End Try
                                If Not xlStartDataName Is Nothing Then
                                    xlStartDataRange = Nothing
                                    xlStartDataRange = xlStartDataName.RefersToRange
                                    If xlStartDataRange.Count > ChartGridValues Then
                                        ChartGridValues = xlStartDataRange.Count
                                    End If
                                End If

                                ' Fourth grid name, counted the same way.
                                GridValueName = ChartPrefix & "_VL0_4"
                                Try
                                    xlStartDataName = Nothing
                                    xlStartDataName = xlNames.Item(GridValueName)
                                Catch ex As Exception
                                End Try
                                If Not xlStartDataName Is Nothing Then
                                    xlStartDataRange = Nothing
                                    xlStartDataRange = xlStartDataName.RefersToRange
                                    If xlStartDataRange.Count > ChartGridValues Then
                                        ChartGridValues = xlStartDataRange.Count
                                    End If
                                End If

                                ' Fifth grid name, counted the same way.
                                GridValueName = ChartPrefix & "_VL0_5"
                                Try
                                    xlStartDataName = Nothing
                                    xlStartDataName = xlNames.Item(GridValueName)
                                Catch ex As Exception
                                End Try
                                If Not xlStartDataName Is Nothing Then
                                    xlStartDataRange = Nothing
                                    xlStartDataRange = xlStartDataName.RefersToRange
                                    If xlStartDataRange.Count > ChartGridValues Then
                                        ChartGridValues = xlStartDataRange.Count
                                    End If
                                End If

                                ' Sixth and last grid name. Grid names beyond _VL0_6 are never
                                ' read, so they cannot raise the bound.
                                GridValueName = ChartPrefix & "_VL0_6"
                                Try
                                    xlStartDataName = Nothing
                                    xlStartDataName = xlNames.Item(GridValueName)
                                Catch ex As Exception
                                End Try
                                If Not xlStartDataName Is Nothing Then
                                    xlStartDataRange = Nothing
                                    xlStartDataRange = xlStartDataName.RefersToRange
                                    If xlStartDataRange.Count > ChartGridValues Then
                                        ChartGridValues = xlStartDataRange.Count
                                    End If
                                End If

                                ' Unlike the bar-style types, this check has no half-step offset.
                                ' A grid of 8 cells accepts only new positions above 8.
                                If xlPositionRange.Value + Direction <= ChartGridValues Then
                                    ' Exit Sub still runs the Finally block. The position cell has
                                    ' not been written at this point.
                                    Exit Sub
                                End If

                            ' Stacked charts use the same grid bound as line charts. Missing grid
                            ' names are skipped in the same way.
                            Case "STACKEDHORSTD", "STACKEDVERSTD"
                                ' Stacked types compute their bound exactly as line and step
                                ' charts do, with their own ChartGridValues local starting from
                                ' zero.
                                Dim ChartGridValues As Integer = 0
                                Dim GridValueName As String
                                ' Length is based on grid
                                GridValueName = ChartPrefix & "_VL0_1"
                                Try
                                    xlStartDataName = Nothing
                                    xlStartDataName = xlNames.Item(GridValueName)
                                Catch ex As Exception
                                End Try
                                If Not xlStartDataName Is Nothing Then
                                    xlStartDataRange = Nothing
                                    xlStartDataRange = xlStartDataName.RefersToRange
                                    If xlStartDataRange.Count > ChartGridValues Then
                                        ChartGridValues = xlStartDataRange.Count
                                    End If
                                End If

                                GridValueName = ChartPrefix & "_VL0_2"
                                Try
                                    xlStartDataName = Nothing
                                    xlStartDataName = xlNames.Item(GridValueName)
                                Catch ex As Exception
                                End Try
                                If Not xlStartDataName Is Nothing Then
                                    xlStartDataRange = Nothing
                                    xlStartDataRange = xlStartDataName.RefersToRange
                                    If xlStartDataRange.Count > ChartGridValues Then
                                        ChartGridValues = xlStartDataRange.Count
                                    End If
                                End If

                                GridValueName = ChartPrefix & "_VL0_3"
                                Try
                                    xlStartDataName = Nothing
                                    xlStartDataName = xlNames.Item(GridValueName)
                                Catch ex As Exception
                                End Try
                                If Not xlStartDataName Is Nothing Then
                                    xlStartDataRange = Nothing
                                    xlStartDataRange = xlStartDataName.RefersToRange
                                    If xlStartDataRange.Count > ChartGridValues Then
                                        ChartGridValues = xlStartDataRange.Count
                                    End If
                                End If

                                GridValueName = ChartPrefix & "_VL0_4"
                                Try
                                    xlStartDataName = Nothing
                                    xlStartDataName = xlNames.Item(GridValueName)
                                Catch ex As Exception
                                End Try
                                If Not xlStartDataName Is Nothing Then
                                    xlStartDataRange = Nothing
                                    xlStartDataRange = xlStartDataName.RefersToRange
                                    If xlStartDataRange.Count > ChartGridValues Then
                                        ChartGridValues = xlStartDataRange.Count
                                    End If
                                End If

                                GridValueName = ChartPrefix & "_VL0_5"
                                Try
                                    xlStartDataName = Nothing
                                    xlStartDataName = xlNames.Item(GridValueName)
                                Catch ex As Exception
                                End Try
                                If Not xlStartDataName Is Nothing Then
                                    xlStartDataRange = Nothing
                                    xlStartDataRange = xlStartDataName.RefersToRange
                                    If xlStartDataRange.Count > ChartGridValues Then
                                        ChartGridValues = xlStartDataRange.Count
                                    End If
                                End If

                                GridValueName = ChartPrefix & "_VL0_6"
                                Try
                                    xlStartDataName = Nothing
                                    xlStartDataName = xlNames.Item(GridValueName)
                                Catch ex As Exception
                                End Try
                                If Not xlStartDataName Is Nothing Then
                                    xlStartDataRange = Nothing
                                    xlStartDataRange = xlStartDataName.RefersToRange
                                    If xlStartDataRange.Count > ChartGridValues Then
                                        ChartGridValues = xlStartDataRange.Count
                                    End If
                                End If

                                ' With grids of 6 and 9 cells, moving right from 9 passes (10 >
                                ' 9). Moving left from 10 is refused (9 <= 9).
                                If xlPositionRange.Value + Direction <= ChartGridValues Then
                                    Exit Sub
                                End If
                        End Select

                        ' Every chart type must also pass this check: the new position has to be
                        ' strictly greater than both the _FIRST and the _SECOND cell values. With
                        ' _FIRST = 3, _SECOND = 4 and position 5, a move left gives 4, which is
                        ' not greater than 4. Nothing happens then, and the user gets no message.
                        If xlPositionRange.Value + Direction > xlHeaderNumberStartRange.Value And xlPositionRange.Value + Direction > xlHeaderNumberStartNextRange.Value Then

                            ' The first pass finds the current number of categories, XMaxValue. It
                            ' is used only to derive the per-category size below, and it is reset
                            ' once the line has moved. XMaxValue is the largest of any series'
                            ' point count, its XValues upper bound and, for free-label series, its
                            ' numeric positions.
                            Select Case ChartType

                                ' COLUMN counts every series with no formula filter. Each series
                                ' contributes its point count, its XValues length and, for
                                ' free-label series, its X values.
                                Case "COLUMN"
                                    ' Point counts, array bounds and free-label positions all pass
                                    ' through this one Double. A count can then be overtaken by a
                                    ' fractional free-label position such as 12.5.
                                    Dim DataPointColl As Double
                                    For CountSerieColumn = 1 To xlSeriesCollection.Count
                                        ' This overwrites the series-1 reference taken before the
                                        ' shape check.
                                        xlSeries = xlSeriesCollection.Item(CountSerieColumn)
                                        xlPoints = xlSeries.Points
                                        ' A series with 12 points lifts XMaxValue to 12 if the
                                        ' running maximum was lower.
                                        DataPointColl = xlPoints.Count
                                        If DataPointColl > XMaxValue Then
                                            XMaxValue = DataPointColl
                                        End If
                                        Try
                                            ' The array from XValues is 1-based, so its upper
                                            ' bound equals its number of entries. The Try lets a
                                            ' series whose XValues cannot be read as an array
                                            ' count by its point count alone.
                                            DataPointColl = UBound(xlSeries.XValues, 1)
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                        Catch ex As Exception
                                        End Try
                                        ' The free-label scan runs after the point count. A free
                                        ' label placed inside the existing categories changes
                                        ' nothing.
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                ' An X value that is text cannot be assigned to the
                                                ' Double. The assignment raises and the empty Catch
                                                ' ends this series' scan at that point; maxima found
                                                ' earlier are kept.
                                                For CountLabPosValue = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                    XValueDummy = xlSeries.XValues(CountLabPosValue)
                                                    ' Only series whose formula contains "LAB_FREE" add
                                                    ' their own X values to the maximum, so a free label
                                                    ' placed beyond the last category widens the chart.
                                                    ' A free label at X = 14 on a 12-point chart gives
                                                    ' XMaxValue = 14.
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        ' Both references are dropped on each pass. After a
                                        ' complete loop they are Nothing when the Finally block
                                        ' runs.
                                        xlPoints = Nothing
                                        xlSeries = Nothing
                                    Next
                                ' BAR scans free labels from Values first, for every series. Only
                                ' series whose formula passes the filter then add their point
                                ' count and XValues length.
                                Case "BAR"
                                    Dim DataPointColl As Double
                                    For CountSerieBar = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieBar)
                                        xlPoints = xlSeries.Points
                                        ' The vertical types read free label positions from Values
                                        ' instead of XValues. The horizontal types read them from
                                        ' XValues.
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                ' For BAR, the free label positions are the series'
                                                ' Values, not its XValues. A free label with value
                                                ' 11 on a 9-category bar chart gives 11.
                                                For CountLabPosValue = LBound(xlSeries.Values, 1) To UBound(xlSeries.Values, 1)
                                                    XValueDummy = xlSeries.Values(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        ' A series is left out of the category count when its
                                        ' SERIES formula contains "VAL", "SCALE" or "LAB_POS". The
                                        ' test is a plain substring match on the whole formula.
                                        ' Those letters anywhere in it, including inside a sheet
                                        ' name or a defined name, exclude the series. "LAB_POS"
                                        ' also matches "_LAYLAB_POS".
                                        If xlSeries.Formula.Contains("VAL") = False And xlSeries.Formula.Contains("SCALE") = False And xlSeries.Formula.Contains("LAB_POS") = False Then
                                            ' Only series that pass the filter reach these two
                                            ' counts. An excluded series can still have raised the
                                            ' maximum through its free-label values above.
                                            DataPointColl = xlPoints.Count
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                            Try
                                                DataPointColl = UBound(xlSeries.XValues, 1)
                                                If DataPointColl > XMaxValue Then
                                                    XMaxValue = DataPointColl
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            ' For a series the filter excludes, these two stay set
                                            ' until the next pass overwrites them.
                                            xlPoints = Nothing
                                            xlSeries = Nothing
                                        End If
                                    Next
                                ' LINE follows the COLUMN rules: no filter, X values for free
                                ' labels, and no half-step adjustment.
                                Case "LINE"
                                    Dim DataPointColl As Double
                                    For CountSerieLine = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieLine)
                                        xlPoints = xlSeries.Points
                                        DataPointColl = xlPoints.Count
                                        If DataPointColl > XMaxValue Then
                                            XMaxValue = DataPointColl
                                        End If
                                        Try
                                            DataPointColl = UBound(xlSeries.XValues, 1)
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                        Catch ex As Exception
                                        End Try
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                    XValueDummy = xlSeries.XValues(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        xlPoints = Nothing
                                        xlSeries = Nothing
                                    Next
                                ' STEP has no DataPointColl. Apart from "Axis labels" series, only
                                ' X values are compared, so most series' point counts play no
                                ' part.
                                Case "STEP"
                                    For CountSerieStep = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieStep)
                                        xlPoints = xlSeries.Points
                                        ' The whole scan of one series sits in a single Try. An
                                        ' error skips the rest of that series, but the LAB_FREE
                                        ' scan below still runs for it.
                                        Try
                                            ' Each series whose name contains "Axis support" adds
                                            ' 1 to the running maximum once, before its values are
                                            ' scanned. Two such series on a 9-point chart lift
                                            ' XMaxValue to 11. Because the name also contains
                                            ' "Axis", its own X values are then divided by 10.
                                            If xlSeries.Name.Contains("Axis support") Then
                                                ' The added 1 depends on series order. If the
                                                ' support series comes before the data series, the
                                                ' maximum goes from 0 to 1, and a later X value of 9
                                                ' still sets it to 9. The 1 adds on top only when
                                                ' the larger values were read first.
                                                XMaxValue = XMaxValue + 1
                                            End If
                                            ' The loop runs once per X value. For an "Axis labels"
                                            ' series, the same point count is compared on every
                                            ' pass, with the same result.
                                            For CountStepSerieXValues = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                ' "Axis labels" must be tested before the plain
                                                ' "Axis" match, because the plain match also covers
                                                ' it. Labels series count by point count.
                                                If xlSeries.Name.Contains("Axis labels") Then
                                                    ' An "Axis labels" series with 10 points lifts the
                                                    ' maximum to 10, whatever its X values are.
                                                    xlPoints = xlSeries.Points
                                                    If xlPoints.Count > XMaxValue Then
                                                        XMaxValue = xlPoints.Count
                                                    End If
                                                    xlPoints = Nothing
                                                ElseIf xlSeries.Name.Contains("Axis") Then
                                                    ' Other axis series store positions ten times
                                                    ' larger, so an X value of 85 counts as 8.5
                                                    ' categories.
                                                    XValueDummy = xlSeries.XValues(CountStepSerieXValues) / 10
                                                Else
                                                    ' Plain series compare their X values directly, so
                                                    ' an X value of 9 counts as 9 categories.
                                                    XValueDummy = xlSeries.XValues(CountStepSerieXValues)
                                                End If
                                                ' XValueDummy is a Double, so IsNumeric is true for
                                                ' it and only the comparison decides. Text X values
                                                ' fail earlier, on the assignment, and land in the
                                                ' Catch.
                                                If IsNumeric(XValueDummy) AndAlso XValueDummy > XMaxValue Then
                                                    XMaxValue = XValueDummy
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                        ' The free-label scan repeats the plain X value comparison
                                        ' for LAB_FREE series, after the axis scan of the same
                                        ' series.
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                    XValueDummy = xlSeries.XValues(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        xlPoints = Nothing
                                        xlSeries = Nothing
                                    Next
                                ' WATERFALLHOR follows the COLUMN rules, with no filter and no
                                ' half-step adjustment.
                                Case "WATERFALLHOR"
                                    Dim DataPointColl As Double
                                    For CountSerieWaterFallHor = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieWaterFallHor)
                                        xlPoints = xlSeries.Points
                                        DataPointColl = xlPoints.Count
                                        If DataPointColl > XMaxValue Then
                                            XMaxValue = DataPointColl
                                        End If
                                        Try
                                            DataPointColl = UBound(xlSeries.XValues, 1)
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                        Catch ex As Exception
                                        End Try
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                    XValueDummy = xlSeries.XValues(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        xlPoints = Nothing
                                        xlSeries = Nothing
                                    Next
                                ' WATERFALLVER uses one filter for everything. A series that fails
                                ' it adds neither its point count nor its free-label values.
                                Case "WATERFALLVER"
                                    Dim DataPointColl As Double
                                    For CountSerieWaterFallVer = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieWaterFallVer)
                                        xlPoints = xlSeries.Points
                                        ' The waterfall vertical types also leave out formulas
                                        ' containing "LABWART", "YVALS" or "CONNECT". They read
                                        ' free label positions from Values, and only for series
                                        ' that pass this filter.
                                        If xlSeries.Formula.Contains("VAL") = False And xlSeries.Formula.Contains("LABWART") = False And xlSeries.Formula.Contains("YVALS") = False And xlSeries.Formula.Contains("CONNECT") = False And xlSeries.Formula.Contains("SCALE") = False Then
                                            DataPointColl = xlPoints.Count
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                            Try
                                                DataPointColl = UBound(xlSeries.XValues, 1)
                                                If DataPointColl > XMaxValue Then
                                                    XMaxValue = DataPointColl
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            If xlSeries.Formula.Contains("LAB_FREE") Then
                                                Try
                                                    ' Here the free-label positions come from Values, as
                                                    ' for the other vertical types. They are read only
                                                    ' for series that passed the filter above.
                                                    For CountLabPosValue = LBound(xlSeries.Values, 1) To UBound(xlSeries.Values, 1)
                                                        XValueDummy = xlSeries.Values(CountLabPosValue)
                                                        If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                            XMaxValue = XValueDummy
                                                        End If
                                                    Next
                                                Catch ex As Exception
                                                End Try
                                            End If
                                            xlPoints = Nothing
                                            xlSeries = Nothing
                                        End If
                                    Next
                                    ' This is the half-step rule for the vertical types. A count
                                    ' already ending in .5 is kept, and any other value drops by
                                    ' 0.5. So 8 becomes 7.5, 7.5 stays 7.5, and 7.3 becomes 6.8.
                                    If XMaxValue - Math.Floor(XMaxValue) = 0.5 Then
                                    Else
                                        XMaxValue = XMaxValue - 0.5
                                    End If
                                ' FOOTHOR follows the COLUMN rules: no filter and no half-step
                                ' adjustment.
                                Case "FOOTHOR"
                                    Dim DataPointColl As Double
                                    For CountSerieFootHor = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieFootHor)
                                        xlPoints = xlSeries.Points
                                        DataPointColl = xlPoints.Count
                                        If DataPointColl > XMaxValue Then
                                            XMaxValue = DataPointColl
                                        End If
                                        Try
                                            DataPointColl = UBound(xlSeries.XValues, 1)
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                        Catch ex As Exception
                                        End Try
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                    XValueDummy = xlSeries.XValues(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        xlPoints = Nothing
                                        xlSeries = Nothing
                                    Next
                                ' FOOTVER reads free labels from Values for every series, then
                                ' applies the BAR filter to point counts. It then lowers a whole
                                ' count by half, so 9 becomes 8.5.
                                Case "FOOTVER"
                                    Dim DataPointColl As Double
                                    For CountSerieFootVer = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieFootVer)
                                        xlPoints = xlSeries.Points
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.Values, 1) To UBound(xlSeries.Values, 1)
                                                    XValueDummy = xlSeries.Values(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        ' Same three-text filter as BAR. A formula containing
                                        ' "LAB_POS" anywhere, as a variance-line label position
                                        ' series does, is left out of the count.
                                        If xlSeries.Formula.Contains("VAL") = False And xlSeries.Formula.Contains("SCALE") = False And xlSeries.Formula.Contains("LAB_POS") = False Then
                                            DataPointColl = xlPoints.Count
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                            Try
                                                DataPointColl = UBound(xlSeries.XValues, 1)
                                                If DataPointColl > XMaxValue Then
                                                    XMaxValue = DataPointColl
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            xlPoints = Nothing
                                            xlSeries = Nothing
                                        End If
                                    Next
                                    If XMaxValue - Math.Floor(XMaxValue) = 0.5 Then
                                    Else
                                        XMaxValue = XMaxValue - 0.5
                                    End If
                                ' TORNADO counts exactly as FOOTVER does in this pass, including
                                ' the half-step rule after the loop.
                                Case "TORNADO"
                                    Dim DataPointColl As Double
                                    For CountSerieTornadoVer = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieTornadoVer)
                                        xlPoints = xlSeries.Points
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.Values, 1) To UBound(xlSeries.Values, 1)
                                                    XValueDummy = xlSeries.Values(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        If xlSeries.Formula.Contains("VAL") = False And xlSeries.Formula.Contains("SCALE") = False And xlSeries.Formula.Contains("LAB_POS") = False Then
                                            DataPointColl = xlPoints.Count
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                            Try
                                                DataPointColl = UBound(xlSeries.XValues, 1)
                                                If DataPointColl > XMaxValue Then
                                                    XMaxValue = DataPointColl
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            xlPoints = Nothing
                                            xlSeries = Nothing
                                        End If
                                    Next
                                    If XMaxValue - Math.Floor(XMaxValue) = 0.5 Then
                                    Else
                                        XMaxValue = XMaxValue - 0.5
                                    End If
                                ' In the first pass, STACKEDHORSTD counts like COLUMN. Its label
                                ' flag is only looked at in the second pass.
                                Case "STACKEDHORSTD"
                                    Dim DataPointColl As Double
                                    For CountSerieStackHorStd = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieStackHorStd)
                                        xlPoints = xlSeries.Points
                                        DataPointColl = xlPoints.Count
                                        If DataPointColl > XMaxValue Then
                                            XMaxValue = DataPointColl
                                        End If
                                        Try
                                            DataPointColl = UBound(xlSeries.XValues, 1)
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                        Catch ex As Exception
                                        End Try
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                    XValueDummy = xlSeries.XValues(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        xlPoints = Nothing
                                        xlSeries = Nothing
                                    Next
                                ' In the first pass, STACKEDVERSTD counts like FOOTVER, including
                                ' the reduction of a whole count by half. The second pass uses the
                                ' opposite rule.
                                Case "STACKEDVERSTD"
                                    Dim DataPointColl As Double
                                    For CountSerieStackVerStd = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieStackVerStd)
                                        xlPoints = xlSeries.Points
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.Values, 1) To UBound(xlSeries.Values, 1)
                                                    XValueDummy = xlSeries.Values(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        If xlSeries.Formula.Contains("VAL") = False And xlSeries.Formula.Contains("SCALE") = False And xlSeries.Formula.Contains("LAB_POS") = False Then
                                            DataPointColl = xlPoints.Count
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                            Try
                                                DataPointColl = UBound(xlSeries.XValues, 1)
                                                If DataPointColl > XMaxValue Then
                                                    XMaxValue = DataPointColl
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            xlPoints = Nothing
                                            xlSeries = Nothing
                                        End If
                                    Next
                                    If XMaxValue - Math.Floor(XMaxValue) = 0.5 Then
                                    Else
                                        XMaxValue = XMaxValue - 0.5
                                    End If

                                ' VARIANCEWATHOR follows the COLUMN rules.
                                Case "VARIANCEWATHOR"
                                    Dim DataPointColl As Double
                                    For CountSerieVarWatHor = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieVarWatHor)
                                        xlPoints = xlSeries.Points
                                        DataPointColl = xlPoints.Count
                                        If DataPointColl > XMaxValue Then
                                            XMaxValue = DataPointColl
                                        End If
                                        Try
                                            DataPointColl = UBound(xlSeries.XValues, 1)
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                        Catch ex As Exception
                                        End Try
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                    XValueDummy = xlSeries.XValues(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        xlPoints = Nothing
                                        xlSeries = Nothing
                                    Next
                                ' VARIANCEWATVER counts like WATERFALLVER: one five-text filter,
                                ' with free labels read from Values only for series that pass it.
                                Case "VARIANCEWATVER"
                                    Dim DataPointColl As Double
                                    For CountSerieVarWatVer = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieVarWatVer)
                                        xlPoints = xlSeries.Points
                                        If xlSeries.Formula.Contains("VAL") = False And xlSeries.Formula.Contains("LABWART") = False And xlSeries.Formula.Contains("YVALS") = False And xlSeries.Formula.Contains("CONNECT") = False And xlSeries.Formula.Contains("SCALE") = False Then
                                            DataPointColl = xlPoints.Count
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                            Try
                                                DataPointColl = UBound(xlSeries.XValues, 1)
                                                If DataPointColl > XMaxValue Then
                                                    XMaxValue = DataPointColl
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            If xlSeries.Formula.Contains("LAB_FREE") Then
                                                Try
                                                    For CountLabPosValue = LBound(xlSeries.Values, 1) To UBound(xlSeries.Values, 1)
                                                        XValueDummy = xlSeries.Values(CountLabPosValue)
                                                        If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                            XMaxValue = XValueDummy
                                                        End If
                                                    Next
                                                Catch ex As Exception
                                                End Try
                                            End If
                                            xlPoints = Nothing
                                            xlSeries = Nothing
                                        End If
                                    Next
                                    If XMaxValue - Math.Floor(XMaxValue) = 0.5 Then
                                    Else
                                        XMaxValue = XMaxValue - 0.5
                                    End If
                                ' Any other chart type, such as a "BM_COLUMN" parsed from a name
                                ' with an extra underscore, leaves XMaxValue at 0 in this pass.
                                Case Else

                            End Select

                            ' The data is checked, then move the VL
                            Dim VL_Value As Double = CDbl(xlPositionRange.Value) + Direction

                            ' The position cell is written before the second count and before the
                            ' resize. Chart series built on this cell have then already picked up
                            ' the new value when they are counted again below. If this write is
                            ' moved after the resize, the chart is sized for the old position.
                            xlPositionRange.Value = VL_Value

                            ' The six types listed here are sized by height, so their category
                            ' size comes from the height setting. The orientation digit plays no
                            ' part in this choice.
                            If ChartType = "BAR" Or ChartType = "WATERFALLVER" Or ChartType = "TORNADO" Or ChartType = "VARIANCEWATVER" Or ChartType = "STACKEDVERSTD" Or ChartType = "FOOTVER" Then
                                ' This is the size of one category in points. Vertical types
                                ' divide the height setting and all others divide the width
                                ' setting. Math.Round uses banker's rounding: 600 / 8 = 75, but
                                ' 500 / 8 = 62.5 rounds to 62. XMaxValue must be above zero here,
                                ' because dividing a Double by zero gives infinity and does not
                                ' raise.
                                ChartWidthMAX = Math.Round(VELBENO_Language.ChtSizeHeight / XMaxValue, 0)
                            Else
                                ' Horizontal types and any unlisted type divide the width setting.
                                ' A width setting of 720 with X = 12 gives 60 points per category.
                                ChartWidthMAX = Math.Round(VELBENO_Language.ChtSizeWidth / XMaxValue, 0)
                            End If

                            ' From here on, Front and Back both hold the per-category size
                            ' computed above. The language defaults read at the start of the sub
                            ' are replaced before any sizing uses them.
                            ChartValueFront = ChartWidthMAX
                            ChartValueBack = ChartWidthMAX

                            ' The second pass builds its maximum from zero again. If this reset is
                            ' dropped, the first-pass maximum carries over, and a move to the left
                            ' could never make the chart smaller.
                            XMaxValue = 0

                            'Do a dummy because the chart size is changed
                            If ChartType = "BAR" Then
                                ' A fixed-size array declared with upper bound n holds n + 1
                                ' elements. At position 7, BAR writes 8 zeros into the
                                ' "SizeControl" series and sets the hidden axis maximum to 8. A
                                ' fractional position is first truncated by RoundDown.
                                Dim XDummyVal(xlApp.WorksheetFunction.RoundDown(xlPositionRange.Value, 0)) As Object
                                ' The array is filled with zeros explicitly. A new Object array
                                ' would otherwise hold Nothing in every slot.
                                For i As Integer = LBound(XDummyVal) To UBound(XDummyVal)
                                    XDummyVal(i) = 0
                                Next
                                For CountSerie = 1 To xlSeriesCollection.Count
                                    xlOperatorSeries = xlSeriesCollection.Item(CountSerie)
                                    ' The name must equal "SizeControl" as a whole. A series whose
                                    ' name only contains it is not touched.
                                    If xlOperatorSeries.Name = "SizeControl" Then
                                        ' Values takes the whole array. This replaces the series'
                                        ' previous values and sets its point count to the array
                                        ' length.
                                        xlOperatorSeries.Values = XDummyVal
                                    End If
                                    xlOperatorSeries = Nothing
                                Next
                                ' The secondary value axis is switched on only long enough to set
                                ' its maximum, and is then deleted so the chart shows no secondary
                                ' axis afterwards. Every series named exactly "SizeControl" gets
                                ' the array; other series are left alone.
                                xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary) = True
                                ' After HasAxis has switched it on, Axes returns the secondary
                                ' value axis, so its maximum can be set.
                                xlAxis = xlChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary)
                                ' At position 7.9, RoundDown gives 7 and the maximum is 8,
                                ' matching the 8 zeros written above.
                                xlAxis.MaximumScale = xlApp.WorksheetFunction.RoundDown(xlPositionRange.Value, 0) + 1
                                xlAxis.Delete()
                                xlAxis = Nothing
                            ElseIf ChartType = "WATERFALLVER" Or ChartType = "VARIANCEWATVER" Or ChartType = "FOOTVER" Or ChartType = "TORNADO" Or ChartType = "STACKEDVERSTD" Then
                                ' The vertical types get one more zero than BAR and an extra half
                                ' step on the maximum. At position 7.5, RoundDown gives 7, so 9
                                ' zeros are written and the maximum is 8.5.
                                Dim XDummyVal(xlApp.WorksheetFunction.RoundDown(xlPositionRange.Value, 0) + 1) As Object
                                For i As Integer = LBound(XDummyVal) To UBound(XDummyVal)
                                    XDummyVal(i) = 0
                                Next
                                ' The same full-collection search for "SizeControl" as in the BAR
                                ' branch, now writing the longer array.
                                For CountSerie = 1 To xlSeriesCollection.Count
                                    xlOperatorSeries = xlSeriesCollection.Item(CountSerie)
                                    If xlOperatorSeries.Name = "SizeControl" Then
                                        xlOperatorSeries.Values = XDummyVal
                                    End If
                                    xlOperatorSeries = Nothing
                                Next
                                xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary) = True
                                xlAxis = xlChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary)
                                xlAxis.MaximumScale = xlApp.WorksheetFunction.RoundDown(xlPositionRange.Value, 0) + 1.5
                                xlAxis.Delete()
                                xlAxis = Nothing
                            ElseIf ChartType = "STACKEDVERSTSD" Then
                                Dim XDummyVal(xlApp.WorksheetFunction.RoundDown(XMaxValue, 0) - 1) As Object
                                For i As Integer = LBound(XDummyVal) To UBound(XDummyVal)
                                    XDummyVal(i) = 0
                                Next
                                For CountSerie = 1 To xlSeriesCollection.Count
                                    xlOperatorSeries = xlSeriesCollection.Item(CountSerie)
                                    If xlOperatorSeries.Name = "SizeControl" Then
                                        xlOperatorSeries.Values = XDummyVal
                                    End If
                                    xlOperatorSeries = Nothing
                                Next
                                xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary) = True
                                xlAxis = xlChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary)
                                xlAxis.MaximumScale = xlApp.WorksheetFunction.RoundDown(XMaxValue + 0.5, 1)
                                xlAxis.Delete()
                                xlAxis = Nothing
                            End If

                            ' Both flags are only ever set by the stacked branches of the second
                            ' pass. For every other type they stay False.
                            Dim FixDataLabels As Boolean = False
                            ' AdaptMaxScale is set only in the STACKEDVERSTD branch, and only when
                            ' its count ends in exactly .5. FixDataLabels is set by either stacked
                            ' branch.
                            Dim AdaptMaxScale As Boolean = False
                            Select Case ChartType
                                ' The second pass repeats the first-pass counting rules. It now
                                ' sees the moved line and the resized "SizeControl" series, so the
                                ' sizes below follow the new state.
                                Case "COLUMN"
                                    ' Each Case declares its own DataPointColl, so no value
                                    ' carries over between chart types or from the first pass.
                                    Dim DataPointColl As Double
                                    For CountSerieColumn = 1 To xlSeriesCollection.Count
                                        ' Now sees the series after the position write, so a
                                        ' series whose data changed with the line can raise or
                                        ' lower its count.
                                        xlSeries = xlSeriesCollection.Item(CountSerieColumn)
                                        xlPoints = xlSeries.Points
                                        DataPointColl = xlPoints.Count
                                        If DataPointColl > XMaxValue Then
                                            XMaxValue = DataPointColl
                                        End If
                                        Try
                                            DataPointColl = UBound(xlSeries.XValues, 1)
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                        Catch ex As Exception
                                        End Try
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                    XValueDummy = xlSeries.XValues(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        xlPoints = Nothing
                                        xlSeries = Nothing
                                    Next
                                ' BAR now sees the 'SizeControl' array just written,
                                ' RoundDown(position) + 1 zeros. If that series passes the filter,
                                ' a line moved to 7 leaves a count of at least 8.
                                Case "BAR"
                                    Dim DataPointColl As Double
                                    For CountSerieBar = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieBar)
                                        xlPoints = xlSeries.Points
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.Values, 1) To UBound(xlSeries.Values, 1)
                                                    XValueDummy = xlSeries.Values(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        ' Same filter as the first pass. The BAR count is
                                        ' therefore built from the same kinds of series as before
                                        ' the move.
                                        If xlSeries.Formula.Contains("VAL") = False And xlSeries.Formula.Contains("SCALE") = False And xlSeries.Formula.Contains("LAB_POS") = False Then
                                            DataPointColl = xlPoints.Count
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                            Try
                                                DataPointColl = UBound(xlSeries.XValues, 1)
                                                If DataPointColl > XMaxValue Then
                                                    XMaxValue = DataPointColl
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            xlPoints = Nothing
                                            xlSeries = Nothing
                                        End If
                                    Next
                                ' LINE gets no 'SizeControl' array in the step above. Its count
                                ' changes only through series whose data changed with the position
                                ' write.
                                Case "LINE"
                                    Dim DataPointColl As Double
                                    For CountSerieLine = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieLine)
                                        xlPoints = xlSeries.Points
                                        DataPointColl = xlPoints.Count
                                        If DataPointColl > XMaxValue Then
                                            XMaxValue = DataPointColl
                                        End If
                                        Try
                                            DataPointColl = UBound(xlSeries.XValues, 1)
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                        Catch ex As Exception
                                        End Try
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                    XValueDummy = xlSeries.XValues(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        xlPoints = Nothing
                                        xlSeries = Nothing
                                    Next
                                ' STEP repeats its first-pass rules from a maximum of 0. "Axis
                                ' support" series again add 1 each, and the result depends on
                                ' series order in the same way.
                                Case "STEP"
                                    For CountSerieStep = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieStep)
                                        xlPoints = xlSeries.Points
                                        Try
                                            If xlSeries.Name.Contains("Axis support") Then
                                                XMaxValue = XMaxValue + 1
                                            End If
                                            For CountStepSerieXValues = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                If xlSeries.Name.Contains("Axis labels") Then
                                                    xlPoints = xlSeries.Points
                                                    If xlPoints.Count > XMaxValue Then
                                                        XMaxValue = xlPoints.Count
                                                    End If
                                                    xlPoints = Nothing
                                                ElseIf xlSeries.Name.Contains("Axis") Then
                                                    ' Axis series still count at a tenth of their X
                                                    ' values, so an X value of 95 counts as 9.5
                                                    ' categories.
                                                    XValueDummy = xlSeries.XValues(CountStepSerieXValues) / 10
                                                Else
                                                    XValueDummy = xlSeries.XValues(CountStepSerieXValues)
                                                End If
                                                If IsNumeric(XValueDummy) AndAlso XValueDummy > XMaxValue Then
                                                    XMaxValue = XValueDummy
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                    XValueDummy = xlSeries.XValues(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        xlPoints = Nothing
                                        xlSeries = Nothing
                                    Next
                                ' WATERFALLHOR repeats the COLUMN rules. Its result feeds only the
                                ' chart width below.
                                Case "WATERFALLHOR"
                                    Dim DataPointColl As Double
                                    For CountSerieWaterFallHor = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieWaterFallHor)
                                        xlPoints = xlSeries.Points
                                        DataPointColl = xlPoints.Count
                                        If DataPointColl > XMaxValue Then
                                            XMaxValue = DataPointColl
                                        End If
                                        Try
                                            DataPointColl = UBound(xlSeries.XValues, 1)
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                        Catch ex As Exception
                                        End Try
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                    XValueDummy = xlSeries.XValues(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        xlPoints = Nothing
                                        xlSeries = Nothing
                                    Next
                                ' A line moved to 7.5 leaves 9 zeros in 'SizeControl'. If that
                                ' series passes the filter, the count is at least 9, and the
                                ' half-step rule below turns 9 into 8.5.
                                Case "WATERFALLVER"
                                    Dim DataPointColl As Double
                                    For CountSerieWaterFallVer = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieWaterFallVer)
                                        xlPoints = xlSeries.Points
                                        If xlSeries.Formula.Contains("VAL") = False And xlSeries.Formula.Contains("LABWART") = False And xlSeries.Formula.Contains("YVALS") = False And xlSeries.Formula.Contains("CONNECT") = False And xlSeries.Formula.Contains("SCALE") = False Then
                                            DataPointColl = xlPoints.Count
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                            Try
                                                DataPointColl = UBound(xlSeries.XValues, 1)
                                                If DataPointColl > XMaxValue Then
                                                    XMaxValue = DataPointColl
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            If xlSeries.Formula.Contains("LAB_FREE") Then
                                                Try
                                                    For CountLabPosValue = LBound(xlSeries.Values, 1) To UBound(xlSeries.Values, 1)
                                                        XValueDummy = xlSeries.Values(CountLabPosValue)
                                                        If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                            XMaxValue = XValueDummy
                                                        End If
                                                    Next
                                                Catch ex As Exception
                                                End Try
                                            End If
                                            xlPoints = Nothing
                                            xlSeries = Nothing
                                        End If
                                    Next
                                    If XMaxValue - Math.Floor(XMaxValue) = 0.5 Then
                                    Else
                                        XMaxValue = XMaxValue - 0.5
                                    End If
                                ' FOOTHOR repeats the COLUMN rules. Its result feeds only the
                                ' chart width.
                                Case "FOOTHOR"
                                    Dim DataPointColl As Double
                                    For CountSerieFootHor = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieFootHor)
                                        xlPoints = xlSeries.Points
                                        DataPointColl = xlPoints.Count
                                        If DataPointColl > XMaxValue Then
                                            XMaxValue = DataPointColl
                                        End If
                                        Try
                                            DataPointColl = UBound(xlSeries.XValues, 1)
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                        Catch ex As Exception
                                        End Try
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                    XValueDummy = xlSeries.XValues(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        xlPoints = Nothing
                                        xlSeries = Nothing
                                    Next
                                ' FOOTVER repeats its first-pass rules, half-step reduction
                                ' included. The result then sets the 'SizeControl' length, the
                                ' axis maximum and the height.
                                Case "FOOTVER"
                                    Dim DataPointColl As Double
                                    For CountSerieFootVer = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieFootVer)
                                        xlPoints = xlSeries.Points
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.Values, 1) To UBound(xlSeries.Values, 1)
                                                    XValueDummy = xlSeries.Values(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        If xlSeries.Formula.Contains("VAL") = False And xlSeries.Formula.Contains("SCALE") = False And xlSeries.Formula.Contains("LAB_POS") = False Then
                                            DataPointColl = xlPoints.Count
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                            Try
                                                DataPointColl = UBound(xlSeries.XValues, 1)
                                                If DataPointColl > XMaxValue Then
                                                    XMaxValue = DataPointColl
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            xlPoints = Nothing
                                            xlSeries = Nothing
                                        End If
                                    Next
                                    If XMaxValue - Math.Floor(XMaxValue) = 0.5 Then
                                    Else
                                        XMaxValue = XMaxValue - 0.5
                                    End If
                                ' TORNADO repeats the FOOTVER rules in this pass.
                                Case "TORNADO"
                                    Dim DataPointColl As Double
                                    For CountSerieTornadoVer = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieTornadoVer)
                                        xlPoints = xlSeries.Points
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.Values, 1) To UBound(xlSeries.Values, 1)
                                                    XValueDummy = xlSeries.Values(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        If xlSeries.Formula.Contains("VAL") = False And xlSeries.Formula.Contains("SCALE") = False And xlSeries.Formula.Contains("LAB_POS") = False Then
                                            DataPointColl = xlPoints.Count
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                            Try
                                                DataPointColl = UBound(xlSeries.XValues, 1)
                                                If DataPointColl > XMaxValue Then
                                                    XMaxValue = DataPointColl
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            xlPoints = Nothing
                                            xlSeries = Nothing
                                        End If
                                    Next
                                    If XMaxValue - Math.Floor(XMaxValue) = 0.5 Then
                                    Else
                                        XMaxValue = XMaxValue - 0.5
                                    End If
                                ' STACKEDHORSTD counts like COLUMN and also checks each formula
                                ' for the two label texts that decide whether space is kept for
                                ' labels.
                                Case "STACKEDHORSTD"
                                    Dim DataPointColl As Double
                                    For CountSerieStackHorStd = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieStackHorStd)
                                        xlPoints = xlSeries.Points
                                        DataPointColl = xlPoints.Count
                                        If DataPointColl > XMaxValue Then
                                            XMaxValue = DataPointColl
                                        End If
                                        Try
                                            DataPointColl = UBound(xlSeries.XValues, 1)
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                        Catch ex As Exception
                                        End Try
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                    XValueDummy = xlSeries.XValues(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        ' Check if there exists a axis and a axis label
                                        If xlSeries.Formula.Contains("_LAYLAB_POS") = True And xlSeries.Formula.Contains("_LABEL") = True Then
                                            ' Labels are reserved in the plot area when one
                                            ' STACKEDHORSTD series formula contains both
                                            ' "_LAYLAB_POS" and "_LABEL". Once set, the flag stays
                                            ' set for the rest of the loop.
                                            FixDataLabels = True
                                        End If
                                        ' Cleared on every pass, because this branch has no filter
                                        ' that could skip the reset.
                                        xlPoints = Nothing
                                        xlSeries = Nothing
                                    Next
                                ' STACKEDVERSTD reads free labels from Values and checks the label
                                ' texts before the filter. The half-step rule after the loop
                                ' differs from the first pass.
                                Case "STACKEDVERSTD"
                                    Dim DataPointColl As Double
                                    For CountSerieStackVerStd = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieStackVerStd)
                                        xlPoints = xlSeries.Points
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.Values, 1) To UBound(xlSeries.Values, 1)
                                                    XValueDummy = xlSeries.Values(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        ' Check if there exists a axis and a axis label
                                        If xlSeries.Formula.Contains("_LAYLAB_POS") = True And xlSeries.Formula.Contains("_LABEL") = True Then
                                            ' The label check runs on every series before the
                                            ' filter. "_LAYLAB_POS" contains "LAB_POS", so a
                                            ' series that sets this flag is itself left out of the
                                            ' count below.
                                            FixDataLabels = True
                                        End If
                                        ' Only series that pass this filter add their point count
                                        ' and XValues length to the stacked vertical count.
                                        If xlSeries.Formula.Contains("VAL") = False And xlSeries.Formula.Contains("SCALE") = False And xlSeries.Formula.Contains("LAB_POS") = False Then
                                            DataPointColl = xlPoints.Count
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                            Try
                                                DataPointColl = UBound(xlSeries.XValues, 1)
                                                If DataPointColl > XMaxValue Then
                                                    XMaxValue = DataPointColl
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            xlPoints = Nothing
                                            xlSeries = Nothing
                                        End If
                                    Next
                                    ' The second pass of STACKEDVERSTD uses the opposite rule to
                                    ' the first pass. Only a value ending in exactly .5 is
                                    ' lowered, and the flag is set so the sizing below adds the
                                    ' half step back. 7.5 becomes 7 with AdaptMaxScale set, while
                                    ' 8 stays 8 with the flag clear.
                                    If XMaxValue - Math.Floor(XMaxValue) = 0.5 Then
                                        ' A count of 7.5 becomes 7. The sizing below then adds the
                                        ' half step back when AdaptMaxScale is set, giving 7.5
                                        ' again.
                                        XMaxValue = XMaxValue - 0.5
                                        AdaptMaxScale = True
                                    End If
                                ' VARIANCEWATHOR repeats the COLUMN rules, and its result sets
                                ' only the chart width.
                                Case "VARIANCEWATHOR"
                                    Dim DataPointColl As Double
                                    For CountSerieVarWatHor = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieVarWatHor)
                                        xlPoints = xlSeries.Points
                                        DataPointColl = xlPoints.Count
                                        If DataPointColl > XMaxValue Then
                                            XMaxValue = DataPointColl
                                        End If
                                        Try
                                            DataPointColl = UBound(xlSeries.XValues, 1)
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                        Catch ex As Exception
                                        End Try
                                        If xlSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For CountLabPosValue = LBound(xlSeries.XValues, 1) To UBound(xlSeries.XValues, 1)
                                                    XValueDummy = xlSeries.XValues(CountLabPosValue)
                                                    If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                        XMaxValue = XValueDummy
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        xlPoints = Nothing
                                        xlSeries = Nothing
                                    Next
                                ' VARIANCEWATVER repeats its first-pass filter and half-step rule.
                                Case "VARIANCEWATVER"
                                    Dim DataPointColl As Double
                                    For CountSerieVarWatVer = 1 To xlSeriesCollection.Count
                                        xlSeries = xlSeriesCollection.Item(CountSerieVarWatVer)
                                        xlPoints = xlSeries.Points
                                        If xlSeries.Formula.Contains("VAL") = False And xlSeries.Formula.Contains("LABWART") = False And xlSeries.Formula.Contains("YVALS") = False And xlSeries.Formula.Contains("CONNECT") = False And xlSeries.Formula.Contains("SCALE") = False Then
                                            DataPointColl = xlPoints.Count
                                            If DataPointColl > XMaxValue Then
                                                XMaxValue = DataPointColl
                                            End If
                                            Try
                                                DataPointColl = UBound(xlSeries.XValues, 1)
                                                If DataPointColl > XMaxValue Then
                                                    XMaxValue = DataPointColl
                                                End If
                                            Catch ex As Exception
                                            End Try
                                            If xlSeries.Formula.Contains("LAB_FREE") Then
                                                Try
                                                    For CountLabPosValue = LBound(xlSeries.Values, 1) To UBound(xlSeries.Values, 1)
                                                        XValueDummy = xlSeries.Values(CountLabPosValue)
                                                        If IsNumeric(XValueDummy) And XValueDummy > XMaxValue Then
                                                            XMaxValue = XValueDummy
                                                        End If
                                                    Next
                                                Catch ex As Exception
                                                End Try
                                            End If
                                            xlPoints = Nothing
                                            xlSeries = Nothing
                                        End If
                                    Next
                                    If XMaxValue - Math.Floor(XMaxValue) = 0.5 Then
                                    Else
                                        XMaxValue = XMaxValue - 0.5
                                    End If
                                ' Other types leave XMaxValue at 0 in this pass. They reach the
                                ' Case Else sizing below with that value.
                                Case Else

                            End Select

                            ' This last Select turns the count into sizes. Horizontal types set
                            ' Width only. Vertical types rewrite 'SizeControl', set and delete the
                            ' secondary axis maximum, and then set Height.
                            Select Case ChartType
                                ' COLUMN needs only the chart width, so no series or axis is
                                ' changed in this branch.
                                Case "COLUMN"
                                    ' ChartOrientation is a one-character string. Comparing it
                                    ' with 1 converts it to a number, so a non-digit character
                                    ' after "#" raises here and the move ends in the log. Since
                                    ' Front and Back were both set to the same size above, both
                                    ' branches give the same width.
                                    If ChartOrientation = 1 Then
                                        ' The width is whole categories times the per-category
                                        ' size. X = 12.8 with a size of 50 gives 600 points.
                                        xlChartArea.Width = xlApp.WorksheetFunction.RoundDown(XMaxValue, 0) * ChartValueFront
                                    Else
                                        ' With X = 9.4 and a size of 50, both branches give
                                        ' RoundDown(9.4) * 50 = 450 points.
                                        xlChartArea.Width = xlApp.WorksheetFunction.RoundDown(XMaxValue, 0) * ChartValueBack
                                    End If
                                ' BAR is the only vertical type here that truncates X to a whole
                                ' number for the zero count, the scale and the height.
                                Case "BAR"
                                    ' BAR writes RoundDown(X) zeros, because the upper bound is
                                    ' one less than the count. It also sets the axis maximum to
                                    ' the same whole number. With X = 9.6 that is 9 zeros and a
                                    ' maximum of 9. With a per-category size of 40 the height is
                                    ' 360.
                                    Dim XDummyVal(xlApp.WorksheetFunction.RoundDown(XMaxValue, 0) - 1) As Object
                                    ' Fills the RoundDown(X) slots with zeros, so the
                                    ' 'SizeControl' series has exactly one point per whole
                                    ' category.
                                    For i As Integer = LBound(XDummyVal) To UBound(XDummyVal)
                                        XDummyVal(i) = 0
                                    Next
                                    For CountSerie = 1 To xlSeriesCollection.Count
                                        xlOperatorSeries = xlSeriesCollection.Item(CountSerie)
                                        If xlOperatorSeries.Name = "SizeControl" Then
                                            xlOperatorSeries.Values = XDummyVal
                                        End If
                                        xlOperatorSeries = Nothing
                                    Next
                                    xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary) = True
                                    xlAxis = xlChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary)
                                    ' BAR's maximum is a whole number, while the other vertical
                                    ' types below keep one decimal.
                                    xlAxis.MaximumScale = xlApp.WorksheetFunction.RoundDown(XMaxValue, 0)
                                    xlAxis.Delete()
                                    xlAxis = Nothing
                                    If ChartOrientation = 1 Then
                                        ' With X = 9.6 and a size of 40, this is 9 * 40 = 360
                                        ' points, as for the other orientation.
                                        xlChartArea.Height = xlApp.WorksheetFunction.RoundDown(XMaxValue, 0) * ChartValueFront
                                    Else
                                        xlChartArea.Height = xlApp.WorksheetFunction.RoundDown(XMaxValue, 0) * ChartValueBack
                                    End If
                                ' WATERFALLVER runs three steps in order: 'SizeControl' zeros, the
                                ' secondary axis maximum, then the height. All three come from the
                                ' same second-pass X.
                                Case "WATERFALLVER"
                                    ' For the waterfall, variance waterfall, foot and tornado
                                    ' vertical types, the zero count is RoundDown(X - 1) + 1. The
                                    ' scale and height keep one decimal, so the half step
                                    ' survives. With X = 7.5 that is 7 zeros and a maximum of 7.5.
                                    ' With a size of 40 the height is 300.
                                    Dim XDummyVal(xlApp.WorksheetFunction.RoundDown(XMaxValue - 1, 0)) As Object
                                    ' The array has RoundDown(X - 1) + 1 slots. For X = 8.5 that
                                    ' is 8 zeros.
                                    For i As Integer = LBound(XDummyVal) To UBound(XDummyVal)
                                        XDummyVal(i) = 0
                                    Next
                                    For CountSerie = 1 To xlSeriesCollection.Count
                                        xlOperatorSeries = xlSeriesCollection.Item(CountSerie)
                                        If xlOperatorSeries.Name = "SizeControl" Then
                                            xlOperatorSeries.Values = XDummyVal
                                        End If
                                        xlOperatorSeries = Nothing
                                    Next
                                    xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary) = True
                                    xlAxis = xlChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary)
                                    ' RoundDown to one decimal truncates and never rounds up, so
                                    ' 8.57 would give 8.5.
                                    xlAxis.MaximumScale = xlApp.WorksheetFunction.RoundDown(XMaxValue, 1)
                                    xlAxis.Delete()
                                    xlAxis = Nothing
                                    ' RoundDown to one decimal keeps a trailing .5, so 7.5
                                    ' categories at 40 points give 300 points instead of 280.
                                    xlChartArea.Height = xlApp.WorksheetFunction.RoundDown(XMaxValue, 1) * ChartValueFront
                                ' VARIANCEWATVER follows the same sequence as WATERFALLVER. X =
                                ' 8.5 gives 8 zeros, a maximum of 8.5, and with a size of 40 a
                                ' height of 340.
                                Case "VARIANCEWATVER"
                                    Dim XDummyVal(xlApp.WorksheetFunction.RoundDown(XMaxValue - 1, 0)) As Object
                                    For i As Integer = LBound(XDummyVal) To UBound(XDummyVal)
                                        XDummyVal(i) = 0
                                    Next
                                    For CountSerie = 1 To xlSeriesCollection.Count
                                        xlOperatorSeries = xlSeriesCollection.Item(CountSerie)
                                        If xlOperatorSeries.Name = "SizeControl" Then
                                            xlOperatorSeries.Values = XDummyVal
                                        End If
                                        xlOperatorSeries = Nothing
                                    Next
                                    xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary) = True
                                    xlAxis = xlChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary)
                                    xlAxis.MaximumScale = xlApp.WorksheetFunction.RoundDown(XMaxValue, 1)
                                    xlAxis.Delete()
                                    xlAxis = Nothing
                                    ' Uses ChartValueFront only, so the orientation digit plays no
                                    ' part for this type.
                                    xlChartArea.Height = xlApp.WorksheetFunction.RoundDown(XMaxValue, 1) * ChartValueFront
                                ' LINE sets only the chart width, with no axis or 'SizeControl'
                                ' change. X = 12.5 at 50 points gives 600.
                                Case "LINE"
                                    xlChartArea.Width = xlApp.WorksheetFunction.RoundDown(XMaxValue, 0) * ChartValueFront
                                ' STEP is sized like LINE, but it also needs the category axis
                                ' maximum set to the fractional count, because its axis series
                                ' place points at tenths.
                                Case "STEP"
                                    ' The width takes the truncated count, while the axis maximum
                                    ' below takes it unrounded. X = 8.5 at 60 points gives a width
                                    ' of 480 and a maximum of 8.5.
                                    xlChartArea.Width = xlApp.WorksheetFunction.RoundDown(XMaxValue, 0) * ChartValueFront
                                    ' The primary category axis maximum is set once. If the axis
                                    ' is already shown, it keeps showing with the new maximum. If
                                    ' it is absent, it is switched on just to take the maximum and
                                    ' then deleted again, so it does not appear twice or at all.
                                    If xlChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True Then
                                        'Also the X axis is shown (only once not twice!) the Maximum Scale must be set
                                        xlAxis = xlChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                                        ' Takes the fractional count as it stands, so the axis can
                                        ' end half a category beyond the last whole one.
                                        xlAxis.MaximumScale = XMaxValue
                                        xlAxis = Nothing
                                    Else
                                        xlChart.HasAxis(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary) = True
                                        xlAxis = xlChart.Axes(Excel.XlAxisType.xlCategory, Excel.XlAxisGroup.xlPrimary)
                                        xlAxis.MaximumScale = XMaxValue
                                        xlAxis.Delete()
                                        xlAxis = Nothing
                                    End If
                                ' Width only. The height and the plot-area height keep their
                                ' previous values.
                                Case "WATERFALLHOR"
                                    xlChartArea.Width = xlApp.WorksheetFunction.RoundDown(XMaxValue, 0) * ChartValueFront
                                ' Width only, as for WATERFALLHOR.
                                Case "VARIANCEWATHOR"
                                    xlChartArea.Width = xlApp.WorksheetFunction.RoundDown(XMaxValue, 0) * ChartValueFront
                                ' Width only, as for WATERFALLHOR.
                                Case "FOOTHOR"
                                    xlChartArea.Width = xlApp.WorksheetFunction.RoundDown(XMaxValue, 0) * ChartValueFront
                                Case "FOOTVER"
                                    ' FOOTVER runs the same three steps as WATERFALLVER: zeros,
                                    ' axis maximum, height.
                                    Dim XDummyVal(xlApp.WorksheetFunction.RoundDown(XMaxValue - 1, 0)) As Object
                                    For i As Integer = LBound(XDummyVal) To UBound(XDummyVal)
                                        XDummyVal(i) = 0
                                    Next
                                    For CountSerie = 1 To xlSeriesCollection.Count
                                        xlOperatorSeries = xlSeriesCollection.Item(CountSerie)
                                        If xlOperatorSeries.Name = "SizeControl" Then
                                            xlOperatorSeries.Values = XDummyVal
                                        End If
                                        xlOperatorSeries = Nothing
                                    Next
                                    xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary) = True
                                    xlAxis = xlChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary)
                                    xlAxis.MaximumScale = xlApp.WorksheetFunction.RoundDown(XMaxValue, 1)
                                    xlAxis.Delete()
                                    xlAxis = Nothing
                                    xlChartArea.Height = xlApp.WorksheetFunction.RoundDown(XMaxValue, 1) * ChartValueFront
                                ' TORNADO runs the same three steps as WATERFALLVER, with the same
                                ' one-decimal truncation.
                                Case "TORNADO"
                                    Dim XDummyVal(xlApp.WorksheetFunction.RoundDown(XMaxValue - 1, 0)) As Object
                                    For i As Integer = LBound(XDummyVal) To UBound(XDummyVal)
                                        XDummyVal(i) = 0
                                    Next
                                    For CountSerie = 1 To xlSeriesCollection.Count
                                        xlOperatorSeries = xlSeriesCollection.Item(CountSerie)
                                        If xlOperatorSeries.Name = "SizeControl" Then
                                            xlOperatorSeries.Values = XDummyVal
                                        End If
                                        xlOperatorSeries = Nothing
                                    Next
                                    xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary) = True
                                    xlAxis = xlChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary)
                                    xlAxis.MaximumScale = xlApp.WorksheetFunction.RoundDown(XMaxValue, 1)
                                    xlAxis.Delete()
                                    xlAxis = Nothing
                                    xlChartArea.Height = xlApp.WorksheetFunction.RoundDown(XMaxValue, 1) * ChartValueFront
                                ' Width only here. The space kept for labels is applied to the
                                ' plot area further down.
                                Case "STACKEDHORSTD"
                                    xlChartArea.Width = xlApp.WorksheetFunction.RoundDown(XMaxValue, 0) * ChartValueFront
                                ' STACKEDVERSTD is the only type whose zero count, axis maximum
                                ' and height depend on the two flags.
                                Case "STACKEDVERSTD"
                                    ' The number of zeros depends on AdaptMaxScale. With the flag
                                    ' clear, the upper bound is RoundDown(X - 2), so X = 8 gives 7
                                    ' zeros. With the flag set, the ReDim uses RoundDown(X - 1),
                                    ' so X = 7 also gives 7 zeros. Either way the scale and height
                                    ' below come out at 7.5 categories.
                                    Dim XDummyVal(xlApp.WorksheetFunction.RoundDown(XMaxValue - 1 - 1, 0)) As Object
                                    ' ReDim without Preserve creates a new array one slot larger.
                                    ' The fill loop below writes every slot, so nothing is lost.
                                    If AdaptMaxScale = True Then
                                        ReDim XDummyVal(xlApp.WorksheetFunction.RoundDown(XMaxValue - 1, 0))
                                    End If
                                    For i As Integer = LBound(XDummyVal) To UBound(XDummyVal)
                                        XDummyVal(i) = 0
                                    Next
                                    For CountSerie = 1 To xlSeriesCollection.Count
                                        xlOperatorSeries = xlSeriesCollection.Item(CountSerie)
                                        If xlOperatorSeries.Name = "SizeControl" Then
                                            xlOperatorSeries.Values = XDummyVal
                                        End If
                                        xlOperatorSeries = Nothing
                                    Next
                                    xlChart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary) = True
                                    xlAxis = xlChart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlSecondary)
                                    ' FixDataLabels takes precedence over AdaptMaxScale. With X =
                                    ' 7 and AdaptMaxScale set, the maximum is 7.5. With X = 8 and
                                    ' no flag, the maximum is also 7.5.
                                    If FixDataLabels = True Then
                                        ' With labels present and X = 10, the maximum is 9.5.
                                        xlAxis.MaximumScale = xlApp.WorksheetFunction.RoundDown(XMaxValue - 0.5, 1)
                                    ElseIf AdaptMaxScale = True Then
                                        ' Only reached when the count ended in .5 and was lowered.
                                        ' X = 7 gives 7.5.
                                        xlAxis.MaximumScale = xlApp.WorksheetFunction.RoundDown(XMaxValue + 0.5, 1)
                                    Else
                                        xlAxis.MaximumScale = xlApp.WorksheetFunction.RoundDown(XMaxValue - 0.5, 1)
                                    End If
                                    ' The axis is deleted once its maximum is set, as for the
                                    ' other vertical types.
                                    xlAxis.Delete()
                                    xlAxis = Nothing
                                    ' The height follows the same three-way choice as the axis
                                    ' maximum above, so the two stay in step. With a per-category
                                    ' size of 40 and a maximum of 7.5, the height is 300 points.
                                    If FixDataLabels = True Then
                                        ' With labels and X = 10 at 40 points, the height is 9.5 *
                                        ' 40 = 380.
                                        xlChartArea.Height = xlApp.WorksheetFunction.RoundDown(XMaxValue - 0.5, 1) * ChartValueFront
                                    ElseIf AdaptMaxScale = True Then
                                        xlChartArea.Height = xlApp.WorksheetFunction.RoundDown(XMaxValue + 0.5, 1) * ChartValueFront
                                    Else
                                        xlChartArea.Height = xlApp.WorksheetFunction.RoundDown(XMaxValue - 0.5, 1) * ChartValueFront
                                    End If
                                ' Any type not listed, including those the counting passes skip,
                                ' is sized by width like a horizontal chart.
                                Case Else
                                    xlChartArea.Width = xlApp.WorksheetFunction.RoundDown(XMaxValue, 0) * ChartValueFront
                            End Select

                            ' This is a second variable for the same PlotArea object, not a
                            ' separate COM object. It is cleared below and not released, because
                            ' releasing xlPlotArea covers it.
                            Dim xlSizePlotArea As Excel.PlotArea = xlPlotArea
                            Select Case ChartType
                                ' These types had their chart height set, so the plot area follows
                                ' the height. Its width is not changed.
                                Case "BAR", "WATERFALLVER", "FOOTVER", "TORNADO", "VARIANCEWATVER", "VARIANCEVERABS", "VARIANCEVERREL"
                                    ' The plot area is kept one point smaller than the chart area
                                    ' in the direction that was resized. Both the inner and the
                                    ' outer height are set to that same value. VARIANCEVERABS and
                                    ' VARIANCEVERREL are listed here, but no counting or sizing
                                    ' branch above handles them.
                                    xlSizePlotArea.InsideHeight = xlChartArea.Height - 1
                                    xlSizePlotArea.Height = xlChartArea.Height - 1
                                ' Only STACKEDHORSTD reserves label room in width. All other
                                ' horizontal types fall to the Case Else.
                                Case "STACKEDHORSTD"
                                    If FixDataLabels = True Then
                                        ' With data labels present, the plot area gets X of X + 2
                                        ' category widths, and the rest stays free for the labels.
                                        ' A 600-point chart with X = 10 gets a 500-point plot
                                        ' area.
                                        xlSizePlotArea.InsideWidth = xlChartArea.Width / (XMaxValue + 2) * XMaxValue
                                        ' Uses the second-pass X, which for STACKEDHORSTD has no
                                        ' half-step adjustment.
                                        xlSizePlotArea.Width = xlChartArea.Width / (XMaxValue + 2) * XMaxValue
                                    Else
                                        ' Without labels, the plot area takes the full width less
                                        ' one point, so a 600-point chart gives 599.
                                        xlSizePlotArea.InsideWidth = xlChartArea.Width - 1
                                        xlSizePlotArea.Width = xlChartArea.Width - 1
                                    End If
                                Case "STACKEDVERSTD"
                                    ' Uses the second-pass X, which for STACKEDVERSTD may already
                                    ' have been lowered by half.
                                    If FixDataLabels = True Then
                                        ' This is the vertical counterpart of the label
                                        ' reservation above. With X = 10, a 480-point-high chart
                                        ' gets a 400-point plot area.
                                        xlSizePlotArea.InsideHeight = xlChartArea.Height / (XMaxValue + 2) * XMaxValue
                                        xlSizePlotArea.Height = xlChartArea.Height / (XMaxValue + 2) * XMaxValue
                                    Else
                                        ' Without labels, the plot area takes the full chart
                                        ' height less one point.
                                        xlSizePlotArea.InsideHeight = xlChartArea.Height - 1
                                        xlSizePlotArea.Height = xlChartArea.Height - 1
                                    End If
                                Case Else
                                    ' All remaining types fit the plot-area width to the chart
                                    ' width less one point. The plot-area height is left as it
                                    ' was.
                                    xlSizePlotArea.InsideWidth = xlChartArea.Width - 1
                                    xlSizePlotArea.Width = xlChartArea.Width - 1
                            End Select
                            ' Only the alias is dropped here; the object itself is released in the
                            ' Finally block through xlPlotArea.
                            xlSizePlotArea = Nothing

                            'Clear the select
                            xlChartArea.Select()

                        End If

                    End If

                End If

            Catch ex As Exception
                ' Any failure ends here. That covers a missing required name, a shape name without
                ' "#", a text position or orientation, and Excel rejecting a size. If the position
                ' cell and "SizeControl" values were already written, they stay changed.
                Log.[Error](ex, "Error during variance line move Left/Right (inside sub)")
            Finally
                ' Every COM object held in a local of this sub is released here, parts before
                ' their parents and the workbook last. A new local COM reference needs its own
                ' line here. xlApp is not released, because it belongs to the add-in module.
                VELBENO_COM.Release(xlStartDataName)
                ' The name and range locals come first, since they were last assigned in the bound
                ' check.
                VELBENO_COM.Release(xlEndDataName)
                VELBENO_COM.Release(xlStartDataRange)
                VELBENO_COM.Release(xlEndDataRange)
                ' Cleared at the end of each search pass, so it is only set here if a pass raised
                ' before clearing it.
                VELBENO_COM.Release(xlOperatorSeries)
                ' Set here if a counting loop raised mid-pass, or if a filtered branch skipped its
                ' reset on the last series.
                VELBENO_COM.Release(xlPoints)
                VELBENO_COM.Release(xlHeaderNumberStartRange)
                VELBENO_COM.Release(xlHeaderNumberStartNextRange)
                ' The position cell is released after its final write. The write itself is not
                ' undone if something later raised.
                VELBENO_COM.Release(xlPositionRange)
                ' May still hold a series: series 1 from before the shape check if no counting
                ' loop ran, or the last series a filtered branch skipped.
                VELBENO_COM.Release(xlSeries)
                VELBENO_COM.Release(xlSeriesCollection)
                ' Set here only if an axis step raised before the axis was cleared.
                VELBENO_COM.Release(xlAxis)
                VELBENO_COM.Release(xlChart)
                VELBENO_COM.Release(xlShape)
                VELBENO_COM.Release(xlShapes)
                VELBENO_COM.Release(xlChartArea)
                ' The chart's plot area is released here, which also covers the alias
                ' xlSizePlotArea used in the last sizing step.
                VELBENO_COM.Release(xlPlotArea)
                ' Set only when the selection was a plot area.
                VELBENO_COM.Release(xlDummyPlotArea)
                VELBENO_COM.Release(xlHEDName)
                VELBENO_COM.Release(xlHSDName)
                VELBENO_COM.Release(xlNOUName)
                VELBENO_COM.Release(xlNames)
                ' Refers to the same selected object as xlChartArea or xlDummyPlotArea, depending
                ' on which kind was selected.
                VELBENO_COM.Release(xlSelect)
                ' The workbook goes last, after every object reached through it.
                VELBENO_COM.Release(xlWkb)
            End Try

        End Sub

    End Class
#End Region

End Class
