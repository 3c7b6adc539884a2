Imports System.Runtime.InteropServices
Imports ObroVik.MSO
Imports ObroVik.XL
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
#Disable Warning IDE1006 ' Naming Styles
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
Partial Public Class VELBENO_ChartsMisc
    Partial Public Class VELBENO_VarianceLine

        ' ----------------------------------------
        ' Delete Variance Line
        ' ----------------------------------------
        Public Shared Sub Delete(ByVal VL_index As Integer)

            ' Removes variance line VL_index from the selected chart. It counts categories,
            ' deletes the line's five series, its defined names and its data row, then recounts
            ' and resizes the chart. The chart area or plot area of a chart must be selected.
            Dim excelApp As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp

            ' Both sizes are replaced by NewScale before any resize, so the chart dimensions
            ' always come from the count and not from these starting values.
            Dim ChtSizeFront As Double = VELBENO_Language.ChtSizeFront
            Dim ChtSizeBack As Double = VELBENO_Language.ChtSizeBack
            ' NewScale is the size per category. It is computed once, by dividing the configured
            ' chart height or width by the count taken before the delete. Every chart area size
            ' set at the end multiplies a category count by it.
            Dim NewScale As Double

            ' This is the workbook active at the time of the call. Only its Names collection is
            ' searched for the line's defined names and for the data row name.
            Dim wbBuddy As Microsoft.Office.Interop.Excel.Workbook = Nothing
            ' Typed as Object because Selection can return any kind of object. TypeName below
            ' decides which interop type it is cast to.
            Dim selection_chart As Object = Nothing
            Dim names As Microsoft.Office.Interop.Excel.Names = Nothing
            ' One variable serves every defined-name lookup and then the data row lookup, in turn.
            ' Each lookup in the delete blocks first resets it to Nothing.
            Dim name_check As Microsoft.Office.Interop.Excel.Name = Nothing

            ' Assigned only when a plot area is the selection. The plot area that gets resized is
            ' ploArea, which is read from the chart whichever area was selected.
            Dim chaArea As Microsoft.Office.Interop.Excel.PlotArea = Nothing
            ' Filled from the selection, or from the chart when a plot area was selected. The size
            ' step, the plot area step and the final Select all write to or read from it.
            Dim chartarea As Microsoft.Office.Interop.Excel.ChartArea = Nothing
            ' Reused for the secondary value axis of the height types and for the primary category
            ' axis of STEP. It is held only while its maximum is written.
            Dim axis As Microsoft.Office.Interop.Excel.Axis = Nothing
            Dim sela_shapes As Microsoft.Office.Interop.Excel.Shapes = Nothing
            ' Holds the chart's first shape, whose name is parsed below into the base name, the
            ' chart type and the digit.
            Dim sela_shape As Microsoft.Office.Interop.Excel.Shape = Nothing
            Dim sela_shape_check_del As Microsoft.Office.Interop.Excel.Shape = Nothing

            ' The chart that holds the selected area. Series, shapes, axes and both areas are all
            ' read from it.
            Dim objSheet As Microsoft.Office.Interop.Excel.Chart = Nothing
            Dim ploArea As Microsoft.Office.Interop.Excel.PlotArea = Nothing
            ' A live collection. After series are deleted, Count and Item reflect only the series
            ' that remain, and the recount after the delete depends on this.
            Dim objSeriesCol As Microsoft.Office.Interop.Excel.SeriesCollection = Nothing
            ' Reused for one series at a time by every counting loop and by the series delete
            ' loop.
            Dim objSeries As Microsoft.Office.Interop.Excel.Series = Nothing

            ' The range the data row name refers to. Only its EntireRow is used.
            Dim rng1 As Microsoft.Office.Interop.Excel.Range = Nothing
            Dim points_axis As Microsoft.Office.Interop.Excel.Points = Nothing
            ' Used only by the SizeControl loops, so they do not share a variable with the
            ' counting loops.
            Dim Serie As Microsoft.Office.Interop.Excel.Series = Nothing

            ' The inner Try blocks below skip single lookups or value reads. Any other exception
            ' ends the routine through the Catch at the end, and the Finally runs in every case.
            Try

                wbBuddy = excelApp.ActiveWorkbook
                ' Names is read before the selection is checked, so it is fetched even when the
                ' routine then does nothing.
                names = wbBuddy.Names

                ' Selection is read once. Every later step works on the objects derived from this
                ' one value, not on a fresh Selection.
                selection_chart = excelApp.Selection

                ' Any selection other than a chart area or plot area leaves the workbook untouched
                ' and shows no message.
                If TypeName(selection_chart) = "ChartArea" Or TypeName(selection_chart) = "PlotArea" Then

                    ' TypeName gives the COM class name of the selection, so each cast below
                    ' matches the object that was just tested.
                    If TypeName(selection_chart) = "ChartArea" Then
                        chartarea = CType(selection_chart, Microsoft.Office.Interop.Excel.ChartArea)
                        ' The Parent of a chart area is its chart. The cast throws otherwise, and
                        ' the outer handler logs it.
                        objSheet = CType(chartarea.Parent, Microsoft.Office.Interop.Excel.Chart)
                    Else
                        chaArea = CType(selection_chart, Microsoft.Office.Interop.Excel.PlotArea)
                        ' The Parent of a plot area is likewise its chart.
                        objSheet = CType(chaArea.Parent, Microsoft.Office.Interop.Excel.Chart)
                        ' Starting from the plot area, the chart area is fetched as well, because
                        ' the resize below works on the chart area.
                        chartarea = objSheet.ChartArea
                    End If

                    ' Read from the chart for both kinds of selection, so ploArea is set even when
                    ' the chart area was the selection.
                    ploArea = objSheet.PlotArea
                    ' The shape list of the chart itself. Its first item carries the name that all
                    ' names and the chart type are built from.
                    sela_shapes = objSheet.Shapes

                    ' The series collection is kept for the whole routine. It is read before the
                    ' delete, walked for the delete, and read again for the recount and
                    ' SizeControl.
                    objSeriesCol = objSheet.SeriesCollection
                    ' Item(1) throws on a chart with no series, and the outer handler logs the
                    ' exception.
                    objSeries = objSeriesCol.Item(1)    ' first series with choose all cells options
                    ' ALL reports must have 'objSeriesCol.Item(1) = 1'

                    If sela_shapes.Item(1) Is Nothing = False Then
                        ' Only the chart's first shape is read. Its name carries the base name,
                        ' the chart type and the digit that every name below is built from.
                        ' Item(1) throws on a chart with no shapes.
                        sela_shape = sela_shapes.Item(1)
                        ' The shape name is parsed by position. The '#' ends the base name, the
                        ' chart type sits between the second '_' and the '#', and the character
                        ' after '#' is read as a digit. For a name such as "A_1_COLUMN#1", '#' is
                        ' at index 10.
                        Dim sercount_text As Integer = sela_shape.Name.IndexOf("#")
                        ' This is the 0-based index of the second '_', because the search starts
                        ' one past the first '_'. It is 3 for the example name.
                        Dim row_series As Integer = (sela_shape.Name.IndexOf("_", sela_shape.Name.IndexOf("_") + 1))
                        ' Length of the chart type text: 10 - 3 - 1 = 6 for the example name.
                        Dim ser_name_l As Integer = sercount_text - row_series - 1
                        ' Mid is 1-based, so row_series + 2 is the first character after the
                        ' second '_'; this gives "COLUMN" for the example. A name with no '#'
                        ' makes the length negative and Mid throws, before anything has been
                        ' deleted.
                        Dim sercount_text2 As String = Mid(sela_shape.Name, row_series + 2, ser_name_l)
                        ' The single character just after '#': Left keeps index + 2 characters,
                        ' which is one past the '#'. This gives "1" for the example. Only one
                        ' character is read, so "#12" also yields "1".
                        Dim sercount_text3 As String = Right((Left(sela_shape.Name, (sercount_text + 2))), 1)
                        ' Everything before the '#', which is "A_1_COLUMN" for the example.
                        Dim shape_name_conv As String = Left(sela_shape.Name, sercount_text)
                        ' All names except the data row are built from this form, with PrefixCht
                        ' replaced by Prefix.
                        Dim shape_name_conv2 As String = Replace(shape_name_conv, VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, )
                        ' The data row name keeps the unreplaced chart prefix, unlike the names
                        ' below. Each form must match a name defined in the workbook for its
                        ' lookup to find it.
                        Dim name_base1 As String = shape_name_conv & "_VL" & VL_index
                        ' Each name below joins the converted base, "_VL", the line index and a
                        ' fixed suffix. With a base of "A_1_COLUMN" that contains no PrefixCht
                        ' text and index 2, this one is "A_1_COLUMN_VL2_FIRST".
                        Dim name_base As String = shape_name_conv2 & "_VL" & VL_index & "_FIRST"
                        Dim name_base2 As String = shape_name_conv2 & "_VL" & VL_index & "_SECOND"
                        Dim name_base3 As String = shape_name_conv2 & "_VL" & VL_index & "_LINE_POS"
                        Dim name_base_fir As String = shape_name_conv2 & "_VL" & VL_index & "_POZIOM_FIRST"
                        Dim name_base_sec As String = shape_name_conv2 & "_VL" & VL_index & "_POZIOM_SECOND"
                        ' "_FIRST_VAL" and "_FIRST" are separate names, and each is looked up by
                        ' its full text, so deleting one never removes the other.
                        Dim namefirstval As String = shape_name_conv2 & "_VL" & VL_index & "_FIRST_VAL"
                        Dim namesecondval As String = shape_name_conv2 & "_VL" & VL_index & "_SECOND_VAL"
                        Dim name_vertical_plus As String = shape_name_conv2 & "_VL" & VL_index & "_VERTICAL_PL"
                        Dim name_vertical_minus As String = shape_name_conv2 & "_VL" & VL_index & "_VERTICAL_MN"
                        Dim name_sw_srelative As String = shape_name_conv2 & "_VL" & VL_index & "_LAB_SWITCH_ABS"
                        Dim name_sw_abs_relative As String = shape_name_conv2 & "_VL" & VL_index & "_LAB_SWITCH_REL"
                        Dim name_label_pos As String = shape_name_conv2 & "_VL" & VL_index & "_LAB_POS"
                        Dim name_label_pos_free As String = shape_name_conv2 & "_VL" & VL_index & "_LAB_FREE"
                        Dim name_label_val_abs As String = shape_name_conv2 & "_VL" & VL_index & "_LAB_VAL_ABS"
                        Dim name_label_val_rel As String = shape_name_conv2 & "_VL" & VL_index & "_LAB_VAL_REL"
                        Dim name_label_val_check As String = shape_name_conv2 & "_VL" & VL_index & "_LAB_VAL_CHECK"
                        ' Seventeen names are built here besides the data row name. Each is
                        ' deleted below in its own Try, so a name the workbook lacks is passed
                        ' over and the rest are still removed.
                        Dim Name_no As String = shape_name_conv2 & "_VL" & VL_index & "_NO"
                        ' The five helper series of one variance line, matched by exact name when
                        ' series are deleted.
                        Dim varianceLineSeriesNames As New List(Of String)()
                        Dim seriesName1 As String = "Variance line " & VL_index & ".1 HOR"
                        Dim seriesName2 As String = "Variance line " & VL_index & ".2 HOR"
                        Dim seriesName3 As String = "Variance line " & VL_index & ".3 VER"
                        Dim seriesName4 As String = "Variance line " & VL_index & ".4 VER"
                        ' The ".5 LAB" ending is also what the label checks in the counting loops
                        ' search for. Those checks use Contains and therefore match the label
                        ' series of every line index.
                        Dim seriesName5 As String = "Variance line " & VL_index & ".5 LAB"
                        ' List.Contains compares strings case-sensitively and in full, so a series
                        ' whose name differs only in case is not deleted.
                        varianceLineSeriesNames.Add(seriesName1)
                        varianceLineSeriesNames.Add(seriesName2)
                        varianceLineSeriesNames.Add(seriesName3)
                        varianceLineSeriesNames.Add(seriesName4)
                        varianceLineSeriesNames.Add(seriesName5)
                        ' Holds one count from one series at a time, either its point count or the
                        ' top index of its X values, before it is compared with size_avg.
                        Dim arraysize As Double
                        ' Every Select Case below branches on this text. A type with no case in
                        ' the counts leaves size_avg at 0.
                        Dim name_of_chart As String = sercount_text2
                        ' Largest category extent found across all series. It starts at 0, and
                        ' every check below can only raise it.
                        Dim size_avg As Double
                        ' Object because X values and values may be numbers or text. The
                        ' comparisons with size_avg are therefore late bound.
                        Dim variable As Object = Nothing
                        ' Set by a ".5 LAB" series. This happens in the FOOTVER and TORNADO
                        ' passes, in the STACKEDVERSTD first pass and in the WATERFALLVER and
                        ' VARIANCEWATVER recounts. The flag chooses the axis maximum, the height
                        ' and, for VARIANCEWATVER, the SizeControl length.
                        Dim label_correction As Boolean = False
                        ' Set only by the STACKEDVERSTD recount when its count ends in exactly .5.
                        ' It is read by that type's SizeControl, axis and height steps.
                        Dim add_to_less_more As Boolean
                        ' Set in the STACKEDHORSTD and STACKEDVERSTD recounts. It is read by the
                        ' STACKEDVERSTD axis and height steps and by the plot area step of both
                        ' types.
                        Dim header_fix As Boolean
                        ' Read only by the STEP recount, where it is added to the final count.
                        Dim step_correction As Double
                        ' Used only for VARIANCEWATHOR, where it chooses between two widths.
                        Dim label_correction_hor As Boolean

                        ' ------------ check how many elements --------------
                        Select Case name_of_chart

                            ' COLUMN has no formula filter. Every series counts by its point count
                            ' and by the top index of its X values, and free-label series also
                            ' count by their numeric X values.
                            Case = "COLUMN"
                                ' The loop bound is read once on entry. Nothing is deleted inside
                                ' this loop, so the bound stays correct.
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points

                                    ' A series of 12 values gives 12 here.
                                    arraysize = points_axis.Count
                                    If arraysize > size_avg Then size_avg = arraysize

                                    Try
                                        ' If XValues cannot be read, the exception is swallowed
                                        ' and the point count above is kept.
                                        arraysize = UBound(objSeries.XValues)
                                        If arraysize > size_avg Then size_avg = arraysize
                                    Catch ex As Exception
                                    End Try
                                    ' For free-label series the numeric X values also count, so a
                                    ' value beyond the last point raises size_avg. For example, 12
                                    ' points with an X value of 13.5 give 13.5. IsNumeric skips
                                    ' text entries.
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            ' Both bounds come from XValues itself, so the scan
                                            ' covers the array whatever its lower bound is.
                                            For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)
                                                variable = objSeries.XValues(n)
                                                ' AndAlso stops the comparison from running on a
                                                ' text entry.
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    ' Cleared at the end of each series, so the next pass of the
                                    ' loop starts without a reference to this one.
                                    points_axis = Nothing
                                    objSeries = Nothing
                                Next

                            ' BAR counts feed the height: in the scale step, BAR divides
                            ' ChtSizeHeight rather than ChtSizeWidth.
                            Case = "BAR"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            ' For the types sized by height, the free-label scan
                                            ' reads Values rather than XValues.
                                            For n = LBound(objSeries.Values) To UBound(objSeries.Values)
                                                variable = objSeries.Values(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    ' A series does not count toward size_avg if its SERIES
                                    ' formula contains "VAL", "SCALE" or "LAB_POS" anywhere,
                                    ' matched case-sensitively and including sheet and range
                                    ' names. The free-label scan above runs before this filter and
                                    ' covers every series.
                                    If objSeries.Formula.Contains("VAL") = False AndAlso objSeries.Formula.Contains("SCALE") = False AndAlso objSeries.Formula.Contains("LAB_POS") = False Then

                                        ' This runs inside the filter, so a series whose formula
                                        ' mentions a name ending in "_FIRST_VAL" adds nothing
                                        ' here, even if it has more points than the others.
                                        arraysize = points_axis.Count
                                        If arraysize > size_avg Then size_avg = arraysize

                                        Try
                                            arraysize = UBound(objSeries.XValues)
                                            If arraysize > size_avg Then size_avg = arraysize
                                        Catch ex As Exception
                                        End Try

                                        points_axis = Nothing
                                        objSeries = Nothing
                                    End If
                                Next

                            ' LINE counts exactly as COLUMN does.
                            Case = "LINE"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points

                                    arraysize = points_axis.Count
                                    If arraysize > size_avg Then size_avg = arraysize

                                    Try
                                        arraysize = UBound(objSeries.XValues)
                                        If arraysize > size_avg Then size_avg = arraysize
                                    Catch ex As Exception
                                    End Try
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)
                                                variable = objSeries.XValues(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points_axis = Nothing
                                    objSeries = Nothing
                                Next

                            ' STEP ignores point counts, except for an "Axis labels" series, and
                            ' compares X values instead. Its count is therefore the largest X
                            ' value found, adjusted by the "Axis" rules below.
                            Case = "STEP"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    Try
                                        ' Each series whose name contains "Axis support" adds one
                                        ' to the count, once, before its X values are scanned. The
                                        ' addition stands even if reading those values fails.
                                        If objSeries.Name.Contains("Axis support") Then size_avg = size_avg + 1
                                        ' The branch inside the loop depends only on the series
                                        ' name, which does not change between X values. An "Axis
                                        ' labels" series therefore compares the same point count
                                        ' once per value.
                                        For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)

                                            ' "Axis labels" must be tested before the plain "Axis"
                                            ' branch, since it also contains "Axis". For this
                                            ' series the point count is used instead of its X
                                            ' values.
                                            If objSeries.Name.Contains("Axis labels") Then
                                                points_axis = objSeries.Points
                                                If points_axis.Count > size_avg Then size_avg = points_axis.Count
                                                points_axis = Nothing
                                            ElseIf objSeries.Name.Contains("Axis") Then
                                                ' X values of any other series named with "Axis",
                                                ' including "Axis support", count at one tenth of
                                                ' their value.
                                                variable = objSeries.XValues(n) / 10
                                            Else
                                                variable = objSeries.XValues(n)
                                            End If

                                            ' A text X value is skipped here. In the "Axis"
                                            ' branch, a text value that cannot be divided by 10
                                            ' throws instead, which stops the scan of that series
                                            ' at that point.
                                            If IsNumeric(variable) Then
                                                If variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            End If
                                        Next
                                    Catch ex As Exception
                                    End Try
                                    ' In this first pass the free-label scan only raises size_avg
                                    ' and leaves step_correction alone.
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)
                                                variable = objSeries.XValues(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points_axis = Nothing
                                    objSeries = Nothing
                                Next

                            ' WATERFALLHOR counts exactly as COLUMN does.
                            Case = "WATERFALLHOR"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points

                                    arraysize = points_axis.Count
                                    If arraysize > size_avg Then size_avg = arraysize

                                    Try
                                        arraysize = UBound(objSeries.XValues)
                                        If arraysize > size_avg Then size_avg = arraysize
                                    Catch ex As Exception
                                    End Try
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)
                                                variable = objSeries.XValues(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points_axis = Nothing
                                    objSeries = Nothing
                                Next

                            Case = "WATERFALLVER"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    ' Adds "LABWART", "YVALS" and "CONNECT" to the excluded
                                    ' formula text. Here the free-label scan sits inside the
                                    ' filter, so only series that pass it are scanned.
                                    If objSeries.Formula.Contains("VAL") = False AndAlso objSeries.Formula.Contains("LABWART") = False AndAlso objSeries.Formula.Contains("YVALS") = False AndAlso objSeries.Formula.Contains("CONNECT") = False AndAlso objSeries.Formula.Contains("SCALE") = False Then

                                        ' For a series that passes the filter, the count works as
                                        ' it does for COLUMN.
                                        arraysize = points_axis.Count
                                        If arraysize > size_avg Then size_avg = arraysize
                                        Try
                                            arraysize = UBound(objSeries.XValues)
                                            If arraysize > size_avg Then size_avg = arraysize
                                        Catch ex As Exception
                                        End Try
                                        ' Free-label values are read from Values here, as for BAR.
                                        If objSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For n = LBound(objSeries.Values) To UBound(objSeries.Values)
                                                    variable = objSeries.Values(n)
                                                    If IsNumeric(variable) AndAlso variable > size_avg Then
                                                        size_avg = variable
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        points_axis = Nothing
                                        objSeries = Nothing
                                    End If
                                Next

                            ' FOOTHOR counts exactly as COLUMN does.
                            Case = "FOOTHOR"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    arraysize = points_axis.Count
                                    If arraysize > size_avg Then size_avg = arraysize
                                    Try
                                        arraysize = UBound(objSeries.XValues)
                                        If arraysize > size_avg Then size_avg = arraysize
                                    Catch ex As Exception
                                    End Try
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)
                                                variable = objSeries.XValues(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points_axis = Nothing
                                    objSeries = Nothing
                                Next

                            ' FOOTVER combines the BAR count with the check for a label series.
                            Case = "FOOTVER"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    ' This runs before the label check and the filter, so a
                                    ' free-label series is scanned even when its formula contains
                                    ' "VAL".
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.Values) To UBound(objSeries.Values)
                                                variable = objSeries.Values(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    ' Contains matches the label series of any variance line, not
                                    ' only VL_index. This first pass still includes the line that
                                    ' is about to be deleted.
                                    If objSeries.Name.Contains(".5 LAB") Then
                                        label_correction = True
                                    End If
                                    ' These are the same three exclusions as for BAR.
                                    If objSeries.Formula.Contains("VAL") = False AndAlso
                                  objSeries.Formula.Contains("SCALE") = False AndAlso
                                  objSeries.Formula.Contains("LAB_POS") = False Then
                                        arraysize = points_axis.Count
                                        If arraysize > size_avg Then size_avg = arraysize
                                        Try
                                            arraysize = UBound(objSeries.XValues)
                                            If arraysize > size_avg Then size_avg = arraysize
                                        Catch ex As Exception
                                        End Try

                                        points_axis = Nothing
                                        objSeries = Nothing
                                    End If
                                Next

                            ' In this pass TORNADO counts exactly as FOOTVER does.
                            Case = "TORNADO"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.Values) To UBound(objSeries.Values)
                                                variable = objSeries.Values(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    ' The label series of any line sets the flag here. The recount
                                    ' clears it again before looking.
                                    If objSeries.Name.Contains(".5 LAB") Then label_correction = True
                                    If objSeries.Formula.Contains("VAL") = False AndAlso objSeries.Formula.Contains("SCALE") = False AndAlso objSeries.Formula.Contains("LAB_POS") = False Then

                                        arraysize = points_axis.Count
                                        If arraysize > size_avg Then size_avg = arraysize
                                        Try
                                            arraysize = UBound(objSeries.XValues)
                                            If arraysize > size_avg Then size_avg = arraysize
                                        Catch ex As Exception
                                        End Try
                                        points_axis = Nothing
                                        objSeries = Nothing

                                    End If
                                Next

                            ' In this pass STACKEDHORSTD counts as COLUMN does. Its header check
                            ' runs only after the delete.
                            Case = "STACKEDHORSTD"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points

                                    arraysize = points_axis.Count
                                    If arraysize > size_avg Then size_avg = arraysize
                                    Try
                                        arraysize = UBound(objSeries.XValues)
                                        If arraysize > size_avg Then size_avg = arraysize
                                    Catch ex As Exception
                                    End Try
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)
                                                variable = objSeries.XValues(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points_axis = Nothing
                                    objSeries = Nothing
                                Next

                            ' This pass has no free-label scan, but the recount adds one. A
                            ' free-label value above the other counts therefore affects only the
                            ' count after the delete.
                            Case = "STACKEDVERSTD"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    ' For STACKEDVERSTD this flag is not read by any later step,
                                    ' which use header_fix and add_to_less_more instead.
                                    If objSeries.Name.Contains(".5 LAB") Then label_correction = True
                                    If objSeries.Formula.Contains("VAL") = False AndAlso objSeries.Formula.Contains("SCALE") = False AndAlso objSeries.Formula.Contains("LAB_POS") = False Then

                                        arraysize = points_axis.Count
                                        If arraysize > size_avg Then size_avg = arraysize

                                        Try
                                            arraysize = UBound(objSeries.XValues)
                                            If arraysize > size_avg Then size_avg = arraysize
                                        Catch ex As Exception
                                        End Try

                                        points_axis = Nothing
                                        objSeries = Nothing

                                    End If
                                Next

                            ' In this pass VARIANCEWATHOR counts as COLUMN does. Its label flag is
                            ' set only in the recount.
                            Case = "VARIANCEWATHOR"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points

                                    arraysize = points_axis.Count
                                    If arraysize > size_avg Then size_avg = arraysize
                                    Try
                                        arraysize = UBound(objSeries.XValues)
                                        If arraysize > size_avg Then size_avg = arraysize
                                    Catch ex As Exception
                                    End Try
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)
                                                variable = objSeries.XValues(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points_axis = Nothing
                                    objSeries = Nothing
                                Next

                            ' This uses the same filter as WATERFALLVER, and this pass does not
                            ' look for label series.
                            Case = "VARIANCEWATVER"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    If objSeries.Formula.Contains("VAL") = False AndAlso objSeries.Formula.Contains("LABWART") = False AndAlso objSeries.Formula.Contains("YVALS") = False AndAlso objSeries.Formula.Contains("CONNECT") = False AndAlso objSeries.Formula.Contains("SCALE") = False Then
                                        arraysize = points_axis.Count
                                        If arraysize > size_avg Then size_avg = arraysize
                                        Try
                                            arraysize = UBound(objSeries.XValues)
                                            If arraysize > size_avg Then size_avg = arraysize
                                        Catch ex As Exception
                                        End Try
                                        If objSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For n = LBound(objSeries.Values) To UBound(objSeries.Values)
                                                    variable = objSeries.Values(n)
                                                    If IsNumeric(variable) AndAlso variable > size_avg Then
                                                        size_avg = variable
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If

                                        points_axis = Nothing
                                        objSeries = Nothing
                                    End If

                                Next
                        End Select

                        ' ---------------- SCALE BEFORE DELETE -------
                        If name_of_chart = "BAR" Or name_of_chart = "WATERFALLVER" Or name_of_chart = "TORNADO" Or name_of_chart = "VARIANCEWATVER" Or name_of_chart = "STACKEDVERSTD" Or name_of_chart = "FOOTVER" Then
                            ' Size per category before the delete; the chart is later set to the
                            ' new count times this value. For example, 400 over 16 categories
                            ' gives 25, and 14 remaining categories then give 14 × 25 = 350.
                            ' Math.Round rounds halves to even, so 62.5 gives 62.
                            NewScale = Math.Round(VELBENO_Language.ChtSizeHeight / size_avg, 0)
                        Else
                            ' For the width types, a ChtSizeWidth of 600 over 12 categories gives
                            ' 50, so 10 remaining categories later give 500.
                            NewScale = Math.Round(VELBENO_Language.ChtSizeWidth / size_avg, 0)
                        End If
                        ' Front and Back take the same NewScale, so both branches chosen below by
                        ' the digit after '#' give the same size.
                        ChtSizeFront = NewScale
                        ChtSizeBack = NewScale
                        ' The recount below only ever raises size_avg, so it has to start again
                        ' from 0 here. Without the reset the count after the delete could never
                        ' fall below the count before it, and the chart would never shrink.
                        size_avg = 0

                        ' ---------------- DELETE SERIES -------
                        For i = objSeriesCol.Count To 1 Step -1
                            ' The collection is walked from the end because deleting a series
                            ' shifts down the indexes of the series after it. A forward walk would
                            ' skip whichever series moves into the freed index.
                            objSeries = objSeriesCol.Item(i)
                            ' Only the five exact names for this index match. Other variance lines
                            ' and all other series stay.
                            If varianceLineSeriesNames.Contains(objSeries.Name) Then
                                ' Deleting at index i moves only the series after it, and the loop
                                ' has already passed those.
                                objSeries.Delete()
                            End If
                            objSeries = Nothing
                        Next

                        ' ---------------- DELETE NAMES -------
                        Try
                            ' Each name has its own Try because names.Item throws for a name that
                            ' is not defined. The exception is swallowed so the remaining names
                            ' are still removed.
                            name_check = Nothing
                            ' This runs after the series loop, so the series are gone before their
                            ' names. If Item throws, Delete is skipped and the next block runs.
                            name_check = names.Item(name_base)
                            ' Delete removes only the defined name. The cells it referred to stay
                            ' until the data row step.
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            ' The same lookup and delete, for the "_SECOND" name.
                            name_check = names.Item(name_base2)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            ' The same lookup and delete, for the "_LINE_POS" name.
                            name_check = names.Item(name_base3)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            name_check = names.Item(name_base_fir)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            name_check = names.Item(name_base_sec)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            name_check = names.Item(namefirstval)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            name_check = names.Item(namesecondval)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            name_check = names.Item(name_vertical_plus)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            name_check = names.Item(name_vertical_minus)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            name_check = names.Item(name_sw_srelative)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            name_check = names.Item(name_sw_abs_relative)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            ' This name contains "LAB_POS", one of the texts that keep a series
                            ' out of the counts of the BAR-like types.
                            name_check = names.Item(name_label_pos)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            ' This name contains "LAB_FREE", the text the counting loops look for
                            ' in series formulas. Any other series whose formula still contains it
                            ' is still scanned in the recount.
                            name_check = names.Item(name_label_pos_free)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            ' This name and the one after it contain "VAL", the text the count
                            ' filters exclude.
                            name_check = names.Item(name_label_val_abs)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            name_check = names.Item(name_label_val_rel)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            name_check = names.Item(name_label_val_check)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try
                        Try
                            name_check = Nothing
                            ' This is the last name with its own Try. After it, the data row name
                            ' is handled without one.
                            name_check = names.Item(Name_no)
                            name_check.Delete()
                            name_check = Nothing
                        Catch ex As Exception
                        End Try

                        ' ---------------- DELETE DATA ROW -------
                        name_check = names.Item(name_base1)
                        ' This lookup has no Try of its own like the ones above. If the data row
                        ' name is missing, the exception reaches the outer handler after the
                        ' series and the other names are already gone, and no resizing happens.
                        rng1 = name_check.RefersToRange
                        ' RefersToRange is read before the name is deleted, because the Name
                        ' object cannot be queried once it is deleted. RefersToRange throws if the
                        ' name does not refer to a range.
                        name_check.Delete()
                        ' After Delete the Name object is not used again. Only the range read from
                        ' it is used.
                        name_check = Nothing
                        ' The whole worksheet row is removed, not just the cells the name covered.
                        ' Anything else on that row goes with it, and the rows beneath move up by
                        ' one.
                        rng1.EntireRow.Delete()
                        rng1 = Nothing

                        ' The same six height types as in the scale step, listed in another order.
                        If name_of_chart = "BAR" Or name_of_chart = "WATERFALLVER" Or name_of_chart = "FOOTVER" Or name_of_chart = "TORNADO" Or name_of_chart = "STACKEDVERSTD" Or name_of_chart = "VARIANCEWATVER" Then
                            For i = 1 To objSeriesCol.Count
                                Serie = objSeriesCol.Item(i)
                                ' An exact, case-sensitive name match. Every series named
                                ' SizeControl is reset, not only the first.
                                If Serie.Name = "SizeControl" Then
                                    ' Collapses SizeControl to a single zero before the recount.
                                    ' Its old length was set for the chart before the delete, and
                                    ' without this it would keep size_avg at the old count. Only
                                    ' the types sized by height reset it here.
                                    Serie.Values = 0
                                End If
                                Serie = Nothing
                            Next
                        End If

                        ' Cleared before the recount. Only the STACKEDVERSTD recount can set it.
                        add_to_less_more = False
                        ' Cleared before the recount. Only the STACKEDHORSTD and STACKEDVERSTD
                        ' recounts can set it.
                        header_fix = False
                        ' Only STEP reads this value. The -1 stands unless a LAB_FREE series is
                        ' found in the recount.
                        step_correction = -1
                        ' label_correction is not reset here. FOOTVER and TORNADO clear it at the
                        ' start of their recounts, and WATERFALLVER and VARIANCEWATVER never set
                        ' it in the first pass. STACKEDVERSTD may keep a first-pass value, but no
                        ' later step of that type reads it.
                        label_correction_hor = False

                        ' ------------ check how many elements after delete --------------
                        Select Case name_of_chart

                            ' The recount repeats the count for the same type, now over the series
                            ' that remain after the delete.
                            Case = "COLUMN"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points

                                    arraysize = points_axis.Count
                                    If arraysize > size_avg Then size_avg = arraysize

                                    Try
                                        arraysize = UBound(objSeries.XValues)
                                        If arraysize > size_avg Then size_avg = arraysize
                                    Catch ex As Exception
                                    End Try
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)
                                                variable = objSeries.XValues(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points_axis = Nothing
                                    objSeries = Nothing
                                Next

                            ' This is the same count as the first BAR pass, without the deleted
                            ' series.
                            Case = "BAR"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.Values) To UBound(objSeries.Values)
                                                variable = objSeries.Values(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    If objSeries.Formula.Contains("VAL") = False AndAlso objSeries.Formula.Contains("SCALE") = False AndAlso objSeries.Formula.Contains("LAB_POS") = False Then

                                        arraysize = points_axis.Count
                                        If arraysize > size_avg Then size_avg = arraysize

                                        Try
                                            arraysize = UBound(objSeries.XValues)
                                            If arraysize > size_avg Then size_avg = arraysize
                                        Catch ex As Exception
                                        End Try

                                        points_axis = Nothing
                                        objSeries = Nothing
                                    End If
                                Next

                            ' LINE again counts as COLUMN does.
                            Case = "LINE"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points

                                    arraysize = points_axis.Count
                                    If arraysize > size_avg Then size_avg = arraysize

                                    Try
                                        arraysize = UBound(objSeries.XValues)
                                        If arraysize > size_avg Then size_avg = arraysize
                                    Catch ex As Exception
                                    End Try
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)
                                                variable = objSeries.XValues(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points_axis = Nothing
                                    objSeries = Nothing
                                Next

                            ' This is the first STEP pass again, plus step_correction, which a
                            ' free-label series sets to 0.
                            Case = "STEP"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    Try
                                        ' An "Axis support" series adds one here, as in the first
                                        ' pass.
                                        If objSeries.Name.Contains("Axis support") Then size_avg = size_avg + 1
                                        For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)

                                            If objSeries.Name.Contains("Axis labels") Then
                                                points_axis = objSeries.Points
                                                If points_axis.Count > size_avg Then size_avg = points_axis.Count
                                                points_axis = Nothing
                                            ElseIf objSeries.Name.Contains("Axis") Then
                                                variable = objSeries.XValues(n) / 10
                                            Else
                                                variable = objSeries.XValues(n)
                                            End If

                                            If IsNumeric(variable) Then
                                                If variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            End If
                                        Next
                                    Catch ex As Exception
                                    End Try
                                    ' Only this recount changes step_correction.
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            ' Set inside the Try before XValues is read, so a
                                            ' free-label series cancels the -1 even when reading
                                            ' its values fails.
                                            step_correction = 0
                                            For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)
                                                variable = objSeries.XValues(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points_axis = Nothing
                                    objSeries = Nothing
                                Next
                                ' With no LAB_FREE series the count loses one, so a largest X
                                ' value of 24 gives 23. The first pass applies no such correction,
                                ' so NewScale was based on the uncorrected count.
                                size_avg = size_avg + step_correction

                            ' WATERFALLHOR again counts as COLUMN does.
                            Case = "WATERFALLHOR"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points

                                    arraysize = points_axis.Count
                                    If arraysize > size_avg Then size_avg = arraysize

                                    Try
                                        arraysize = UBound(objSeries.XValues)
                                        If arraysize > size_avg Then size_avg = arraysize
                                    Catch ex As Exception
                                    End Try
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)
                                                variable = objSeries.XValues(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points_axis = Nothing
                                    objSeries = Nothing
                                Next

                            ' The WATERFALLVER recount uses the first pass's filter and free-label
                            ' scan, and adds the label check.
                            Case = "WATERFALLVER"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    ' In this type only the pass after the delete looks for a
                                    ' label series, so the deleted line's own label series cannot
                                    ' set the flag.
                                    If objSeries.Name.Contains(".5 LAB") Then label_correction = True
                                    If objSeries.Formula.Contains("VAL") = False AndAlso objSeries.Formula.Contains("LABWART") = False AndAlso objSeries.Formula.Contains("YVALS") = False AndAlso objSeries.Formula.Contains("CONNECT") = False AndAlso objSeries.Formula.Contains("SCALE") = False Then

                                        arraysize = points_axis.Count
                                        If arraysize > size_avg Then size_avg = arraysize
                                        Try
                                            arraysize = UBound(objSeries.XValues)
                                            If arraysize > size_avg Then size_avg = arraysize
                                        Catch ex As Exception
                                        End Try
                                        If objSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For n = LBound(objSeries.Values) To UBound(objSeries.Values)
                                                    variable = objSeries.Values(n)
                                                    If IsNumeric(variable) AndAlso variable > size_avg Then
                                                        size_avg = variable
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        points_axis = Nothing
                                        objSeries = Nothing
                                    End If
                                Next

                            ' FOOTHOR again counts as COLUMN does.
                            Case = "FOOTHOR"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    arraysize = points_axis.Count
                                    If arraysize > size_avg Then size_avg = arraysize
                                    Try
                                        arraysize = UBound(objSeries.XValues)
                                        If arraysize > size_avg Then size_avg = arraysize
                                    Catch ex As Exception
                                    End Try
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)
                                                variable = objSeries.XValues(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points_axis = Nothing
                                    objSeries = Nothing
                                Next

                            Case = "FOOTVER"
                                ' Cleared before the recount because the first pass also saw the
                                ' ".5 LAB" series of the line just deleted. Without this, the
                                ' label correction would stay on after the last labelled line is
                                ' removed.
                                label_correction = False
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.Values) To UBound(objSeries.Values)
                                                variable = objSeries.Values(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    ' This is checked before the filter, so a label series sets
                                    ' the flag even when its formula contains "VAL".
                                    If objSeries.Name.Contains(".5 LAB") Then
                                        label_correction = True
                                    End If
                                    If objSeries.Formula.Contains("VAL") = False AndAlso
                                  objSeries.Formula.Contains("SCALE") = False AndAlso
                                  objSeries.Formula.Contains("LAB_POS") = False Then
                                        arraysize = points_axis.Count
                                        If arraysize > size_avg Then size_avg = arraysize
                                        Try
                                            arraysize = UBound(objSeries.XValues)
                                            If arraysize > size_avg Then size_avg = arraysize
                                        Catch ex As Exception
                                        End Try

                                        points_axis = Nothing
                                        objSeries = Nothing
                                    End If
                                Next

                            Case = "TORNADO"
                                ' Same reset as for FOOTVER: only label series still on the chart
                                ' after the delete may switch the correction on.
                                label_correction = False
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.Values) To UBound(objSeries.Values)
                                                variable = objSeries.Values(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    If objSeries.Name.Contains(".5 LAB") Then label_correction = True
                                    If objSeries.Formula.Contains("VAL") = False AndAlso objSeries.Formula.Contains("SCALE") = False AndAlso objSeries.Formula.Contains("LAB_POS") = False Then

                                        arraysize = points_axis.Count
                                        If arraysize > size_avg Then size_avg = arraysize
                                        Try
                                            arraysize = UBound(objSeries.XValues)
                                            If arraysize > size_avg Then size_avg = arraysize
                                        Catch ex As Exception
                                        End Try
                                        points_axis = Nothing
                                        objSeries = Nothing

                                    End If
                                Next

                            ' The STACKEDHORSTD recount adds the header check to the COLUMN count.
                            Case = "STACKEDHORSTD"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points

                                    arraysize = points_axis.Count
                                    If arraysize > size_avg Then size_avg = arraysize
                                    Try
                                        arraysize = UBound(objSeries.XValues)
                                        If arraysize > size_avg Then size_avg = arraysize
                                    Catch ex As Exception
                                    End Try
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)
                                                variable = objSeries.XValues(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    ' header_fix needs both texts in the same formula. When set,
                                    ' it later narrows the plot area by two categories' worth.
                                    If objSeries.Formula.Contains("_LAYLAB_POS") And objSeries.Formula.Contains("_LABEL") Then
                                        ' Any one series sets the flag, and nothing clears it
                                        ' during the loop.
                                        header_fix = True
                                    End If
                                    points_axis = Nothing
                                    objSeries = Nothing
                                Next

                            ' Unlike its first pass, the STACKEDVERSTD recount scans free-label
                            ' Values and checks for the header pair.
                            Case = "STACKEDVERSTD"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.Values) To UBound(objSeries.Values)
                                                variable = objSeries.Values(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    ' And evaluates both Contains calls, and the result is true
                                    ' only when both texts occur in the same formula.
                                    If objSeries.Formula.Contains("_LAYLAB_POS") And objSeries.Formula.Contains("_LABEL") Then
                                        header_fix = True
                                    End If
                                    If objSeries.Formula.Contains("VAL") = False AndAlso objSeries.Formula.Contains("SCALE") = False AndAlso objSeries.Formula.Contains("LAB_POS") = False Then

                                        arraysize = points_axis.Count
                                        If arraysize > size_avg Then size_avg = arraysize

                                        Try
                                            arraysize = UBound(objSeries.XValues)
                                            If arraysize > size_avg Then size_avg = arraysize
                                        Catch ex As Exception
                                        End Try

                                        points_axis = Nothing
                                        objSeries = Nothing

                                    End If
                                Next
                                ' Only an exact .5 fraction is trimmed and flagged. For example,
                                ' 8.5 becomes 8 with add_to_less_more set, while 8.25 is left as
                                ' it is. The flag lengthens the SizeControl array and changes the
                                ' height below.
                                If size_avg - Math.Floor(size_avg) = 0.5 Then
                                    size_avg = size_avg - 0.5
                                    add_to_less_more = True
                                End If

                            ' VARIANCEWATHOR counts as COLUMN does, and adds the label flag that
                            ' chooses its width.
                            Case = "VARIANCEWATHOR"
                                For i = 1 To objSeriesCol.Count
                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    ' Set only in the pass after the delete, by a label series
                                    ' that remains; it was cleared just before this pass.
                                    If objSeries.Name.Contains(".5 LAB") Then label_correction_hor = True

                                    arraysize = points_axis.Count
                                    If arraysize > size_avg Then size_avg = arraysize
                                    Try
                                        arraysize = UBound(objSeries.XValues)
                                        If arraysize > size_avg Then size_avg = arraysize
                                    Catch ex As Exception
                                    End Try
                                    If objSeries.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For n = LBound(objSeries.XValues) To UBound(objSeries.XValues)
                                                variable = objSeries.XValues(n)
                                                If IsNumeric(variable) AndAlso variable > size_avg Then
                                                    size_avg = variable
                                                End If
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points_axis = Nothing
                                    objSeries = Nothing
                                Next

                            ' This uses the same filter and free-label scan as the WATERFALLVER
                            ' recount.
                            Case = "VARIANCEWATVER"
                                For i = 1 To objSeriesCol.Count

                                    objSeries = objSeriesCol.Item(i)
                                    points_axis = objSeries.Points
                                    ' As for WATERFALLVER, only series left after the delete can
                                    ' set label_correction for this type.
                                    If objSeries.Name.Contains(".5 LAB") Then label_correction = True

                                    If objSeries.Formula.Contains("VAL") = False AndAlso objSeries.Formula.Contains("LABWART") = False AndAlso objSeries.Formula.Contains("YVALS") = False AndAlso objSeries.Formula.Contains("CONNECT") = False AndAlso objSeries.Formula.Contains("SCALE") = False Then
                                        arraysize = points_axis.Count
                                        If arraysize > size_avg Then size_avg = arraysize
                                        Try
                                            arraysize = UBound(objSeries.XValues)
                                            If arraysize > size_avg Then size_avg = arraysize
                                        Catch ex As Exception
                                        End Try
                                        If objSeries.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For n = LBound(objSeries.Values) To UBound(objSeries.Values)
                                                    variable = objSeries.Values(n)
                                                    If IsNumeric(variable) AndAlso variable > size_avg Then
                                                        size_avg = variable
                                                    End If
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If

                                        points_axis = Nothing
                                        objSeries = Nothing
                                    End If

                                Next
                        End Select

                        ' ---------------- SIZE CONTROL
                        Select Case name_of_chart

                            ' BAR, TORNADO, FOOTVER and WATERFALLVER give SizeControl one zero per
                            ' whole category and set a secondary axis maximum. BAR's maximum is
                            ' the whole count itself.
                            Case = "BAR" '----
                                ' One zero per whole category: size_avg 9.5 gives bounds 0..8,
                                ' which is nine points.
                                Dim arrayofVariable(excelApp.WorksheetFunction.RoundDown(size_avg, 0) - 1) As Object
                                ' Declared inside the case, so each case has its own counter and
                                ' its own array.
                                Dim i As Integer

                                ' A new Object array holds Nothing in every slot, so each slot is
                                ' set to 0 to give the series numeric points.
                                For i = LBound(arrayofVariable) To UBound(arrayofVariable)
                                    arrayofVariable(i) = 0
                                Next i

                                ' Every series named SizeControl receives the same array. The loop
                                ' does not stop at the first match.
                                For i = 1 To objSeriesCol.Count
                                    Serie = objSeriesCol.Item(i)

                                    If Serie.Name = "SizeControl" Then
                                        ' Assigning an array replaces the series values, so the
                                        ' series' point count becomes the array length.
                                        Serie.Values = arrayofVariable
                                    End If

                                    Serie = Nothing
                                Next

                                ' The secondary value axis is switched on first so that Axes can
                                ' return it. It is deleted again once its maximum is set, so it
                                ' does not stay on view.
                                objSheet.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) = True
                                axis = objSheet.Axes(XlAxisType.xlValue, XlAxisGroup.xlSecondary)
                                ' The maximum is the whole category count, so 9.5 gives 9.
                                axis.MaximumScale = excelApp.WorksheetFunction.RoundDown(size_avg, 0)
                                axis.Delete()

                            ' STACKEDVERSTD sizes SizeControl two below the count, or one below it
                            ' when add_to_less_more is set.
                            Case = "STACKEDVERSTD" '----

                                ' The upper bound is size_avg - 2, so size_avg 8 gives bounds
                                ' 0..6, which is seven zeros.
                                Dim arrayofVariable(excelApp.WorksheetFunction.RoundDown(size_avg - 1 - 1, 0)) As Object ' or columns
                                If add_to_less_more Then
                                    ' With add_to_less_more the upper bound is size_avg - 1, so 8
                                    ' gives eight zeros.
                                    ReDim arrayofVariable(excelApp.WorksheetFunction.RoundDown(size_avg - 1, 0))
                                End If

                                Dim i As Integer
                                ' ReDim without Preserve gives a fresh array of Nothing, so this
                                ' fill runs after the final size is known.
                                For i = LBound(arrayofVariable) To UBound(arrayofVariable)
                                    arrayofVariable(i) = 0
                                Next i
                                For i = 1 To objSeriesCol.Count
                                    Serie = objSeriesCol.Item(i)
                                    If Serie.Name = "SizeControl" Then
                                        Serie.Values = arrayofVariable
                                    End If
                                    Serie = Nothing
                                Next
                                ' The secondary value axis goes through the same sequence as for
                                ' BAR: shown, maximum set, deleted.
                                objSheet.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) = True
                                axis = objSheet.Axes(XlAxisType.xlValue, XlAxisGroup.xlSecondary)
                                ' For size_avg 8: with header_fix the maximum is 7.5, and in the
                                ' other two cases it is 8.5.
                                If header_fix = True Then
                                    axis.MaximumScale = excelApp.WorksheetFunction.RoundDown(size_avg - 0.5, 1)
                                ElseIf add_to_less_more = True Then
                                    axis.MaximumScale = excelApp.WorksheetFunction.RoundDown(size_avg + 0.5, 1)
                                Else
                                    axis.MaximumScale = excelApp.WorksheetFunction.RoundDown(size_avg + 0.5, 1)
                                End If

                                axis.Delete()
                                axis = Nothing

                            ' TORNADO, FOOTVER and WATERFALLVER size SizeControl as BAR does. For
                            ' example, 9.5 cut to 9 gives bounds 0..8, which is nine zeros.
                            Case = "TORNADO" '----
                                Dim arrayofVariable(excelApp.WorksheetFunction.RoundDown(size_avg, 0) - 1) As Object
                                Dim i As Integer
                                For i = LBound(arrayofVariable) To UBound(arrayofVariable)
                                    arrayofVariable(i) = 0
                                Next i

                                For i = 1 To objSeriesCol.Count
                                    Serie = objSeriesCol.Item(i)

                                    If Serie.Name = "SizeControl" Then
                                        Serie.Values = arrayofVariable
                                    End If

                                    Serie = Nothing
                                Next
                                objSheet.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) = True
                                axis = objSheet.Axes(XlAxisType.xlValue, XlAxisGroup.xlSecondary)

                                ' With a label series the maximum is size_avg cut to one decimal;
                                ' otherwise it is half a category more. For example, 9 gives 9.0
                                ' or 9.5.
                                If label_correction = True Then
                                    axis.MaximumScale = excelApp.WorksheetFunction.RoundDown(size_avg, 1) 'N+... size 0.5 less
                                Else
                                    axis.MaximumScale = excelApp.WorksheetFunction.RoundDown(size_avg + 0.5, 1)
                                End If

                                axis.Delete()

                            Case = "FOOTVER" '----
                                Dim arrayofVariable(excelApp.WorksheetFunction.RoundDown(size_avg, 0) - 1) As Object
                                Dim i As Integer
                                For i = LBound(arrayofVariable) To UBound(arrayofVariable)
                                    arrayofVariable(i) = 0
                                Next i

                                For i = 1 To objSeriesCol.Count
                                    Serie = objSeriesCol.Item(i)
                                    If Serie.Name = "SizeControl" Then
                                        Serie.Values = arrayofVariable
                                    End If
                                    Serie = Nothing
                                Next

                                objSheet.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) = True
                                axis = objSheet.Axes(XlAxisType.xlValue, XlAxisGroup.xlSecondary)

                                ' Same rule as for TORNADO: 9 gives 9.0 with a label series and
                                ' 9.5 without.
                                If label_correction = True Then
                                    axis.MaximumScale = excelApp.WorksheetFunction.RoundDown(size_avg, 1) 'N+... size 0.5 less
                                Else

                                    axis.MaximumScale = excelApp.WorksheetFunction.RoundDown(size_avg + 0.5, 1)
                                End If

                                axis.Delete()

                            Case = "WATERFALLVER" '----
                                Dim arrayofVariable(excelApp.WorksheetFunction.RoundDown(size_avg, 0) - 1) As Object
                                Dim i As Integer
                                For i = LBound(arrayofVariable) To UBound(arrayofVariable)
                                    arrayofVariable(i) = 0
                                Next i
                                For i = 1 To objSeriesCol.Count
                                    Serie = objSeriesCol.Item(i)
                                    If Serie.Name = "SizeControl" Then
                                        Serie.Values = arrayofVariable
                                    End If
                                    Serie = Nothing
                                Next

                                objSheet.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) = True
                                axis = objSheet.Axes(XlAxisType.xlValue, XlAxisGroup.xlSecondary)

                                ' Same rule as for TORNADO and FOOTVER.
                                If label_correction = True Then
                                    axis.MaximumScale = excelApp.WorksheetFunction.RoundDown(size_avg, 1) 'N+... size 0.5 less
                                Else

                                    axis.MaximumScale = excelApp.WorksheetFunction.RoundDown(size_avg + 0.5, 1)
                                End If

                                axis.Delete()

                            ' Among the height types, only VARIANCEWATVER makes the SizeControl
                            ' length depend on label_correction.
                            Case = "VARIANCEWATVER" '----
                                Dim arrayofVariable(excelApp.WorksheetFunction.RoundDown(size_avg - 1, 0)) As Object
                                ' The ReDim sets the final length. For size_avg 10, a label series
                                ' gives bounds 0..9 (ten zeros); without one the bounds are 0..8
                                ' (nine zeros).
                                If label_correction = True Then
                                    ReDim arrayofVariable(excelApp.WorksheetFunction.RoundDown(size_avg - 1, 0))
                                Else
                                    ReDim arrayofVariable(excelApp.WorksheetFunction.RoundDown(size_avg - 1, 0) - 1)
                                End If

                                Dim i As Integer
                                For i = LBound(arrayofVariable) To UBound(arrayofVariable)
                                    arrayofVariable(i) = 0
                                Next i
                                For i = 1 To objSeriesCol.Count
                                    Serie = objSeriesCol.Item(i)
                                    If Serie.Name = "SizeControl" Then
                                        Serie.Values = arrayofVariable
                                    End If
                                    Serie = Nothing
                                Next
                                ' The secondary value axis is shown, given its maximum and deleted
                                ' again, as for the other height types.
                                objSheet.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) = True
                                axis = objSheet.Axes(XlAxisType.xlValue, XlAxisGroup.xlSecondary)
                                ' For size_avg 10 the maximum is 10.0 with a label series and 9.5
                                ' without.
                                If label_correction = True Then
                                    axis.MaximumScale = excelApp.WorksheetFunction.RoundDown(size_avg, 1)
                                Else
                                    axis.MaximumScale = excelApp.WorksheetFunction.RoundDown(size_avg - 0.5, 1)
                                End If
                                axis.Delete()
                                axis = Nothing

                            Case = "STEP" '----
                                ' If the primary category axis is visible, its maximum is set in
                                ' place. Otherwise it is switched on, set and deleted again, which
                                ' leaves it hidden as it was found. The maximum is size_avg
                                ' without rounding, so 23.5 stays 23.5.
                                If objSheet.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                                    axis = objSheet.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                                    axis.MaximumScale = size_avg
                                    axis = Nothing
                                Else
                                    objSheet.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True
                                    axis = objSheet.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                                    axis.MaximumScale = size_avg
                                    axis.Delete()
                                    axis = Nothing
                                End If

                        End Select

                        ' CHART AREA SIZE
                        Select Case name_of_chart
                            ' COLUMN and BAR are the only types that choose between ChtSizeFront
                            ' and ChtSizeBack.
                            Case = "COLUMN"

                                ' The character after '#' must parse as a number. Otherwise CDbl
                                ' throws after the line has been deleted, and the chart keeps its
                                ' old size. For example, 12 categories at 50 give a width of 600.
                                If CDbl(sercount_text3) = 1 Then
                                    chartarea.Width = (excelApp.WorksheetFunction.RoundDown(size_avg, 0) * ChtSizeFront)
                                Else
                                    chartarea.Width = (excelApp.WorksheetFunction.RoundDown(size_avg, 0) * ChtSizeBack)
                                End If

                            ' For BAR, 12 categories at 25 give a height of 300. A count of 12.5
                            ' from a free-label value is cut to 12.
                            Case = "BAR"
                                ' ------------------------------------------------------------------------------------------------------------------------------------------
                                If CDbl(sercount_text3) = 1 Then
                                    chartarea.Height = (excelApp.WorksheetFunction.RoundDown(size_avg, 0) * ChtSizeFront)
                                Else
                                    chartarea.Height = (excelApp.WorksheetFunction.RoundDown(size_avg, 0) * ChtSizeBack)
                                End If

                            ' Like every type below, WATERFALLVER uses ChtSizeFront only, with no
                            ' check of the digit after '#'.
                            Case = "WATERFALLVER" '----
                                ' ------------------------------------------------------------------------------------------------------------------------------------------
                                If label_correction = True Then
                                    ' With a label series the height uses size_avg cut to one
                                    ' decimal; otherwise it adds 0.3 of a category. For example, 9
                                    ' gives 9.0 or 9.3 × NewScale.
                                    chartarea.Height = (excelApp.WorksheetFunction.RoundDown(size_avg, 1) * ChtSizeFront)
                                Else
                                    chartarea.Height = (excelApp.WorksheetFunction.RoundDown(size_avg + 0.3, 1) * ChtSizeFront)
                                End If

                            ' For LINE, a count of 13.5 from a free-label X value is cut to 13, so
                            ' 13 × 50 gives a width of 650.
                            Case = "LINE"
                                ' ------------------------------------------------------------------------------------------------------------------------------------------
                                chartarea.Width = (excelApp.WorksheetFunction.RoundDown(size_avg, 0) * ChtSizeFront)

                            ' STEP's count already includes step_correction. A largest X value of
                            ' 24 with no free-label series becomes 23 and gives 23 × NewScale.
                            Case = "STEP"
                                ' ------------------------------------------------------------------------------------------------------------------------------------------
                                chartarea.Width = (excelApp.WorksheetFunction.RoundDown(size_avg, 0) * ChtSizeFront)

                            ' WATERFALLHOR is sized by width, as LINE is.
                            Case = "WATERFALLHOR" ' WATERFALL HOR -----
                                ' ------------------------------------------------------------------------------------------------------------------------------------------
                                chartarea.Width = (excelApp.WorksheetFunction.RoundDown(size_avg, 0) * ChtSizeFront)

                            ' FOOTHOR is sized by width, as LINE is.
                            Case = "FOOTHOR" '----
                                chartarea.Width = (excelApp.WorksheetFunction.RoundDown(size_avg, 0) * ChtSizeFront)

                            Case = "FOOTVER" '----
                                ' ------------------------------------------------------------------------------------------------------------------------------------------
                                If label_correction = True Then
                                    ' The same pattern with half a category: 9 gives 9.0 or 9.5 ×
                                    ' NewScale.
                                    chartarea.Height = (excelApp.WorksheetFunction.RoundDown(size_avg, 1) * ChtSizeFront)
                                Else
                                    chartarea.Height = (excelApp.WorksheetFunction.RoundDown(size_avg + 0.5, 1) * ChtSizeFront)
                                End If
                                ' ------------------------------------------------------------------------------------------------------------------------------------------

                            Case = "TORNADO" '----
                                ' ------------------------------------------------------------------------------------------------------------------------------------------
                                If label_correction = True Then
                                    ' TORNADO follows the FOOTVER rule: 9 gives 9.0 or 9.5 ×
                                    ' NewScale.
                                    chartarea.Height = (excelApp.WorksheetFunction.RoundDown(size_avg, 1) * ChtSizeFront)
                                Else
                                    chartarea.Height = (excelApp.WorksheetFunction.RoundDown(size_avg + 0.5, 1) * ChtSizeFront)
                                End If
                                ' ------------------------------------------------------------------------------------------------------------------------------------------

                            Case = "STACKEDHORSTD" '----
                                ' ------------------------------------------------------------------------------------------------------------------------------------------
                                chartarea.Width = (excelApp.WorksheetFunction.RoundDown(size_avg, 0) * ChtSizeFront)
                                ' ------------------------------------------------------------------------------------------------------------------------------------------

                            Case = "STACKEDVERSTD" '----
                                ' ------------------------------------------------------------------------------------------------------------------------------------------

                                If header_fix = True Then
                                    ' For size_avg 8, header_fix and the plain case give 7.5 ×
                                    ' NewScale, and add_to_less_more gives 8.5 × NewScale.
                                    chartarea.Height = (excelApp.WorksheetFunction.RoundDown(size_avg - 0.5, 1) * ChtSizeFront)
                                ElseIf add_to_less_more = True Then
                                    chartarea.Height = (excelApp.WorksheetFunction.RoundDown(size_avg + 0.5, 1) * ChtSizeFront)
                                Else
                                    chartarea.Height = (excelApp.WorksheetFunction.RoundDown(size_avg - 0.5, 1) * ChtSizeFront)
                                End If

                            Case = "VARIANCEWATHOR" '----
                                ' ------------------------------------------------------------------------------------------------------------------------------------------
                                If label_correction_hor = True Then
                                    ' With a label series every whole category counts; without
                                    ' one, one fewer counts. For example, 12 gives 12 or 11 ×
                                    ' NewScale.
                                    chartarea.Width = (excelApp.WorksheetFunction.RoundDown(size_avg, 0) * ChtSizeFront)
                                Else
                                    chartarea.Width = (excelApp.WorksheetFunction.RoundDown(size_avg - 1, 0) * ChtSizeFront)
                                End If
                            Case = "VARIANCEWATVER" '----
                                ' ------------------------------------------------------------------------------------------------------------------------------------------
                                If label_correction = True Then
                                    ' For size_avg 10 the height is 9.8 categories with a label
                                    ' series and 9.5 without.
                                    chartarea.Height = (excelApp.WorksheetFunction.RoundDown(size_avg - 0.2, 1) * ChtSizeFront)
                                Else
                                    chartarea.Height = (excelApp.WorksheetFunction.RoundDown(size_avg - 0.5, 1) * ChtSizeFront)
                                End If
                                ' ------------------------------------------------------------------------------------------------------------------------------------------
                            Case Else '----
                                ' Types not listed above are sized by width on the whole category
                                ' count.
                                chartarea.Width = (excelApp.WorksheetFunction.RoundDown(size_avg, 0) * ChtSizeFront)

                        End Select

                        ' The plot area follows the chart area in the direction that was just
                        ' sized.
                        Select Case name_of_chart
                            ' ------------------------------------------------------------------------------------------------------------------------------------------
                            Case = "BAR", "WATERFALLVER", "FOOTVER", "TORNADO", "VARIANCEWATVER", "VARIANCEVERABS", "VARIANCEVERREL"
                                ' In the sized direction the plot area is set one point smaller
                                ' than the chart area. InsideHeight and Height are both set, the
                                ' inner size first.
                                ploArea.InsideHeight = chartarea.Height - 1
                                ' A chart area 300 points high gives 299 for both values.
                                ploArea.Height = chartarea.Height - 1
                            ' STACKEDHORSTD is sized by width, so its header split applies to the
                            ' plot area width.
                            Case = "STACKEDHORSTD"
                                If header_fix = True Then
                                    ' With header_fix, two categories' worth of width is left
                                    ' outside the plot area: a width of 600 and size_avg 10 give
                                    ' 600 / 12 × 10 = 500.
                                    ploArea.InsideWidth = chartarea.Width / (size_avg + 2) * size_avg
                                    ploArea.Width = chartarea.Width / (size_avg + 2) * size_avg
                                Else
                                    ' A chart area 600 points wide gives 599 for both values.
                                    ploArea.InsideWidth = chartarea.Width - 1
                                    ploArea.Width = chartarea.Width - 1
                                End If

                            Case = "STACKEDVERSTD"
                                ' ------------------------------------------------------------------------------------------------------------------------------------------
                                If header_fix = True Then
                                    ' The same split applied to height: a height of 400 and
                                    ' size_avg 8 give 400 / 10 × 8 = 320.
                                    ploArea.InsideHeight = chartarea.Height / (size_avg + 2) * size_avg
                                    ploArea.Height = chartarea.Height / (size_avg + 2) * size_avg
                                Else
                                    ploArea.InsideHeight = chartarea.Height - 1
                                    ploArea.Height = chartarea.Height - 1
                                End If
                                ' ------------------------------------------------------------------------------------------------------------------------------------------

                            Case Else
                                ' ------------------------------------------------------------------------------------------------------------------------------------------
                                ploArea.InsideWidth = chartarea.Width - 1
                                ' All remaining types set the plot width one point below the chart
                                ' area width. These include COLUMN, LINE, STEP, WATERFALLHOR,
                                ' FOOTHOR and VARIANCEWATHOR.
                                ploArea.Width = chartarea.Width - 1

                        End Select

                        ' Leaves the chart area selected, which is the selection this routine
                        ' requires on entry.
                        chartarea.Select()

                    End If
                End If

            Catch ex As Exception
                ' Any failure ends the routine here. Series, names or the row already removed stay
                ' removed.
                Log.Error(ex, "Error during variance line delete (inside sub)")
            Finally
                ' Runs on every path, including when the selection was not a chart. Every COM
                ' reference variable is passed here whether or not it was assigned.
                VELBENO_COM.Release(Serie)
                VELBENO_COM.Release(points_axis)
                VELBENO_COM.Release(rng1)
                VELBENO_COM.Release(objSeries)
                VELBENO_COM.Release(objSeriesCol)
                VELBENO_COM.Release(objSheet)
                VELBENO_COM.Release(ploArea)
                VELBENO_COM.Release(sela_shape_check_del)
                VELBENO_COM.Release(sela_shape)
                VELBENO_COM.Release(sela_shapes)
                VELBENO_COM.Release(axis)
                VELBENO_COM.Release(chartarea)
                VELBENO_COM.Release(chaArea)
                VELBENO_COM.Release(name_check)
                VELBENO_COM.Release(names)
                VELBENO_COM.Release(selection_chart)
                ' wbBuddy is released last, after names, which was read from it.
                VELBENO_COM.Release(wbBuddy)
            End Try

        End Sub

    End Class
End Class
