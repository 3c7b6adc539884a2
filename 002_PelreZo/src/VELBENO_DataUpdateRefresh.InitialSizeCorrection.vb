' Works out a per-category size for an Excel chart: the chart area's side in points divided by the
' largest count of points, categories or numeric axis labels found in its series. The chart type
' is read from the name of the chart's first embedded shape. A Select Case on that type decides
' which series are counted, which of their arrays are read and how much is taken off the running
' maximum afterwards. Vertical layouts divide the rounded chart height and the others the rounded
' width; both values are also written to VELBENO_Language as shared state. COM references still
' held in the locals are passed to VELBENO_COM.Release in the Finally block, however the Try is
' left.
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Core

Partial Public Class VELBENO_DataUpdateRefresh




#Region "Modify Chart"

#Region "Get Size"
    ''' <summary>
    ''' Returns the chart side in points divided by the largest category or label count found for
    ''' the chart type, rounded to a whole number. The rounded chart height and width are stored in
    ''' VELBENO_Language before anything else, so callers see them even when 0 is returned. Returns 0
    ''' when the first shape's name lacks the chart prefix or when a step throws.
    ''' </summary>
    Private Shared Function ReturnInitialChartSizeCorrection(ByVal paramChart As Excel.Chart) As Double
        ' The application is fetched before the Try, so a failure here reaches the caller instead
        ' of being logged. It is used only at the end, for WorksheetFunction.RoundDown in the
        ' final division.
        Dim myApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim chartArea As Excel.ChartArea = Nothing
        Dim plotArea As Excel.PlotArea = Nothing
        Dim shapes As Excel.Shapes = Nothing
        Dim serCollection As Excel.SeriesCollection = Nothing
        Dim shape As Excel.Shape = Nothing
        Dim points As Excel.Points = Nothing
        Dim serie As Excel.Series = Nothing
        Dim chartType As String = ""
        ' scale is what the final Return passes back, and it is assigned only in the last If block
        ' after the Select Case. Every path that skips that block, including the Catch, returns 0.
        Dim scale As Double = 0
        ' Nothing for a Double is 0, so every case starts its running maximum at zero. A chart
        ' type that no case matches leaves it at 0, and the guard at the end then turns that into
        ' a scale of 0.
        Dim maxPoints As Double = Nothing
        ' labelValue is a Double, so each XValues or Values element assigned to it is converted on
        ' assignment. An element that cannot be converted throws, and the Try around that loop
        ' drops the remaining elements of that series.
        Dim labelValue As Double
        ' Nothing for a Boolean is False. The flag is set to True by series named ".5 LAB" in the
        ' FOOTVER, TORNADO and VARIANCEWATVER cases, and the final subtraction in VARIANCEWATVER
        ' depends on it.
        Dim bolBerechnetLabWart As Boolean = Nothing
        Try
            ' Each chart part is kept in its own local so the Finally block can release it. If
            ' paramChart is Nothing, this first member access throws, and the method logs the
            ' error and returns 0.
            chartArea = paramChart.ChartArea
            plotArea = paramChart.PlotArea
            shapes = paramChart.Shapes
            serCollection = paramChart.SeriesCollection()

            'GET CHART SIZE
            'Diagram breite                         
            VELBENO_Language.ChtSizeHeight = Math.Round(chartArea.Height, 0)
            VELBENO_Language.ChtSizeWidth = Math.Round(chartArea.Width, 0)

            'DET CHART TYPE                       
            If Not shapes.Item(1) Is Nothing Then
                shape = shapes.Item(1)
            Else
                ' In this Double function, False converts to 0. The Finally block still runs and
                ' releases the parts already fetched before the value reaches the caller.
                Return False
            End If

            'DETERMINE CHART TYPE
            If Left(shape.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                ' IndexOf returns 0-based positions. Searching again from one past the first
                ' underscore gives the position of the second underscore, so the type text begins
                ' right after it.
                Dim start As Integer = shape.Name.IndexOf("_", shape.Name.IndexOf("_") + 1)
                Dim ende As Integer = shape.Name.IndexOf("#")
                ' length counts the characters strictly between the second underscore and "#". For
                ' example, an underscore at index 5 and "#" at index 12 give 12 - 5 - 1 = 6.
                Dim length As Integer = ende - start - 1
                ' Mid is 1-based, so start + 2 is the first character after the second underscore.
                ' With the numbers above this is Mid(name, 7, 6), the characters at 0-based 6 to
                ' 11. If the name has no "#", ende is -1, the length is negative and Mid throws,
                ' which ends in the Catch with a result of 0.
                chartType = Mid(shape.Name, start + 2, length)
                ' chartname is the text before "#" with the chart prefix swapped for the general
                ' prefix.
                Dim chartname As String = Replace(Left(shape.Name, ende), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix) 'holt Namen vom Dokument
                ' Left(name, ende + 2) ends with the character just after "#", and Right(..., 1)
                ' keeps only that character. With "#" at index 12, this is the character at
                ' 0-based 13.
                Dim posdefined As String = Right(Left(shape.Name, ende + 2), 1)

                Dim dblDataPoints As Double


                ' chartType must match one of these strings exactly, otherwise no case runs. Each
                ' case only ever raises maxPoints inside its loops; some cases then subtract a
                ' fixed amount once the loop is done.
                Select Case chartType

                    ' COLUMN counts every series three ways: its point count, the upper bound of
                    ' its XValues, and, when its formula contains LAB_FREE, the numeric values of
                    ' its X labels.
                    Case "COLUMN"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points
                            'points e.g. FY11 column
                            dblDataPoints = CType(points.Count, Double)
                            If dblDataPoints > maxPoints Then
                                maxPoints = dblDataPoints
                            End If
                            ' Reading XValues can fail for some series. The empty Catch then
                            ' leaves the point count as the only measure taken from that series.
                            Try
                                'points e.g. by scenario
                                dblDataPoints = UBound(serie.XValues)
                                If dblDataPoints > maxPoints Then
                                    maxPoints = dblDataPoints
                                End If
                            Catch ex As Exception

                            End Try

                            ' For LAB_FREE series the X label values themselves are candidates. A
                            ' label holding 12 on a 5-point series lifts maxPoints to 12.
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    ' Looping from LBound to UBound visits each element whatever
                                    ' the array's lower bound is.
                                    For Z = LBound(serie.XValues) To UBound(serie.XValues)
                                        labelValue = serie.XValues(Z)
                                        If IsNumeric(labelValue) And labelValue > maxPoints Then
                                            maxPoints = labelValue
                                        End If
                                    Next
                                Catch exception As Exception

                                End Try
                            End If

                            ' Clearing the locals here means that, after a full loop, the Finally
                            ' block finds nothing left from the series loop to release.
                            points = Nothing
                            serie = Nothing
                        Next

                    ' BAR reads LAB_FREE label values from Values rather than XValues, and it does
                    ' so for every series before the formula filter below is applied.
                    Case "BAR"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column

                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For Z = LBound(serie.Values) To UBound(serie.Values)
                                        labelValue = serie.Values(Z)
                                        If IsNumeric(labelValue) And labelValue > maxPoints Then
                                            maxPoints = labelValue
                                        End If
                                    Next
                                Catch exception As Exception

                                End Try
                            End If
                            ' Series whose formula contains VAL, SCALE or LAB_POS do not add their
                            ' point count or XValues bound. Because this is a substring test, any
                            ' formula with "VAL" anywhere in it is skipped.
                            If Not serie.Formula.Contains("VAL") AndAlso Not serie.Formula.Contains("SCALE") AndAlso Not serie.Formula.Contains("LAB_POS") Then
                                dblDataPoints = CType(points.Count, Double)
                                If dblDataPoints > maxPoints Then
                                    maxPoints = dblDataPoints
                                End If

                                Try
                                    'points e.g. by scenario
                                    dblDataPoints = UBound(serie.XValues)
                                    If dblDataPoints > maxPoints Then
                                        maxPoints = dblDataPoints
                                    End If
                                Catch ex As Exception

                                End Try
                                ' These locals are cleared only for counted series. For a skipped
                                ' series, the references are overwritten by the next iteration, or
                                ' released in the Finally block if it was the last one.
                                points = Nothing
                                serie = Nothing
                            End If

                        Next
                    ' LINE applies the same three measures as COLUMN, with LAB_FREE labels read
                    ' from XValues.
                    Case "LINE"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column
                            dblDataPoints = CType(points.Count, Double)
                            If dblDataPoints > maxPoints Then
                                maxPoints = dblDataPoints
                            End If

                            Try
                                'points e.g. by scenario
                                dblDataPoints = UBound(serie.XValues)
                                If dblDataPoints > maxPoints Then
                                    maxPoints = dblDataPoints
                                End If
                            Catch ex As Exception

                            End Try

                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For Z = LBound(serie.XValues) To UBound(serie.XValues)
                                        labelValue = serie.XValues(Z)
                                        If IsNumeric(labelValue) And labelValue > maxPoints Then
                                            maxPoints = labelValue
                                        End If
                                    Next
                                Catch exception As Exception

                                End Try
                            End If

                            points = Nothing
                            serie = Nothing
                        Next

                    ' STEP ignores ordinary point counts. It measures only the helper series
                    ' picked out by name and the numeric X values of each series.
                    Case "STEP"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column
                            Try
                                ' Each series whose name contains "Axis support" adds one to the
                                ' maximum before its values are scanned. Two such series add two.
                                If serie.Name.Contains("Axis support") Then
                                    maxPoints = maxPoints + 1
                                End If

                                ' The whole scan shares one Try, so the first element that fails
                                ' to convert ends the scan for this series. The LAB_FREE pass
                                ' below still runs.
                                For Z = LBound(serie.XValues) To UBound(serie.XValues)
                                    ' For an "Axis labels" series, the maximum is raised to its
                                    ' point count. The check repeats once per X value with the
                                    ' same result.
                                    If serie.Name.Contains("Axis labels") Then 'ACHSENLABELS ENTHALTEN: befuellung der Achsen einfach mit anzahl der labels
                                        points = serie.Points
                                        If points.Count > maxPoints Then
                                            maxPoints = points.Count
                                        End If
                                        points = Nothing
                                    ElseIf serie.Name.Contains("Axis support") Then
                                        ' Axis support X values are divided by 10 before they are
                                        ' compared, so an X value of 70 counts as 7.
                                        labelValue = serie.XValues(Z) / 10
                                    Else
                                        ' X values of any other series are compared as they are.
                                        labelValue = serie.XValues(Z)
                                    End If
                                    ' In the "Axis labels" branch labelValue is not reassigned, so
                                    ' this test compares whatever value it last held.
                                    If IsNumeric(labelValue) Then
                                        If labelValue > maxPoints Then
                                            maxPoints = labelValue
                                        End If
                                    End If
                                Next

                            Catch ex As Exception

                            End Try

                            ' LAB_FREE series have their X values compared a second time, outside
                            ' the name-based scan. This pass runs even if the scan above was cut
                            ' short by an exception.
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For Z = LBound(serie.XValues) To UBound(serie.XValues)
                                        labelValue = serie.XValues(Z)
                                        If IsNumeric(labelValue) And labelValue > maxPoints Then
                                            maxPoints = labelValue
                                        End If
                                    Next
                                Catch exception As Exception

                                End Try
                            End If

                            points = Nothing
                            serie = Nothing
                        Next

                        ' One is taken off after all series are done. An "Axis labels" series with
                        ' 5 points and nothing larger gives 5 - 1 = 4. If no series raised the
                        ' maximum, the result is -1, which the guard at the end turns into 0.
                        maxPoints = maxPoints - 1

                    ' WATERFALLHOR uses the same measures as COLUMN: point count, XValues upper
                    ' bound and LAB_FREE X values.
                    Case "WATERFALLHOR"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column
                            dblDataPoints = CType(points.Count, Double)
                            If dblDataPoints > maxPoints Then
                                maxPoints = dblDataPoints
                            End If

                            Try
                                'points e.g. by scenario
                                dblDataPoints = UBound(serie.XValues)
                                If dblDataPoints > maxPoints Then
                                    maxPoints = dblDataPoints
                                End If
                            Catch ex As Exception

                            End Try

                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For Z = LBound(serie.XValues) To UBound(serie.XValues)
                                        labelValue = serie.XValues(Z)
                                        If IsNumeric(labelValue) And labelValue > maxPoints Then
                                            maxPoints = labelValue
                                        End If
                                    Next
                                Catch exception As Exception

                                End Try
                            End If

                            points = Nothing
                            serie = Nothing
                        Next

                    ' WATERFALLVER counts only series that pass the formula filter. Its LAB_FREE
                    ' check sits inside that filter and reads Values instead of XValues.
                    Case "WATERFALLVER"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column
                            If serie.Name.Contains(".5 LAB") Then
                            End If
                            ' Formulas containing VAL, LABWART, YVALS, CONNECT or SCALE are
                            ' excluded. As substring tests, these also match longer words that
                            ' contain them.
                            If Not serie.Formula.Contains("VAL") AndAlso Not serie.Formula.Contains("LABWART") AndAlso Not serie.Formula.Contains("YVALS") AndAlso Not serie.Formula.Contains("CONNECT") AndAlso Not serie.Formula.Contains("SCALE") Then
                                dblDataPoints = CType(points.Count, Double)
                                If dblDataPoints > maxPoints Then
                                    maxPoints = dblDataPoints
                                End If

                                Try
                                    'points e.g. by scenario
                                    dblDataPoints = UBound(serie.XValues)
                                    If dblDataPoints > maxPoints Then
                                        maxPoints = dblDataPoints
                                    End If
                                Catch ex As Exception

                                End Try

                                If serie.Formula.Contains("LAB_FREE") Then
                                    Try
                                        For Z = LBound(serie.Values) To UBound(serie.Values)
                                            labelValue = serie.Values(Z)
                                            If IsNumeric(labelValue) And labelValue > maxPoints Then
                                                maxPoints = labelValue
                                            End If
                                        Next
                                    Catch exception As Exception

                                    End Try
                                End If

                                ' As in BAR, the locals are cleared only for series that passed
                                ' the filter.
                                points = Nothing
                                serie = Nothing
                            End If
                        Next
                    ' FOOTHOR uses the same measures as COLUMN.
                    Case "FOOTHOR"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column
                            dblDataPoints = CType(points.Count, Double)
                            If dblDataPoints > maxPoints Then
                                maxPoints = dblDataPoints
                            End If

                            Try
                                'points e.g. by scenario
                                dblDataPoints = UBound(serie.XValues)
                                If dblDataPoints > maxPoints Then
                                    maxPoints = dblDataPoints
                                End If
                            Catch ex As Exception

                            End Try

                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For Z = LBound(serie.XValues) To UBound(serie.XValues)
                                        labelValue = serie.XValues(Z)
                                        If IsNumeric(labelValue) And labelValue > maxPoints Then
                                            maxPoints = labelValue
                                        End If
                                    Next
                                Catch exception As Exception

                                End Try
                            End If

                            points = Nothing
                            serie = Nothing
                        Next
                    ' FOOTVER scans LAB_FREE Values for every series first, then counts points and
                    ' the XValues bound only for series that pass the same filter as BAR.
                    Case "FOOTVER"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For Z = LBound(serie.Values) To UBound(serie.Values)
                                        labelValue = serie.Values(Z)
                                        If IsNumeric(labelValue) And labelValue > maxPoints Then
                                            maxPoints = labelValue
                                        End If
                                    Next
                                Catch exception As Exception

                                End Try
                            End If
                            If serie.Name.Contains(".5 LAB") Then
                                bolBerechnetLabWart = True
                            End If
                            ' The exclusions are the same as in BAR: any formula containing VAL,
                            ' SCALE or LAB_POS is left out of the count.
                            If Not serie.Formula.Contains("VAL") AndAlso Not serie.Formula.Contains("SCALE") AndAlso Not serie.Formula.Contains("LAB_POS") Then
                                dblDataPoints = CType(points.Count, Double)
                                If dblDataPoints > maxPoints Then
                                    maxPoints = dblDataPoints
                                End If

                                Try
                                    'points e.g. by scenario
                                    dblDataPoints = UBound(serie.XValues)
                                    If dblDataPoints > maxPoints Then
                                        maxPoints = dblDataPoints
                                    End If
                                Catch ex As Exception

                                End Try
                                points = Nothing
                                serie = Nothing
                            End If
                        Next
                    ' TORNADO follows the FOOTVER rules exactly: LAB_FREE Values for every series,
                    ' then filtered counting.
                    Case "TORNADO"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For Z = LBound(serie.Values) To UBound(serie.Values)
                                        labelValue = serie.Values(Z)
                                        If IsNumeric(labelValue) And labelValue > maxPoints Then
                                            maxPoints = labelValue
                                        End If
                                    Next
                                Catch exception As Exception

                                End Try
                            End If
                            If serie.Name.Contains(".5 LAB") Then
                                bolBerechnetLabWart = True
                            End If
                            If Not serie.Formula.Contains("VAL") AndAlso Not serie.Formula.Contains("SCALE") AndAlso Not serie.Formula.Contains("LAB_POS") Then
                                dblDataPoints = CType(points.Count, Double)
                                If dblDataPoints > maxPoints Then
                                    maxPoints = dblDataPoints
                                End If

                                Try
                                    'points e.g. by scenario
                                    dblDataPoints = UBound(serie.XValues)
                                    If dblDataPoints > maxPoints Then
                                        maxPoints = dblDataPoints
                                    End If
                                Catch ex As Exception

                                End Try
                                points = Nothing
                                serie = Nothing
                            End If
                        Next
                    ' STACKEDHORSTD uses the same measures as COLUMN.
                    Case "STACKEDHORSTD"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column
                            dblDataPoints = CType(points.Count, Double)
                            If dblDataPoints > maxPoints Then
                                maxPoints = dblDataPoints
                            End If

                            Try
                                'points e.g. by scenario
                                dblDataPoints = UBound(serie.XValues)
                                If dblDataPoints > maxPoints Then
                                    maxPoints = dblDataPoints
                                End If
                            Catch ex As Exception

                            End Try

                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For Z = LBound(serie.XValues) To UBound(serie.XValues)
                                        labelValue = serie.XValues(Z)
                                        If IsNumeric(labelValue) And labelValue > maxPoints Then
                                            maxPoints = labelValue
                                        End If
                                    Next
                                Catch exception As Exception

                                End Try
                            End If

                            points = Nothing
                            serie = Nothing
                        Next

                    ' STACKEDVERSTD scans LAB_FREE Values for every series, then applies the BAR
                    ' filter before counting points and the XValues bound.
                    Case "STACKEDVERSTD"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column
                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For Z = LBound(serie.Values) To UBound(serie.Values)
                                        labelValue = serie.Values(Z)
                                        If IsNumeric(labelValue) And labelValue > maxPoints Then
                                            maxPoints = labelValue
                                        End If
                                    Next
                                Catch exception As Exception

                                End Try
                            End If
                            If Not serie.Formula.Contains("VAL") AndAlso Not serie.Formula.Contains("SCALE") AndAlso Not serie.Formula.Contains("LAB_POS") Then
                                dblDataPoints = CType(points.Count, Double)
                                If dblDataPoints > maxPoints Then
                                    maxPoints = dblDataPoints
                                End If

                                Try
                                    'points e.g. by scenario
                                    dblDataPoints = UBound(serie.XValues)
                                    If dblDataPoints > maxPoints Then
                                        maxPoints = dblDataPoints
                                    End If
                                Catch ex As Exception

                                End Try
                                points = Nothing
                                serie = Nothing
                            End If
                        Next
                    ' VARIANCEWATHOR takes one off each series' point count and XValues bound
                    ' before comparing, so a 9-point series counts as 8. LAB_FREE label values are
                    ' compared without that reduction.
                    Case "VARIANCEWATHOR"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column
                            ' The subtraction happens on the Integer count before widening, so a
                            ' series with no points gives -1, which never raises the maximum.
                            dblDataPoints = CType(points.Count - 1, Double)
                            If dblDataPoints > maxPoints Then
                                maxPoints = dblDataPoints
                            End If

                            Try
                                'points e.g. by scenario
                                dblDataPoints = UBound(serie.XValues) - 1
                                If dblDataPoints > maxPoints Then
                                    maxPoints = dblDataPoints
                                End If
                            Catch ex As Exception

                            End Try

                            If serie.Formula.Contains("LAB_FREE") Then
                                Try
                                    For Z = LBound(serie.XValues) To UBound(serie.XValues)
                                        labelValue = serie.XValues(Z)
                                        If IsNumeric(labelValue) And labelValue > maxPoints Then
                                            maxPoints = labelValue
                                        End If
                                    Next
                                Catch exception As Exception

                                End Try
                            End If

                            points = Nothing
                            serie = Nothing
                        Next

                    ' VARIANCEWATVER uses the WATERFALLVER filter and LAB_FREE rules. Any series
                    ' named ".5 LAB" sets the flag, whether or not it passes the filter.
                    Case "VARIANCEWATVER"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column
                            If serie.Name.Contains(".5 LAB") Then
                                bolBerechnetLabWart = True
                            End If
                            If Not serie.Formula.Contains("VAL") AndAlso Not serie.Formula.Contains("LABWART") AndAlso Not serie.Formula.Contains("YVALS") AndAlso Not serie.Formula.Contains("CONNECT") AndAlso Not serie.Formula.Contains("SCALE") Then
                                dblDataPoints = CType(points.Count, Double)
                                If dblDataPoints > maxPoints Then
                                    maxPoints = dblDataPoints
                                End If

                                Try
                                    'points e.g. by scenario
                                    dblDataPoints = UBound(serie.XValues)
                                    If dblDataPoints > maxPoints Then
                                        maxPoints = dblDataPoints
                                    End If
                                Catch ex As Exception

                                End Try

                                If serie.Formula.Contains("LAB_FREE") Then
                                    Try
                                        For Z = LBound(serie.Values) To UBound(serie.Values)
                                            labelValue = serie.Values(Z)
                                            If IsNumeric(labelValue) And labelValue > maxPoints Then
                                                maxPoints = labelValue
                                            End If
                                        Next
                                    Catch exception As Exception

                                    End Try
                                End If

                                points = Nothing
                                serie = Nothing
                            End If
                        Next
                        ' Without a ".5 LAB" series, one is taken off after the loop. A maximum of
                        ' 7 becomes 6, but stays 7 when such a series exists.
                        If Not bolBerechnetLabWart Then
                            maxPoints = maxPoints - 1
                        End If

                    ' VARIANCEHORABS first counts every series like COLUMN does, then looks again
                    ' at series whose name contains "Axis".
                    Case "VARIANCEHORABS"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column
                            dblDataPoints = CType(points.Count, Double)
                            If dblDataPoints > maxPoints Then
                                maxPoints = dblDataPoints
                            End If

                            Try
                                'points e.g. by scenario
                                dblDataPoints = UBound(serie.XValues)
                                If dblDataPoints > maxPoints Then
                                    maxPoints = dblDataPoints
                                End If
                            Catch ex As Exception

                            End Try

                            Try
                                'points e.g. by scenario
                                For Z = LBound(serie.XValues) To UBound(serie.XValues)
                                    ' This is a substring test, so any series name containing
                                    ' "Axis" counts, and its point count is compared once per
                                    ' XValues element.
                                    If serie.Name.Contains("Axis") Then
                                        points = serie.Points
                                        If points.Count > maxPoints Then
                                            maxPoints = points.Count
                                        End If
                                        points = Nothing
                                    End If
                                    ' labelValue is not assigned anywhere in this case, so this
                                    ' test compares the value it already holds, which is 0 at the
                                    ' start of the call.
                                    If IsNumeric(labelValue) And labelValue > maxPoints Then
                                        maxPoints = labelValue
                                    End If
                                Next
                            Catch ex As Exception

                            End Try
                            points = Nothing
                            serie = Nothing
                        Next

                        ' One is taken off at the end, so a largest count of 10 gives 9.
                        maxPoints = maxPoints - 1

                    ' VARIANCEVERABS uses only series whose name contains "Axis", taking their
                    ' point count. A series whose Values cannot be read throws inside the Try and
                    ' is skipped.
                    Case "VARIANCEVERABS"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column

                            Try
                                'points e.g. by scenario
                                For Z = LBound(serie.Values) To UBound(serie.Values)
                                    If serie.Name.Contains("Axis") Then
                                        points = serie.Points
                                        If points.Count > maxPoints Then
                                            maxPoints = points.Count
                                        End If
                                        points = Nothing
                                    End If
                                    If IsNumeric(labelValue) And labelValue > maxPoints Then
                                        maxPoints = labelValue
                                    End If
                                Next
                            Catch ex As Exception

                            End Try
                            points = Nothing
                            serie = Nothing
                        Next

                        ' One is taken off at the end, as in the horizontal variant. With no
                        ' "Axis" series the result is -1, which the final guard turns into 0.
                        maxPoints = maxPoints - 1

                    ' VARIANCEHORREL works like VARIANCEVERABS but loops over XValues, so it is
                    ' the X array that must be readable.
                    Case "VARIANCEHORREL"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column

                            Try
                                'points e.g. by scenario
                                For Z = LBound(serie.XValues) To UBound(serie.XValues)
                                    If serie.Name.Contains("Axis") Then
                                        points = serie.Points
                                        If points.Count > maxPoints Then
                                            maxPoints = points.Count
                                        End If
                                        points = Nothing
                                    End If
                                    If IsNumeric(labelValue) AndAlso labelValue > maxPoints Then
                                        maxPoints = labelValue
                                    End If
                                Next
                            Catch ex As Exception

                            End Try
                            points = Nothing
                            serie = Nothing
                        Next

                        ' One is taken off at the end; a 6-point "Axis" series gives 5.
                        maxPoints = maxPoints - 1

                    ' VARIANCEVERREL matches VARIANCEVERABS: "Axis" series point counts, looping
                    ' over Values, minus one.
                    Case "VARIANCEVERREL"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column

                            Try
                                'points e.g. by scenario
                                For Z = LBound(serie.Values) To UBound(serie.Values)
                                    If serie.Name.Contains("Axis") Then
                                        points = serie.Points
                                        If points.Count > maxPoints Then
                                            maxPoints = points.Count
                                        End If
                                        points = Nothing
                                    End If
                                    If IsNumeric(labelValue) AndAlso labelValue > maxPoints Then
                                        maxPoints = labelValue
                                    End If
                                Next
                            Catch ex As Exception

                            End Try
                            points = Nothing
                            serie = Nothing
                        Next

                        maxPoints = maxPoints - 1

                    ' Both area variants measure only series whose name contains "X axis", using
                    ' the upper bound of their XValues array as the count.
                    Case "VARIANCEAREAZERO", "VARIANCEAREAINPUT"
                        For sers = 1 To serCollection.Count
                            serie = serCollection.Item(sers)
                            points = serie.Points            'points e.g. FY11 column

                            Try
                                If serie.Name.Contains("X axis") Then
                                    labelValue = UBound(serie.XValues)
                                    If labelValue > maxPoints Then
                                        maxPoints = labelValue
                                    End If
                                End If

                            Catch ex As Exception

                            End Try

                            points = Nothing
                            serie = Nothing
                        Next
                        ' The two types share a loop but not the final subtraction. An X axis
                        ' upper bound of 10 gives 9 for VARIANCEAREAZERO and 8 for
                        ' VARIANCEAREAINPUT.
                        If chartType = "VARIANCEAREAZERO" Then
                            maxPoints = maxPoints - 1
                        Else
                            maxPoints = maxPoints - 2
                        End If
                End Select

                ' This guard keeps the divisor away from zero. Any maxPoints of 1 or more rounds
                ' down to at least 1, while 0, negative values left by a subtraction, and
                ' fractions below 1 all give a scale of 0.
                If maxPoints < 1 Then
                    scale = 0
                ElseIf chartType = "BAR" Or chartType = "WATERFALLVER" Or chartType = "TORNADO" Or chartType = "VARIANCEWATVER" Or chartType = "STACKEDVERSTD" Or chartType = "FOOTVER" Or chartType = "VARIANCEVERABS" Or chartType = "VARIANCEVERREL" Then
                    ' RoundDown with 0 digits drops the fraction of the maximum before dividing.
                    ' Height 300 and maxPoints 6.7 give 300 / 6 = 50.
                    scale = Math.Round(VELBENO_Language.ChtSizeHeight / myApp.WorksheetFunction.RoundDown(maxPoints, 0), 0)
                Else
                    ' Width 480 and maxPoints 12 give 40. Width 500 and maxPoints 3 give 166.67,
                    ' which Math.Round turns into 167.
                    scale = Math.Round(VELBENO_Language.ChtSizeWidth / myApp.WorksheetFunction.RoundDown(maxPoints, 0), 0)
                End If

            End If
        Catch ex As Exception
            ' Any exception inside the Try lands here before scale is assigned, so it stays 0. The
            ' error is logged and the method still returns normally.
            Log.Error(ex, "Error while initial measure of the chart")
        Finally
            ' Series and points are handed over first and their parent collections and areas after
            ' them. Locals that a completed loop cleared are still Nothing when they are passed in
            ' here.
            VELBENO_COM.Release(serie)
            VELBENO_COM.Release(points)
            VELBENO_COM.Release(shape)
            VELBENO_COM.Release(serCollection)
            VELBENO_COM.Release(shapes)
            VELBENO_COM.Release(plotArea)
            VELBENO_COM.Release(chartArea)
            ' Clean runs only after every local reference has been passed to Release.
            VELBENO_COM.Clean()
        End Try
        ' The value is read after the Finally block has run, so the caller receives it after the
        ' COM cleanup is done.
        Return scale
    End Function
#End Region

#End Region

End Class
