Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class VELBENO_DataUpdateRefresh

    ''' <summary>
    ''' Refreshes a line chart from new sources. HideAxisLineK tells that line K was given
    ''' ranges (LineK1 to LineK4, joined); lines without it keep their data. Axis1 to Axis4 replace
    ''' the category labels when any is given. With PivotCheck the lines come from the data fields
    ''' PtDataField1 to PtDataField6 of the pivot PtName on sheet PtShName instead. The block grows
    ''' or is cleared to the new length, the names are re-pointed, so the series follow.
    ''' </summary>
    Public Shared Sub RefreshChartDataLINE(ByVal paramChart As Excel.Chart,
            Optional ByVal HideAxisLine1 As Boolean = False, Optional ByVal HideAxisLine2 As Boolean = False, Optional ByVal HideAxisLine3 As Boolean = False, Optional ByVal HideAxisLine4 As Boolean = False, Optional ByVal HideAxisLine5 As Boolean = False, Optional ByVal HideAxisLine6 As Boolean = False,
            Optional ByVal Line11 As String = "", Optional ByVal Line12 As String = "", Optional ByVal Line13 As String = "", Optional ByVal Line14 As String = "", Optional ByVal Line21 As String = "", Optional ByVal Line22 As String = "", Optional ByVal Line23 As String = "", Optional ByVal Line24 As String = "", Optional ByVal Line31 As String = "", Optional ByVal Line32 As String = "", Optional ByVal Line33 As String = "", Optional ByVal Line34 As String = "", Optional ByVal Line41 As String = "", Optional ByVal Line42 As String = "", Optional ByVal Line43 As String = "", Optional ByVal Line44 As String = "", Optional ByVal Line51 As String = "", Optional ByVal Line52 As String = "", Optional ByVal Line53 As String = "", Optional ByVal Line54 As String = "", Optional ByVal Line61 As String = "", Optional ByVal Line62 As String = "", Optional ByVal Line63 As String = "", Optional ByVal Line64 As String = "",
            Optional ByVal Axis1 As String = "", Optional ByVal Axis2 As String = "", Optional ByVal Axis3 As String = "", Optional ByVal Axis4 As String = "",
            Optional ByVal PivotCheck As Boolean = False, Optional ByVal PtShName As String = "", Optional ByVal PtName As String = "",
            Optional ByVal PtDataField1 As String = "", Optional ByVal PtDataField2 As String = "", Optional ByVal PtDataField3 As String = "", Optional ByVal PtDataField4 As String = "", Optional ByVal PtDataField5 As String = "", Optional ByVal PtDataField6 As String = "",
            Optional ByVal PtGrandTotal As Boolean = False, Optional ByVal PtSmartSort As Boolean = False, Optional ByVal PtAxisBool As Boolean = False)
        ' Packs the arguments into arrays for the shared routine. The 24 range strings go in line
        ' order, so line k's four ranges sit at indexes 4k to 4k+3.
        RefreshLineOrStep(paramChart, "LINE", {HideAxisLine1, HideAxisLine2, HideAxisLine3, HideAxisLine4, HideAxisLine5, HideAxisLine6},
                          {Line11, Line12, Line13, Line14, Line21, Line22, Line23, Line24, Line31, Line32, Line33, Line34, Line41, Line42, Line43, Line44, Line51, Line52, Line53, Line54, Line61, Line62, Line63, Line64},
                          {Axis1, Axis2, Axis3, Axis4}, PivotCheck, PtShName, PtName,
                          {PtDataField1, PtDataField2, PtDataField3, PtDataField4, PtDataField5, PtDataField6}, PtGrandTotal, PtSmartSort, PtAxisBool)
    End Sub

    ''' <summary>Refreshes a step chart; the arguments are those of RefreshChartDataLINE.</summary>
    Public Shared Sub RefreshChartDataSTEP(ByVal paramChart As Excel.Chart,
            Optional ByVal HideAxisLine1 As Boolean = False, Optional ByVal HideAxisLine2 As Boolean = False, Optional ByVal HideAxisLine3 As Boolean = False, Optional ByVal HideAxisLine4 As Boolean = False, Optional ByVal HideAxisLine5 As Boolean = False, Optional ByVal HideAxisLine6 As Boolean = False,
            Optional ByVal Line11 As String = "", Optional ByVal Line12 As String = "", Optional ByVal Line13 As String = "", Optional ByVal Line14 As String = "", Optional ByVal Line21 As String = "", Optional ByVal Line22 As String = "", Optional ByVal Line23 As String = "", Optional ByVal Line24 As String = "", Optional ByVal Line31 As String = "", Optional ByVal Line32 As String = "", Optional ByVal Line33 As String = "", Optional ByVal Line34 As String = "", Optional ByVal Line41 As String = "", Optional ByVal Line42 As String = "", Optional ByVal Line43 As String = "", Optional ByVal Line44 As String = "", Optional ByVal Line51 As String = "", Optional ByVal Line52 As String = "", Optional ByVal Line53 As String = "", Optional ByVal Line54 As String = "", Optional ByVal Line61 As String = "", Optional ByVal Line62 As String = "", Optional ByVal Line63 As String = "", Optional ByVal Line64 As String = "",
            Optional ByVal Axis1 As String = "", Optional ByVal Axis2 As String = "", Optional ByVal Axis3 As String = "", Optional ByVal Axis4 As String = "",
            Optional ByVal PivotCheck As Boolean = False, Optional ByVal PtShName As String = "", Optional ByVal PtName As String = "",
            Optional ByVal PtDataField1 As String = "", Optional ByVal PtDataField2 As String = "", Optional ByVal PtDataField3 As String = "", Optional ByVal PtDataField4 As String = "", Optional ByVal PtDataField5 As String = "", Optional ByVal PtDataField6 As String = "",
            Optional ByVal PtGrandTotal As Boolean = False, Optional ByVal PtSmartSort As Boolean = False, Optional ByVal PtAxisBool As Boolean = False)
        ' The same packing as the line version, with the code "STEP". The chart's block must carry
        ' this type code, or the shared routine leaves the chart unchanged.
        RefreshLineOrStep(paramChart, "STEP", {HideAxisLine1, HideAxisLine2, HideAxisLine3, HideAxisLine4, HideAxisLine5, HideAxisLine6},
                          {Line11, Line12, Line13, Line14, Line21, Line22, Line23, Line24, Line31, Line32, Line33, Line34, Line41, Line42, Line43, Line44, Line51, Line52, Line53, Line54, Line61, Line62, Line63, Line64},
                          {Axis1, Axis2, Axis3, Axis4}, PivotCheck, PtShName, PtName,
                          {PtDataField1, PtDataField2, PtDataField3, PtDataField4, PtDataField5, PtDataField6}, PtGrandTotal, PtSmartSort, PtAxisBool)
    End Sub

    ''' <summary>
    ''' Does the work for both public entry points. Index k of lineGiven, fields and sources is line
    ''' k+1 (six lines). Ranges holds 24 strings, four per line, and axes holds four category-label
    ''' ranges.
    ''' </summary>
    Private Shared Sub RefreshLineOrStep(ByVal paramChart As Excel.Chart, ByVal typeCode As String, ByVal lineGiven() As Boolean, ByVal ranges() As String,
                                         ByVal axes() As String, ByVal PivotCheck As Boolean, ByVal PtShName As String, ByVal PtName As String,
                                         ByVal fields() As String, ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        ' The COM references are declared outside the Try, so the Finally block can release them
        ' after an early Exit Try or an exception.
        Dim b As VELBENO_Charts.ChartBlock = Nothing
        Dim seriesCol As Excel.SeriesCollection = Nothing
        Dim ser As Excel.Series = Nothing
        Dim catAxis As Excel.Axis = Nothing
        Dim vl As Excel.Name = Nothing
        Dim vlRange As Excel.Range = Nothing
        ' The step flag decides three things: the block gets two rows per category, the baseline's
        ' x values change, and the axis-labels series is relinked instead of the category axis
        ' being toggled.
        Dim isStep As Boolean = (typeCode = "STEP")
        Log.InfoExtended("BEG", "RefreshChartData" & typeCode)
        ' The Using scope wraps the whole refresh, so the boost object is disposed only after the
        ' Finally block's releases have run.
        Using New VELBENO_PerformanceBoost(xlApp)
            Try
                b = VELBENO_Charts.ChartBlock.FromChart(paramChart)
                ' Charts of other types, or without their block, are left untouched.
                If b Is Nothing OrElse b.TypeCode <> typeCode Then Exit Try

                ' There are six slots, and Nothing means that line keeps its current data. The
                ' axis stays Nothing when no new labels are given.
                Dim sources(5) As VELBENO_Charts.SourceData
                Dim axis As VELBENO_Charts.SourceData = Nothing
                For k As Integer = 0 To 5
                    ' Only lines the chart was built with have series to follow new data.
                    If Not b.HasName("_DATA" & (k + 1) & "_INPUT") Then Continue For
                    ' In pivot mode the range arguments and lineGiven flags are ignored. Each line
                    ' is driven only by its field name.
                    If PivotCheck Then
                        If fields(k) <> "" Then sources(k) = VELBENO_Charts.SourceData.FromPivot(PtShName, PtName, fields(k), grandTotal, smartSort)
                        ' Category labels come from the first pivot source that has items. Later
                        ' sources do not replace them.
                        If axis Is Nothing AndAlso sources(k) IsNot Nothing AndAlso sources(k).Count > 0 Then axis = sources(k).AxisFromItems()
                    ElseIf lineGiven(k) Then
                        Dim lineRanges() As String = {ranges(k * 4), ranges(k * 4 + 1), ranges(k * 4 + 2), ranges(k * 4 + 3)}
                        sources(k) = VELBENO_Charts.SourceData.FromRanges(lineRanges)
                    End If
                Next
                ' The joined string is empty only when all four axis strings are empty. In pivot
                ' mode the labels come from the pivot items instead.
                If Not PivotCheck AndAlso (axes(0) & axes(1) & axes(2) & axes(3)) <> "" Then
                    axis = VELBENO_Charts.SourceData.FromRanges(axes)
                End If

                ' The new length: the longest of the new data and of the lines kept as they are.
                Dim n As Integer = If(axis Is Nothing, 0, axis.Count)
                For k As Integer = 0 To 5
                    If sources(k) IsNot Nothing Then
                        n = Math.Max(n, sources(k).Count)
                    ElseIf b.HasName("_VL0_" & (k + 1)) Then
                        ' HasName takes only the suffix, but the Names lookup needs the block's
                        ' data prefix in front of it.
                        vl = b.Names.Item(b.DataPrefix & "_VL0_" & (k + 1))
                        vlRange = vl.RefersToRange
                        n = Math.Max(n, vlRange.Count)
                        ' Both references are released inside the loop, because the next kept line
                        ' reassigns these variables.
                        VELBENO_COM.Release(vlRange) : VELBENO_COM.Release(vl)
                    End If
                Next
                ' No new data and no kept data means there is nothing to size the block by, so the
                ' chart stays as it is.
                If n = 0 Then Exit Try

                ' A step chart draws each category as two points, so n = 10 gives a block of 20
                ' rows. A line chart gets 10.
                b.Resize(If(isStep, 2 * n, n))
                ' The data is written after the resize, so the block already has room for all n
                ' categories.
                VELBENO_Charts.WriteLineData(b, isStep, sources, axis, n)
                If PivotCheck Then
                    For k As Integer = 0 To 5
                        If sources(k) IsNot Nothing Then
                            ' Stores the pivot settings text in a per-line _DATAk_INPUT_PT name.
                            ' Lines with no field name keep whatever name they had. The returned
                            ' Name object is released at once.
                            VELBENO_COM.Release(VELBENO_Charts.SetName(b.Names, b.DataPrefix & "_DATA" & (k + 1) & "_INPUT_PT", VELBENO_Charts.PivotSettingText(PtShName, PtName, fields(k), grandTotal, smartSort, axisBool)))
                        End If
                    Next
                End If

                ' The baseline and, for steps, the category labels follow the new length.
                seriesCol = paramChart.SeriesCollection
                ' SeriesCollection is 1-based. Each series is inspected by name, and series other
                ' than the two helper ones are left alone.
                For i As Integer = 1 To seriesCol.Count
                    ser = seriesCol.Item(i)
                    If ser.Name = "Axis" Then
                        If isStep Then
                            ' The step baseline runs from 0 to n, across the full width of the
                            ' doubled rows.
                            ser.XValues = New Double() {0, n}
                        Else
                            ' Line points sit at category centres, so with n = 10 the baseline
                            ' runs from 0.5 to 10.5. It then extends half a slot beyond the first
                            ' and last points.
                            ser.XValues = New Double() {0.5, n + 0.5}
                        End If
                    ElseIf ser.Name = "Axis labels" Then
                        ' The helper series holding the step labels is relinked to the new length,
                        ' because a step chart has no category axis to toggle.
                        VELBENO_Charts.RelinkStepAxisLabels(ser, b, n)
                    End If
                    ' Each series is released before the next Item call overwrites ser.
                    VELBENO_COM.Release(ser)
                Next

                ' Category axis: shown when the chart has axis labels (in pivot mode when asked).
                Dim showAxis As Boolean = b.HasName("_DATA_AXIS")
                ' In pivot mode the caller's flag wins over whether the block has a _DATA_AXIS
                ' name.
                If PivotCheck Then showAxis = axisBool
                ' Step charts skip this block; their labels are the "Axis labels" series handled
                ' above.
                If Not isStep Then
                    If showAxis Then
                        paramChart.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True
                        catAxis = paramChart.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                        ' The low position keeps the labels along the bottom of the plot area even
                        ' when values go negative.
                        catAxis.TickLabelPosition = XlTickLabelPosition.xlTickLabelPositionLow
                    ElseIf paramChart.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                        ' The axis is deleted only if it exists, so calling Delete on a missing
                        ' axis is avoided.
                        catAxis = paramChart.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                        catAxis.Delete()
                    End If
                End If

                ' One slot per category, as for every other chart type.
                Try
                    ' This has its own Try, so a sizing failure is only a warning: the data and
                    ' names are already updated at this point. A size of zero or less skips the
                    ' resize.
                    Dim size As Double = ReturnInitialChartSizeCorrection(paramChart)
                    If size > 0 Then ChangeChartSize(paramChart, size, size, False, "", 0, False, False, "")
                Catch exSize As Exception
                    Log.Warn(exSize, "Resize after " & typeCode & " refresh")
                End Try
            Catch ex As Exception
                ' The error is logged and not rethrown, so callers get no sign that the refresh
                ' failed.
                Log.Error(ex, "Error in " & typeCode & " data source change")
            Finally
                ' Finally runs on every path, including each Exit Try, so COM references are
                ' released even when the chart was skipped.
                VELBENO_COM.Release(vlRange) : VELBENO_COM.Release(vl)
                VELBENO_COM.Release(catAxis) : VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
                ' The block is released only if FromChart returned one.
                If b IsNot Nothing Then b.Release()
                ' The general cleanup runs last, after every named reference has been released.
                VELBENO_COM.Clean()
            End Try
        End Using
        ' The END entry is written after the Using scope closes, whether the refresh succeeded,
        ' was skipped or logged an error.
        Log.InfoExtended("END", "RefreshChartData" & typeCode)
    End Sub

End Class
