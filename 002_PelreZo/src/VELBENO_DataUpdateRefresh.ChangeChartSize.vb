' Resizes an Excel chart so that its chart area grows with the number of categories or label
' positions it shows. The chart type and a side digit are read from the name of the chart's first
' shape. A scan over the series, chosen by chart type, then finds the largest count or label
' position, kept in maxL. For several vertical types, a series named SizeControl is refilled with
' that many zeros and a secondary value axis is given that maximum and then deleted. The width or
' height is then set to maxL times a size step, and the plot area is fitted to it. In Finally the
' chart is refreshed and the local COM references are released, even after an early exit or an
' error.
Imports System.Linq
Imports System.Runtime.InteropServices.ComTypes
Imports ObroVik.MSO
Imports ObroVik.XL
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class VELBENO_DataUpdateRefresh

    ''' <summary>
    ''' Size1S and Size2S are the size step per category, multiplied by a count to give points.
    ''' Size2S is read only for COLUMN and BAR, and only when the side digit after '#' is not 1.
    ''' boolLabelResize, LayerLabelsPos, Proporcja, TopLineLabelBool, TopLineMarkerBool and
    ''' TopLineMarkerPos are read only in the STACKEDHORSTD plot-area step at the end.
    ''' </summary>
    Private Shared Sub ChangeChartSize(ByVal paramChart As Microsoft.Office.Interop.Excel.Chart, ByVal Size1S As Double, ByVal Size2S As Double, Optional ByVal boolLabelResize As Boolean = False, Optional ByVal LayerLabelsPos As String = "", Optional ByVal Proporcja As Double = 0, Optional TopLineLabelBool As Boolean = False, Optional TopLineMarkerBool As Boolean = False, Optional ByVal TopLineMarkerPos As String = "")
        ' The application object is used only for WorksheetFunction.RoundDown, which truncates
        ' toward zero to the given number of digits. For example, RoundDown(7.86, 0) gives 7 and
        ' RoundDown(7.86, 1) gives 7.8.
        Dim xlApp As Microsoft.Office.Interop.Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Microsoft.Office.Interop.Excel.Application)
        ' Every COM reference is declared before the Try and starts as Nothing. This lets the
        ' Finally block release whatever was acquired before an exception or an early exit.
        Dim chartArea As Microsoft.Office.Interop.Excel.ChartArea = Nothing
        Dim plotArea As Microsoft.Office.Interop.Excel.PlotArea = Nothing
        Dim shapes As Microsoft.Office.Interop.Excel.Shapes = Nothing
        Dim seriesCollection As Microsoft.Office.Interop.Excel.SeriesCollection = Nothing
        Dim shape As Microsoft.Office.Interop.Excel.Shape = Nothing
        Dim points As Microsoft.Office.Interop.Excel.Points = Nothing
        Dim serie As Microsoft.Office.Interop.Excel.Series = Nothing
        Dim serieControl As Microsoft.Office.Interop.Excel.Series = Nothing
        Dim axis As Microsoft.Office.Interop.Excel.Axis = Nothing

        Try
            ' chartType stays empty unless the shape name passes the prefix test below.
            Dim chartType As String = ""
            Dim XValue As Double

            chartArea = paramChart.ChartArea
            plotArea = paramChart.PlotArea
            shapes = paramChart.Shapes
            seriesCollection = paramChart.SeriesCollection
            ' Only the first shape inside the chart is examined, because its name encodes the
            ' chart type. A chart with no inner shapes is left unsized. Exit Sub inside Try still
            ' runs Finally, so the chart is still refreshed and the references are still released.
            If shapes.Count > 0 Then
                shape = shapes.Item(1)
            Else
                Exit Sub
            End If

            ' Charts whose first shape name does not begin with PrefixCht are not measured or
            ' resized at all.
            If Strings.Left(shape.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                ' N is the index of the second underscore. The type is the text between that
                ' underscore and '#'. For a name like "p_q_COLUMN#1", N is 3 and HashPos is 10, so
                ' Length is 6. Mid, which is 1-based, starts at position 5, which yields "COLUMN".
                Dim N As Integer = shape.Name.IndexOf("_", shape.Name.IndexOf("_") + 1)
                Dim HashPos As Integer = shape.Name.IndexOf("#")
                Dim Length As Integer = HashPos - N - 1
                chartType = Strings.Mid(shape.Name, (N + 2), Length)

                Dim ChartName = Strings.Replace(Strings.Left(shape.Name, HashPos), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                ' Left(name, HashPos + 2) ends one character past '#', and Right(..., 1) takes
                ' that character. In "p_q_COLUMN#1" this gives "1", which later picks Size1S over
                ' Size2S.
                Dim SideString As String = Microsoft.VisualBasic.Strings.Right(Strings.Left(shape.Name, HashPos + 2), 1)

                ' maxL starts at 0 and only grows as series are scanned; some types then subtract
                ' a fixed offset. middllayer becomes True when a scanned series name contains ".5
                ' LAB", and later shifts the axis maximum and the height by a fraction of a step.
                Dim maxL As Double = 0, valDouble As Double, middllayer As Boolean = False
                ' For these types, the series named SizeControl is reset to zero before the scan.
                ' Its earlier length therefore is not what the point counts below pick up. Further
                ' down it is refilled with one zero per category.
                If chartType = "BAR" Or chartType = "WATERFALLVER" Or chartType = "FOOTVER" Or chartType = "TORNADO" Or chartType = "STACKEDVERSTD" Or chartType = "VARIANCEWATVER" Then
                    For i = 1 To seriesCollection.Count
                        serieControl = seriesCollection.Item(i)
                        If serieControl.Name = "SizeControl" Then
                            serieControl.Values = 0
                        End If
                        serieControl = Nothing
                    Next
                End If
                ' step_ShiftSize becomes 2 only in the STEP case, when some series formula
                ' contains LAB_FREE. It then adds to the category axis maximum.
                Dim step_ShiftSize As Double = 0
                Select Case chartType
                    ' In COLUMN, every series takes part. maxL becomes the largest of the point
                    ' count, the upper bound of the category array and, for LAB_FREE series, the
                    ' largest numeric category value.
                    Case "COLUMN"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points
                            valDouble = points.Count
                            If valDouble > maxL Then
                                maxL = valDouble
                            End If
                            Try
                                ' If XValues does not come back as an array, UBound throws. The
                                ' empty Catch then keeps the value already taken from the point
                                ' count.
                                valDouble = UBound(serie.XValues)
                                If valDouble > maxL Then
                                    maxL = valDouble
                                End If
                            Catch ex As Exception
                            End Try
                            ' A series whose formula contains LAB_FREE holds positions rather than
                            ' categories, so its largest numeric x value can set maxL. For
                            ' example, x values 2, 5 and 9.5 with 6 points give a maxL of 9.5.
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For j = LBound(serie.XValues) To UBound(serie.XValues)
                                        ' A text entry cannot be assigned to the Double XValue.
                                        ' The conversion throws, and the Catch ends the scan of
                                        ' that series' values at that point.
                                        XValue = serie.XValues(j)
                                        If IsNumeric(XValue) = True And XValue > maxL Then
                                            maxL = XValue
                                        End If
                                    Next
                                Catch ex As Exception
                                End Try
                            End If

                            points = Nothing
                            serie = Nothing
                        Next
                    ' In BAR, LAB_FREE positions are read from Values instead of XValues, because
                    ' the categories run vertically.
                    Case "BAR"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For j = LBound(serie.Values) To UBound(serie.Values)
                                        XValue = serie.Values(j)
                                        If IsNumeric(XValue) = True And XValue > maxL Then
                                            maxL = XValue
                                        End If
                                    Next
                                Catch ex As Exception
                                End Try
                            End If
                            ' The match is a plain substring test on the series formula. Any
                            ' formula containing "VAL" anywhere, "SCALE" or "LAB_POS" is therefore
                            ' left out of the count measure, and only the remaining series add
                            ' their point count and category upper bound.
                            If Not serie.Formula.Contains("VAL") And Not serie.Formula.Contains("SCALE") And Not serie.Formula.Contains("LAB_POS") Then
                                valDouble = points.Count

                                If valDouble > maxL Then
                                    maxL = valDouble
                                End If
                                Try
                                    valDouble = UBound(serie.XValues)
                                    If valDouble > maxL Then
                                        maxL = valDouble
                                    End If
                                Catch ex As Exception

                                End Try
                                points = Nothing
                                serie = Nothing
                            End If
                        Next
                    ' LINE measures the same way as COLUMN: point count, category upper bound, and
                    ' LAB_FREE x values.
                    Case "LINE"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points
                            valDouble = points.Count
                            If valDouble > maxL Then
                                maxL = valDouble
                            End If
                            Try
                                valDouble = UBound(serie.XValues)
                                If valDouble > maxL Then
                                    maxL = valDouble
                                End If
                            Catch ex As Exception

                            End Try
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For j = LBound(serie.XValues) To UBound(serie.XValues)
                                        XValue = serie.XValues(j)
                                        If IsNumeric(XValue) = True And XValue > maxL Then
                                            maxL = XValue
                                        End If
                                    Next
                                Catch ex As Exception
                                End Try
                            End If
                            points = Nothing
                            serie = Nothing
                        Next
                    ' STEP takes the largest of three measures. It uses the point count of series
                    ' named "Axis labels", the x values divided by ten of series named "Axis
                    ' support", and the raw x values of all other series. One is subtracted at the
                    ' end.
                    Case "STEP"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points
                            Try
                                ' Each "Axis support" series adds one to maxL before its values
                                ' are compared. This happens even when none of its values exceed
                                ' maxL.
                                If serie.Name.Contains("Axis support") Then
                                    maxL = maxL + 1
                                End If
                                ' For "Axis labels", the point count is checked once for each x
                                ' value, so only the count matters. The loop merely repeats the
                                ' same comparison.
                                For j = LBound(serie.XValues) To UBound(serie.XValues)
                                    If serie.Name.Contains("Axis labels") Then
                                        points = serie.Points
                                        If points.Count > maxL Then
                                            maxL = points.Count
                                        End If
                                        points = Nothing
                                    ElseIf serie.Name.Contains("Axis support") Then
                                        ' "Axis support" x values are compared at a tenth of their
                                        ' value. For example, an x value of 85 competes as 8.5.
                                        XValue = serie.XValues(j) / 10
                                    Else
                                        XValue = serie.XValues(j)
                                    End If
                                    If IsNumeric(XValue) = True Then
                                        If XValue > maxL Then
                                            maxL = XValue
                                        End If
                                    End If
                                Next
                            Catch ex As Exception
                            End Try
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    ' The shift is set before the values are read, so it applies
                                    ' even if reading the values throws.
                                    step_ShiftSize = 2
                                    For j = LBound(serie.XValues) To UBound(serie.XValues)
                                        XValue = serie.XValues(j)
                                        If IsNumeric(XValue) = True And XValue > maxL Then
                                            maxL = XValue
                                        End If
                                    Next
                                Catch ex As Exception
                                End Try
                            End If
                            points = Nothing
                            serie = Nothing
                        Next
                        ' With a largest measure of 8, maxL becomes 7. The category axis maximum
                        ' then becomes 9 when a LAB_FREE series exists, and 7 otherwise.
                        maxL = maxL - 1
                    ' WATERFALLHOR measures exactly like COLUMN.
                    Case "WATERFALLHOR"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points
                            valDouble = points.Count
                            If valDouble > maxL Then
                                maxL = valDouble
                            End If
                            Try
                                valDouble = UBound(serie.XValues)
                                If valDouble > maxL Then
                                    maxL = valDouble
                                End If
                            Catch ex As Exception

                            End Try
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For j = LBound(serie.XValues) To UBound(serie.XValues)
                                        XValue = serie.XValues(j)
                                        If IsNumeric(XValue) = True And XValue > maxL Then
                                            maxL = XValue
                                        End If
                                    Next
                                Catch ex As Exception
                                End Try
                            End If
                            points = Nothing
                            serie = Nothing
                        Next
                    ' WATERFALLVER excludes formulas containing VAL, LABWART, YVALS, CONNECT or
                    ' SCALE. A LAB_FREE series is read only when it also passes this filter.
                    Case "WATERFALLVER"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points
                            ' The middle-layer test runs before the filter, so an excluded series
                            ' can still set middllayer.
                            If serie.Name.Contains(".5 LAB") Then
                                middllayer = True
                            End If
                            If Not serie.Formula.Contains("VAL") And Not serie.Formula.Contains("LABWART") And Not serie.Formula.Contains("YVALS") And Not serie.Formula.Contains("CONNECT") And Not serie.Formula.Contains("SCALE") Then
                                valDouble = points.Count
                                If valDouble > maxL Then
                                    maxL = valDouble
                                End If
                                Try
                                    valDouble = UBound(serie.XValues)
                                    If valDouble > maxL Then
                                        maxL = valDouble
                                    End If
                                Catch ex As Exception
                                End Try
                                ' Vertical types read LAB_FREE positions from Values.
                                If serie.Formula.Contains("LAB_FREE") Then
                                    Try
                                        For j = LBound(serie.Values) To UBound(serie.Values)
                                            XValue = serie.Values(j)
                                            If IsNumeric(XValue) = True And XValue > maxL Then
                                                maxL = XValue
                                            End If
                                        Next
                                    Catch ex As Exception
                                    End Try
                                End If
                                points = Nothing
                                serie = Nothing
                            End If
                        Next
                    ' FOOTHOR measures exactly like COLUMN.
                    Case "FOOTHOR"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points
                            valDouble = points.Count
                            If valDouble > maxL Then
                                maxL = valDouble
                            End If
                            Try
                                valDouble = UBound(serie.XValues)
                                If valDouble > maxL Then
                                    maxL = valDouble
                                End If
                            Catch ex As Exception

                            End Try
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For j = LBound(serie.XValues) To UBound(serie.XValues)
                                        XValue = serie.XValues(j)
                                        If IsNumeric(XValue) = True And XValue > maxL Then
                                            maxL = XValue
                                        End If
                                    Next
                                Catch ex As Exception
                                End Try
                            End If
                            points = Nothing
                            serie = Nothing
                        Next
                    ' FOOTVER reads LAB_FREE Values for every series before the filter. It then
                    ' applies the same VAL, SCALE and LAB_POS substring filter as BAR to the count
                    ' measure.
                    Case "FOOTVER"
                        middllayer = False
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For j = LBound(serie.Values) To UBound(serie.Values)
                                        XValue = serie.Values(j)
                                        If IsNumeric(XValue) = True And XValue > maxL Then
                                            maxL = XValue
                                        End If
                                    Next
                                Catch ex As Exception
                                End Try
                            End If
                            If serie.Name.Contains(".5 LAB") Then
                                middllayer = True
                            End If
                            If Not serie.Formula.Contains("VAL") And Not serie.Formula.Contains("SCALE") And Not serie.Formula.Contains("LAB_POS") Then
                                valDouble = points.Count
                                If valDouble > maxL Then
                                    maxL = valDouble
                                End If
                                Try
                                    valDouble = UBound(serie.XValues)
                                    If valDouble > maxL Then
                                        maxL = valDouble
                                    End If
                                Catch ex As Exception

                                End Try

                                points = Nothing
                                serie = Nothing
                            End If
                        Next
                    ' TORNADO follows the same steps as FOOTVER.
                    Case "TORNADO"
                        middllayer = False
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For j = LBound(serie.Values) To UBound(serie.Values)
                                        XValue = serie.Values(j)
                                        If IsNumeric(XValue) = True And XValue > maxL Then
                                            maxL = XValue
                                        End If
                                    Next
                                Catch ex As Exception
                                End Try
                            End If
                            If serie.Name.Contains(".5 LAB") Then
                                middllayer = True
                            End If
                            If Not serie.Formula.Contains("VAL") And Not serie.Formula.Contains("SCALE") And Not serie.Formula.Contains("LAB_POS") Then
                                valDouble = points.Count
                                If valDouble > maxL Then
                                    maxL = valDouble
                                End If
                                Try
                                    valDouble = UBound(serie.XValues)
                                    If valDouble > maxL Then
                                        maxL = valDouble
                                    End If
                                Catch ex As Exception

                                End Try
                                points = Nothing
                                serie = Nothing
                            End If
                        Next
                    ' STACKEDHORSTD measures like COLUMN. Its unrounded maxL is reused for the
                    ' plot area at the end.
                    Case "STACKEDHORSTD"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points
                            valDouble = points.Count
                            If valDouble > maxL Then
                                maxL = valDouble
                            End If
                            Try
                                valDouble = UBound(serie.XValues)
                                If valDouble > maxL Then
                                    maxL = valDouble
                                End If
                            Catch ex As Exception

                            End Try
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For j = LBound(serie.XValues) To UBound(serie.XValues)
                                        XValue = serie.XValues(j)
                                        If IsNumeric(XValue) = True And XValue > maxL Then
                                            maxL = XValue
                                        End If
                                    Next
                                Catch ex As Exception
                                End Try
                            End If
                            points = Nothing
                            serie = Nothing
                        Next
                    ' STACKEDVERSTD follows the same steps as FOOTVER.
                    Case "STACKEDVERSTD"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points

                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For j = LBound(serie.Values) To UBound(serie.Values)
                                        XValue = serie.Values(j)
                                        If IsNumeric(XValue) = True And XValue > maxL Then
                                            maxL = XValue
                                        End If
                                    Next
                                Catch ex As Exception
                                End Try
                            End If
                            If serie.Name.Contains(".5 LAB") Then
                                middllayer = True
                            End If
                            If Not serie.Formula.Contains("VAL") And Not serie.Formula.Contains("SCALE") And Not serie.Formula.Contains("LAB_POS") Then
                                valDouble = points.Count
                                If valDouble > maxL Then
                                    maxL = valDouble
                                End If
                                Try
                                    valDouble = UBound(serie.XValues)
                                    If valDouble > maxL Then
                                        maxL = valDouble
                                    End If
                                Catch ex As Exception

                                End Try
                                points = Nothing
                                serie = Nothing
                            End If
                        Next
                    ' VARIANCEWATHOR counts one category fewer than it has points. For example, 12
                    ' points and a category upper bound of 12 both give 11.
                    Case "VARIANCEWATHOR"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points

                            ' The one is subtracted from each candidate, not from the final maxL.
                            ' A LAB_FREE x value can therefore still win unreduced.
                            valDouble = points.Count - 1
                            If valDouble > maxL Then
                                maxL = valDouble
                            End If
                            Try
                                valDouble = UBound(serie.XValues) - 1
                                If valDouble > maxL Then
                                    maxL = valDouble
                                End If
                            Catch ex As Exception

                            End Try
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For j = LBound(serie.XValues) To UBound(serie.XValues)
                                        XValue = serie.XValues(j)
                                        If IsNumeric(XValue) = True And XValue > maxL Then
                                            maxL = XValue
                                        End If
                                    Next
                                Catch ex As Exception
                                End Try
                            End If
                            points = Nothing
                            serie = Nothing
                        Next
                    ' VARIANCEWATVER uses the same filter and LAB_FREE handling as WATERFALLVER.
                    Case "VARIANCEWATVER"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points

                            If serie.Name.Contains(".5 LAB") Then
                                middllayer = True
                            End If
                            If Not serie.Formula.Contains("VAL") And Not serie.Formula.Contains("LABWART") And Not serie.Formula.Contains("YVALS") And Not serie.Formula.Contains("CONNECT") And Not serie.Formula.Contains("SCALE") Then
                                valDouble = points.Count
                                If valDouble > maxL Then
                                    maxL = valDouble
                                End If
                                Try
                                    valDouble = UBound(serie.XValues)
                                    If valDouble > maxL Then
                                        maxL = valDouble
                                    End If
                                Catch ex As Exception

                                End Try
                                If serie.Formula.Contains("LAB_FREE") Then
                                    Try
                                        For j = LBound(serie.Values) To UBound(serie.Values)
                                            XValue = serie.Values(j)
                                            If IsNumeric(XValue) = True And XValue > maxL Then
                                                maxL = XValue
                                            End If
                                        Next
                                    Catch ex As Exception
                                    End Try
                                End If
                                points = Nothing
                                serie = Nothing
                            End If
                        Next
                    ' VARIANCEHORABS takes the largest point count or category upper bound of all
                    ' series, then subtracts one. For example, 10 gives 9.
                    Case "VARIANCEHORABS"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points

                            valDouble = points.Count
                            If valDouble > maxL Then
                                maxL = valDouble
                            End If
                            Try
                                valDouble = UBound(serie.XValues)
                                If valDouble > maxL Then
                                    maxL = valDouble
                                End If
                            Catch ex As Exception

                            End Try
                            points = Nothing
                            serie = Nothing
                        Next
                        maxL = maxL - 1
                    Case "VARIANCEVERABS"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points
                            Try
                                ' Only series whose name contains "Axis" add their point count.
                                ' Looping over Values just repeats that check once per value.
                                For j = LBound(serie.Values) To UBound(serie.Values)
                                    If serie.Name.Contains("Axis") Then
                                        points = serie.Points
                                        If points.Count > maxL Then
                                            maxL = points.Count
                                        End If
                                        points = Nothing
                                    End If
                                    If IsNumeric(XValue) = True And XValue > maxL Then
                                        maxL = XValue
                                    End If
                                Next
                            Catch ex As Exception
                            End Try

                            points = Nothing
                            serie = Nothing
                        Next
                        ' One is subtracted after the scan, so an "Axis" series of 10 points gives
                        ' a maxL of 9.
                        maxL = maxL - 1
                    ' VARIANCEHORREL works like VARIANCEVERABS but loops over XValues, then
                    ' subtracts one.
                    Case "VARIANCEHORREL"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points
                            Try
                                For j = LBound(serie.XValues) To UBound(serie.XValues)
                                    If serie.Name.Contains("Axis") Then
                                        points = serie.Points
                                        If points.Count > maxL Then
                                            maxL = points.Count
                                        End If
                                        points = Nothing
                                    End If
                                    If IsNumeric(XValue) = True Then
                                        If XValue > maxL Then
                                            maxL = XValue
                                        End If
                                    End If
                                Next
                            Catch ex As Exception
                            End Try
                            points = Nothing
                            serie = Nothing
                        Next
                        maxL = maxL - 1
                    ' VARIANCEVERREL works like VARIANCEVERABS and also subtracts one.
                    Case "VARIANCEVERREL"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points
                            Try
                                For j = LBound(serie.Values) To UBound(serie.Values)
                                    If serie.Name.Contains("Axis") Then
                                        points = serie.Points
                                        If points.Count > maxL Then
                                            maxL = points.Count
                                        End If
                                        points = Nothing
                                    End If
                                    If IsNumeric(XValue) = True Then
                                        If XValue > maxL Then
                                            maxL = XValue
                                        End If
                                    End If
                                Next
                            Catch ex As Exception
                            End Try
                            points = Nothing
                            serie = Nothing
                        Next
                        maxL = maxL - 1
                    Case "VARIANCEAREAZERO", "VARIANCEAREAINPUT"
                        For i = 1 To seriesCollection.Count
                            serie = seriesCollection.Item(i)
                            points = serie.Points
                            Try
                                ' Only series named with "X axis" count, through the upper bound
                                ' of their categories. All other series are ignored for these two
                                ' types.
                                If serie.Name.Contains("X axis") Then
                                    XValue = UBound(serie.XValues)
                                    If XValue > maxL Then
                                        maxL = XValue
                                    End If
                                End If
                            Catch ex As Exception
                            End Try
                            points = Nothing
                            serie = Nothing
                        Next
                        ' An upper bound of 10 gives a maxL of 9 for VARIANCEAREAZERO and 8 for
                        ' VARIANCEAREAINPUT.
                        If chartType = "VARIANCEAREAZERO" Then
                            maxL = maxL - 1
                        Else
                            maxL = maxL - 2
                        End If
                End Select
                ' Fills SizeControl with one zero per whole category. A maxL of 7.6 gives an array
                ' with bounds 0 to 6, which is seven zeros. A maxL below 1 gives an upper bound of
                ' -1, which creates an empty array.
                If chartType = "BAR" Then
                    Dim Zeros(xlApp.WorksheetFunction.RoundDown(maxL, 0) - 1) As Object
                    For i = LBound(Zeros) To UBound(Zeros)
                        Zeros(i) = 0
                    Next
                    ' Only series named exactly SizeControl are refilled. A chart without one
                    ' skips this step and still gets its axis set.
                    For i = 1 To seriesCollection.Count
                        serieControl = seriesCollection.Item(i)
                        If serieControl.Name = "SizeControl" Then
                            serieControl.Values = Zeros
                        End If
                        serieControl = Nothing
                    Next

                    ' The secondary value axis must exist before its MaximumScale can be set. It
                    ' is switched on, given the truncated maxL as its maximum, and then deleted so
                    ' that it is not drawn.
                    paramChart.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) = True 'Axis show
                    axis = paramChart.Axes(XlAxisType.xlValue, XlAxisGroup.xlSecondary) ' Setting axis
                    axis.MaximumScale = xlApp.WorksheetFunction.RoundDown(maxL, 0)
                    axis.Delete()
                ElseIf chartType = "STACKEDVERSTD" Then
                    Dim Zeros(xlApp.WorksheetFunction.RoundDown(maxL, 0) - 1) As Object
                    For i = LBound(Zeros) To UBound(Zeros)
                        Zeros(i) = 0
                    Next
                    For i = 1 To seriesCollection.Count
                        serieControl = seriesCollection.Item(i)
                        If serieControl.Name = "SizeControl" Then
                            serieControl.Values = Zeros
                        End If
                        serieControl = Nothing
                    Next

                    paramChart.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) = True
                    axis = paramChart.Axes(XlAxisType.xlValue, XlAxisGroup.xlSecondary)
                    ' With a middle layer, the maximum is maxL truncated to one decimal. Without
                    ' one, half a step is added first. For a maxL of 6, the maximum is 6 with a
                    ' middle layer and 6.5 without.
                    If middllayer = True Then
                        axis.MaximumScale = xlApp.WorksheetFunction.RoundDown(maxL, 1)
                    Else
                        axis.MaximumScale = xlApp.WorksheetFunction.RoundDown(maxL + 0.5, 1)
                    End If
                    axis.Delete()
                ElseIf chartType = "TORNADO" Then
                    Dim Zeros(xlApp.WorksheetFunction.RoundDown(maxL, 0) - 1) As Object
                    For i = LBound(Zeros) To UBound(Zeros)
                        Zeros(i) = 0
                    Next
                    For i = 1 To seriesCollection.Count
                        serieControl = seriesCollection.Item(i)
                        If serieControl.Name = "SizeControl" Then
                            serieControl.Values = Zeros
                        End If
                        serieControl = Nothing
                    Next
                    paramChart.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) = True
                    axis = paramChart.Axes(XlAxisType.xlValue, XlAxisGroup.xlSecondary)
                    If middllayer = True Then
                        axis.MaximumScale = xlApp.WorksheetFunction.RoundDown(maxL, 1)
                    Else
                        axis.MaximumScale = xlApp.WorksheetFunction.RoundDown(maxL + 0.5, 1)
                    End If
                    axis.Delete()
                ElseIf chartType = "FOOTVER" Then
                    Dim Zeros(xlApp.WorksheetFunction.RoundDown(maxL, 0) - 1) As Object
                    For i = LBound(Zeros) To UBound(Zeros)
                        Zeros(i) = 0
                    Next
                    For i = 1 To seriesCollection.Count
                        serieControl = seriesCollection.Item(i)
                        If serieControl.Name = "SizeControl" Then
                            serieControl.Values = Zeros
                        End If
                        serieControl = Nothing
                    Next

                    paramChart.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) = True
                    axis = paramChart.Axes(XlAxisType.xlValue, XlAxisGroup.xlSecondary)
                    If middllayer = True Then
                        axis.MaximumScale = xlApp.WorksheetFunction.RoundDown(maxL, 1)
                    Else
                        axis.MaximumScale = xlApp.WorksheetFunction.RoundDown(maxL + 0.5, 1)
                    End If
                    axis.Delete()
                ElseIf chartType = "WATERFALLVER" Then
                    Dim Zeros(xlApp.WorksheetFunction.RoundDown(maxL, 0) - 1) As Object
                    For i = LBound(Zeros) To UBound(Zeros)
                        Zeros(i) = 0
                    Next
                    For i = 1 To seriesCollection.Count
                        serieControl = seriesCollection.Item(i)
                        If serieControl.Name = "SizeControl" Then
                            serieControl.Values = Zeros
                        End If
                        serieControl = Nothing
                    Next

                    paramChart.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) = True
                    axis = paramChart.Axes(XlAxisType.xlValue, XlAxisGroup.xlSecondary)
                    If middllayer = True Then
                        axis.MaximumScale = xlApp.WorksheetFunction.RoundDown(maxL, 1)
                    Else
                        axis.MaximumScale = xlApp.WorksheetFunction.RoundDown(maxL + 0.5, 1)
                    End If
                    axis.Delete()
                ElseIf chartType = "VARIANCEWATVER" Then
                    Dim ZerosMaxLcellsnumber As Object()

                    ' The array is allocated here and then replaced in both branches below, so
                    ' only the branch result is used.
                    ZerosMaxLcellsnumber = New Object(xlApp.WorksheetFunction.RoundDown(maxL - 1, 0)) {}
                    If middllayer = True Then
                        ' New Object(n) {} takes an upper bound, not a length. With a maxL of 6
                        ' and a middle layer, the upper bound is 5, which gives six zeros.
                        ZerosMaxLcellsnumber = New Object(xlApp.WorksheetFunction.RoundDown(maxL - 1, 0)) {}

                    Else
                        ' Without a middle layer, the upper bound is one lower. A maxL of 6 gives
                        ' upper bound 4, which is five zeros.
                        ZerosMaxLcellsnumber = New Object(xlApp.WorksheetFunction.RoundDown(maxL - 1, 0) - 1) {}
                    End If

                    For i = LBound(ZerosMaxLcellsnumber) To UBound(ZerosMaxLcellsnumber)
                        ZerosMaxLcellsnumber(i) = 0
                    Next
                    For i = 1 To seriesCollection.Count
                        serieControl = seriesCollection.Item(i)
                        If serieControl.Name = "SizeControl" Then
                            serieControl.Values = ZerosMaxLcellsnumber
                        End If
                        serieControl = Nothing
                    Next
                    paramChart.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) = True
                    axis = paramChart.Axes(XlAxisType.xlValue, XlAxisGroup.xlSecondary)
                    If middllayer = True Then
                        axis.MaximumScale = xlApp.WorksheetFunction.RoundDown(maxL, 1)
                    Else
                        ' Without a middle layer, half a step is taken off instead of added. For a
                        ' maxL of 6, the maximum is 5.5, against 6 with a middle layer.
                        axis.MaximumScale = xlApp.WorksheetFunction.RoundDown(maxL - 0.5, 1)
                    End If
                    axis.Delete()
                    axis = Nothing
                ElseIf chartType = "STEP" Then
                    paramChart.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True  'Axis show
                    axis = paramChart.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) ' Setting axis
                    ' The maximum is the reduced maxL plus the LAB_FREE shift. A maxL of 7 gives 9
                    ' with the shift and 7 without.
                    axis.MaximumScale = maxL + step_ShiftSize
                    axis.Delete()
                    axis = Nothing
                End If
                ' Horizontal types set Width and vertical types set Height, each as the measured
                ' count times the size step. Types not listed fall to Case Else and get a width.
                Select Case chartType
                    Case "COLUMN"
                        ' CDbl requires the character after '#' to be numeric. Any other character
                        ' throws, which goes to the Catch and leaves the chart unsized.
                        If CDbl(SideString) = 1 Then
                            ' Example: a maxL of 7.9 with Size1S at 15 gives 7 × 15 = 105 points
                            ' of width.
                            chartArea.Width = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S
                        Else
                            chartArea.Width = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size2S
                        End If
                    Case "BAR"
                        If CDbl(SideString) = 1 Then
                            chartArea.Height = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S
                        Else
                            chartArea.Height = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size2S
                        End If

                    Case "WATERFALLVER"
                        ' With a middle layer, half a step is trimmed. For a maxL of 6 and a
                        ' Size1S of 20, the height is 5.5 × 20 = 110 points, against 120 without
                        ' it.
                        If middllayer = True Then
                            chartArea.Height = xlApp.WorksheetFunction.RoundDown(maxL - 0.5, 1) * Size1S

                        Else
                            chartArea.Height = xlApp.WorksheetFunction.RoundDown(maxL, 1) * Size1S

                        End If


                    Case "LINE"
                        chartArea.Width = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S
                    Case "STEP"
                        chartArea.Width = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S
                    Case "WATERFALLHOR"
                        chartArea.Width = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S
                    Case "FOOTHOR"
                        chartArea.Width = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S

                    Case "FOOTVER"

                        ' FOOTVER trims half a step for a middle layer, like WATERFALLVER.
                        If middllayer = True Then
                            chartArea.Height = xlApp.WorksheetFunction.RoundDown(maxL - 0.5, 1) * Size1S
                        Else
                            chartArea.Height = xlApp.WorksheetFunction.RoundDown(maxL, 1) * Size1S
                        End If


                    Case "TORNADO"
                        ' TORNADO trims only 0.2 of a step. For a maxL of 6 and a Size1S of 20,
                        ' the height is 5.8 × 20 = 116 points.
                        If middllayer = True Then
                            chartArea.Height = xlApp.WorksheetFunction.RoundDown(maxL - 0.2, 1) * Size1S
                        Else
                            chartArea.Height = xlApp.WorksheetFunction.RoundDown(maxL, 1) * Size1S
                        End If


                    Case "STACKEDHORSTD"

                        chartArea.Width = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S
                    Case "STACKEDVERSTD"

                        ' Both branches give the same height: whole categories times Size1S,
                        ' whether or not there is a middle layer.
                        If middllayer = True Then
                            chartArea.Height = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S

                        Else
                            chartArea.Height = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S

                        End If


                    Case "VARIANCEWATVER"
                        If middllayer = True Then
                            chartArea.Height = xlApp.WorksheetFunction.RoundDown(maxL - 0.5, 1) * Size1S
                        Else
                            ' Without a middle layer, a full step is removed. For a maxL of 6 and
                            ' a Size1S of 20, the height is 5 × 20 = 100 points; with a middle
                            ' layer it is 5.5 × 20 = 110.
                            chartArea.Height = xlApp.WorksheetFunction.RoundDown(maxL - 1, 1) * Size1S
                        End If

                    Case "VARIANCEWATHOR"
                        chartArea.Width = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S
                    Case "VARIANCEHORABS"
                        chartArea.Width = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S
                    Case "VARIANCEVERABS"
                        chartArea.Height = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S
                    Case "VARIANCEHORREL"
                        chartArea.Width = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S
                    Case "VARIANCEVERREL"
                        chartArea.Height = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S
                    Case "VARIANCEAREAZERO", "VARIANCEAREAINPUT"
                        chartArea.Width = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S
                    Case Else
                        chartArea.Width = xlApp.WorksheetFunction.RoundDown(maxL, 0) * Size1S
                End Select
                ' This keeps the unrounded maxL, so STACKEDHORSTD can size with fractional
                ' categories that the truncated sizing above dropped.
                Dim ChoosenSizePA As Double
                ChoosenSizePA = maxL
                With plotArea
                    Select Case chartType
                        ' Vertical types fit the plot area to the new chart height, one point
                        ' smaller, so it stays inside the chart area. InsideHeight is set before
                        ' Height.
                        Case "BAR", "WATERFALLVER", "FOOTVER", "TORNADO", "STACKEDVERSTD", "VARIANCEWATVER", "VARIANCEVERABS", "VARIANCEVERREL"
                            .InsideHeight = chartArea.Height - 1
                            .Height = chartArea.Height - 1
                        ' STACKEDHORSTD first resets the chart width to the unrounded maxL times
                        ' Size1S. This replaces the truncated width set above.
                        Case "STACKEDHORSTD"
                            If boolLabelResize Then
                                chartArea.Width = ChoosenSizePA * Size1S
                                If LayerLabelsPos = "LEFT" Then
                                    ' The plot width is scaled by Proporcja. With a maxL of 10, a
                                    ' Size1S of 12 and a Proporcja of 0.8, the chart is 120 points
                                    ' wide, the plot is 96 points wide and, for LEFT labels, it
                                    ' starts at 19.2. With the default Proporcja of 0 the computed
                                    ' plot width is 0.
                                    .Width = ChoosenSizePA * Size1S * Proporcja
                                    .Left = 2 * Size1S * Proporcja
                                Else
                                    .Width = ChoosenSizePA * Size1S * Proporcja
                                    ' Labels not on the left keep the plot area at the left edge,
                                    ' so the space that Proporcja frees up lies on the right.
                                    .Left = 1
                                End If
                            Else
                                ' Top-line labels or markers use the same Proporcja layout. The
                                ' side is chosen by TopLineMarkerPos instead of LayerLabelsPos.
                                If TopLineLabelBool Or TopLineMarkerBool Then
                                    chartArea.Width = ChoosenSizePA * Size1S
                                    If TopLineMarkerPos = "LEFT" Then
                                        .Width = ChoosenSizePA * Size1S * Proporcja
                                        .Left = 2 * Size1S * Proporcja
                                    Else
                                        .Select()
                                        .Width = ChoosenSizePA * Size1S * Proporcja
                                        .Left = 1
                                    End If
                                Else
                                    ' With no label option, the plot area takes the full chart
                                    ' width. Its Left is set to -2 before InsideWidth and Width
                                    ' are assigned.
                                    chartArea.Width = ChoosenSizePA * Size1S
                                    .Left = -2
                                    .InsideWidth = chartArea.Width
                                    .Width = chartArea.Width
                                End If
                            End If

                        ' Every other type fits the plot area to the chart width, one point
                        ' smaller, and sets InsideWidth before Width.
                        Case Else
                            .InsideWidth = chartArea.Width - 1
                            .Width = chartArea.Width - 1
                    End Select
                End With
            End If

        Catch ex As Exception
            ' Any COM or conversion error ends the resize at the step where it happened. It is
            ' logged, and Finally still runs.
            Log.Error(ex, "Error while initial measure of the chart")
        Finally

            ' The refresh runs on every path, including the early exit and the error path, so the
            ' chart is always redrawn with whatever sizes were applied.
            paramChart.Refresh()
            ' References are released roughly from the most specific object to the chart-level
            ' ones.
            VELBENO_COM.Release(axis)
            VELBENO_COM.Release(serieControl)
            VELBENO_COM.Release(serie)
            VELBENO_COM.Release(points)
            VELBENO_COM.Release(shape)
            VELBENO_COM.Release(seriesCollection)
            VELBENO_COM.Release(shapes)
            VELBENO_COM.Release(plotArea)
            VELBENO_COM.Release(chartArea)
            ' Clean runs once, after all the individual releases.
            VELBENO_COM.Clean()
        End Try
    End Sub

End Class
