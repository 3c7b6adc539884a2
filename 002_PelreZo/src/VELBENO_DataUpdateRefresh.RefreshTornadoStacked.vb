Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class VELBENO_DataUpdateRefresh

    ''' <summary>
    ''' Refreshes a tornado chart from new sources: Front1 to Front4 (left side) and Back1 to
    ''' Back4 (right side), joined; a side given no range keeps its data. Xaxis1 to Xaxis4 replace
    ''' the category labels when any is given. TopLabelLeft and TopLabelRight are new title cells,
    ''' or in a pivot refresh of a chart titled by its field names the new names; "" keeps a
    ''' title. With PivotCheck the sides are the data fields field1 and field2 of the pivot table
    ''' on sheet cache, the grand-total, smart-sort and axis flags coming as "True"/"False".
    ''' </summary>
    Public Shared Sub RefreshChartDataTORNADO(ByVal paramChart As Excel.Chart,
            Optional ByVal Front1 As String = "", Optional ByVal Front2 As String = "", Optional ByVal Front3 As String = "", Optional ByVal Front4 As String = "",
            Optional ByVal Back1 As String = "", Optional ByVal Back2 As String = "", Optional ByVal Back3 As String = "", Optional ByVal Back4 As String = "",
            Optional ByVal Xaxis1 As String = "", Optional ByVal Xaxis2 As String = "", Optional ByVal Xaxis3 As String = "", Optional ByVal Xaxis4 As String = "",
            Optional ByVal TopLabelLeft As String = "", Optional ByVal TopLabelRight As String = "",
            Optional ByVal PivotCheck As Boolean = False,
            Optional ByVal cache As String = "", Optional ByVal table As String = "", Optional ByVal field1 As String = "", Optional ByVal field2 As String = "",
            Optional ByVal subtotal As String = "", Optional ByVal smartsort As String = "", Optional ByVal axis As String = "")
        ' The Excel application is taken from the running add-in instance and is used only to open
        ' the performance scope below.
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        ' The block and the COM objects start as Nothing so that the Finally block can release
        ' whichever of them were obtained before an exit or an error.
        Dim b As VELBENO_Charts.ChartBlock = Nothing
        Dim seriesCol As Excel.SeriesCollection = Nothing
        Dim ser As Excel.Series = Nothing
        Dim cell As Excel.Range = Nothing
        Log.InfoExtended("BEG", "RefreshChartDataTORNADO")
        ' The Using scope wraps the whole Try, so it is disposed after the Finally block has run,
        ' whether the refresh finished, left early through Exit Try, or failed.
        Using New VELBENO_PerformanceBoost(xlApp)
            Try
                b = VELBENO_Charts.ChartBlock.FromChart(paramChart)
                ' A chart without a block, or one whose block is of another type, is left
                ' untouched; Exit Try still runs the Finally block, and the END log entry is still
                ' written.
                If b Is Nothing OrElse b.TypeCode <> "TORNADO" Then Exit Try
                ' Each flag is true only when its string equals "True"; "" and any other text give
                ' False.
                Dim grandTotal As Boolean = (subtotal = "True"), sortSmart As Boolean = (smartsort = "True"), axisBool As Boolean = (axis = "True")

                Dim front As VELBENO_Charts.SourceData = Nothing, back As VELBENO_Charts.SourceData = Nothing, axisData As VELBENO_Charts.SourceData = Nothing
                ' In a pivot refresh, Front1 to Back4 and Xaxis1 to Xaxis4 are ignored, and a side
                ' is built only when its field name is non-empty.
                If PivotCheck Then
                    If field1 <> "" Then front = VELBENO_Charts.SourceData.FromPivot(cache, table, field1, grandTotal, sortSmart)
                    If field2 <> "" Then back = VELBENO_Charts.SourceData.FromPivot(cache, table, field2, grandTotal, sortSmart)
                    ' The category labels come from the items of the front side when it has any,
                    ' otherwise from the back side; if neither has data, axisData stays Nothing
                    ' and is filled in below.
                    If front IsNot Nothing AndAlso front.Count > 0 Then
                        axisData = front.AxisFromItems()
                    ElseIf back IsNot Nothing AndAlso back.Count > 0 Then
                        axisData = back.AxisFromItems()
                    End If
                Else
                    ' Joining the four strings tests whether any range was given; all four are
                    ' then passed, empty ones included, to FromRanges.
                    If (Front1 & Front2 & Front3 & Front4) <> "" Then front = VELBENO_Charts.SourceData.FromRanges(Front1, Front2, Front3, Front4)
                    If (Back1 & Back2 & Back3 & Back4) <> "" Then back = VELBENO_Charts.SourceData.FromRanges(Back1, Back2, Back3, Back4)
                    ' The category labels are replaced only when at least one Xaxis range is
                    ' given; otherwise axisData stays Nothing for the fallback below.
                    If (Xaxis1 & Xaxis2 & Xaxis3 & Xaxis4) <> "" Then axisData = VELBENO_Charts.SourceData.FromRanges(Xaxis1, Xaxis2, Xaxis3, Xaxis4)
                End If
                ' A side (or the axis) not given keeps what its input column holds.
                If front Is Nothing OrElse front.Count = 0 Then front = KeptInputSource(b, 1, "_DATA_FRONT_INPUT")
                ' As with the front side, a back side that is missing or empty is rebuilt from the
                ' block's own back input column (offset 2). The whole refresh then works on real
                ' data even when only one side changed.
                If back Is Nothing OrElse back.Count = 0 Then back = KeptInputSource(b, 2, "_DATA_BACK_INPUT")
                ' The axis falls back to its input column only if the block still has the
                ' _DATA_AXIS_INPUT name; otherwise an empty SourceData is used, so that only the
                ' two sides decide the length. A pivot axis with no items is not Nothing, so it is
                ' kept as it is.
                If axisData Is Nothing Then axisData = If(b.HasName("_DATA_AXIS_INPUT"), KeptInputSource(b, 3, "_DATA_AXIS_INPUT"), New VELBENO_Charts.SourceData)
                ' Both sides must have data, either new or kept; otherwise nothing is written, and
                ' the chart keeps its old data.
                If front.Count = 0 OrElse back.Count = 0 Then Exit Try
                ' The current lengths of the highlight names must be read before the block is
                ' rewritten, because ExtendPointStyles copies from the last of these old rows. A
                ' missing name gives 0, and that side's styles are then left alone.
                Dim oldFront As Integer = BlockNameLength(b, "_DATA_FRONT_HIGHLIGHT_C"), oldBack As Integer = BlockNameLength(b, "_DATA_BACK_HIGHLIGHT_C")
                ' The block length is the largest of the three counts; for example, front 5, back
                ' 7 and axis 6 give n = 7.
                Dim n As Integer = Math.Max(front.Count, Math.Max(back.Count, axisData.Count))

                ' The block is resized to n before the data is written, so that WriteTornadoData
                ' has room for the longest of the three sources.
                b.Resize(n)
                VELBENO_Charts.WriteTornadoData(b, front, Nothing, back, Nothing, axisData, n)
                ' Front highlight columns are offsets 28 to 33 for fill and 40 to 45 for outline.
                ' With oldFront = 4 and front.Count = 6, rows 5 and 6 receive the values of row 4.
                ' The extension reaches front.Count, not n.
                ExtendPointStyles(b, 28, 40, oldFront, front.Count, "_DATA_FRONT_HIGHLIGHT_", "BF_")
                ' The back side uses fill offsets 34 to 39 and outline offsets 46 to 51, with its
                ' own old length and the tag BB_ for its outline names.
                ExtendPointStyles(b, 34, 46, oldBack, back.Count, "_DATA_BACK_HIGHLIGHT_", "BB_")
                If PivotCheck Then
                    ' A pivot refresh records the settings of each side in a _PT name next to its
                    ' input name; the Name object returned by SetName is released at once.
                    VELBENO_COM.Release(VELBENO_Charts.SetName(b.Names, b.DataPrefix & "_DATA_FRONT_INPUT_PT", VELBENO_Charts.PivotSettingText(cache, table, field1, grandTotal, sortSmart, axisBool)))
                    VELBENO_COM.Release(VELBENO_Charts.SetName(b.Names, b.DataPrefix & "_DATA_BACK_INPUT_PT", VELBENO_Charts.PivotSettingText(cache, table, field2, grandTotal, sortSmart, axisBool)))
                End If

                ' Titles: new cells (mode 0) or new field names (mode 1) replace the old ones.
                cell = b.Cell(54, 1)
                ' The title mode is stored in the first row of offset 54; Val turns text that is
                ' not a number into 0, so such a cell counts as mode 0, which takes title cells.
                Dim topMode As Integer = CInt(Val(CStr(cell.Value)))
                VELBENO_COM.Release(cell)
                ' New titles are used only when their kind matches the chart: field names (mode 1)
                ' with a pivot refresh, cells (mode 0) without one. In any other case both are
                ' cleared, so that the existing titles are kept.
                If (topMode = 1) <> PivotCheck Then
                    TopLabelLeft = "" : TopLabelRight = ""
                End If
                VELBENO_Charts.WriteTornadoTopLabels(b, topMode, TopLabelLeft, TopLabelRight, front.Count, back.Count)

                seriesCol = paramChart.SeriesCollection
                ' Only three series, found by their names, are changed; every other series keeps
                ' its formulas.
                For i As Integer = 1 To seriesCol.Count
                    ser = seriesCol.Item(i)
                    Select Case ser.Name
                        Case "Axis"
                            ' The invisible axis series spans the categories from edge to edge;
                            ' for n = 7 its values are {0.5, 7.5}.
                            ser.Values = New Double() {0.5, n + 0.5}
                        Case "Labels left"
                            ' The left labels are relinked to offset 16 for the front side's own
                            ' length, and the right labels to offset 19 for the back side's. The
                            ' two sides can therefore show different numbers of labels.
                            VELBENO_Charts.RelinkCellLabels(ser, b, 16, front.Count, False)
                        Case "Labels right"
                            VELBENO_Charts.RelinkCellLabels(ser, b, 19, back.Count, False)
                    End Select
                    VELBENO_COM.Release(ser)
                Next
                ' In a pivot refresh the axis flag decides whether the category axis is shown;
                ' otherwise this depends on whether the block has a _DATA_AXIS name.
                ShowOrDropCategoryAxis(paramChart, If(PivotCheck, axisBool, b.HasName("_DATA_AXIS")))
                RefitAfterSourceChange(paramChart, "TORNADO")
            Catch ex As Exception
                ' Errors are logged and not rethrown, so a failure part way through can leave the
                ' block or the series partly updated.
                Log.Error(ex, "Error in TORNADO data source change")
            Finally
                ' Every COM reference still held is released here, whichever path left the Try,
                ' before the block is released and the COM cleanup runs.
                VELBENO_COM.Release(cell) : VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
                If b IsNot Nothing Then b.Release()
                VELBENO_COM.Clean()
            End Try
        End Using
        Log.InfoExtended("END", "RefreshChartDataTORNADO")
    End Sub

    ''' <summary>
    ''' Refreshes a stacked column chart (STACKEDHORSTD) from new sources. HideAxisLayerK tells
    ''' that layer K was given ranges (LayerK1 to LayerK4, joined); layers without it keep their
    ''' data. LayerLabel1 to LayerLabel8 name new label cells ("" keeps the label). Xaxis1 to
    ''' Xaxis4 replace the category labels when any is given. A pivot refresh passes the layers'
    ''' data fields in field1a to field8a; its callers put the pivot flag, the pivot's sheet and
    ''' the pivot's name in Xaxis2, Xaxis3 and Xaxis4, and the grand-total, smart-sort and axis
    ''' flags as "True"/"False" in subtotal, smartsort and axis. The other parameters are not read.
    ''' </summary>
    Public Shared Sub RefreshChartDataSTACKEDColumn(ByVal paramChart As Excel.Chart,
            ByVal HideAxisLayer1 As Boolean,
            ByVal HideAxisLayer2 As Boolean,
            ByVal HideAxisLayer3 As Boolean,
            ByVal HideAxisLayer4 As Boolean,
            ByVal HideAxisLayer5 As Boolean,
            ByVal HideAxisLayer6 As Boolean,
            ByVal HideAxisLayer7 As Boolean,
            ByVal HideAxisLayer8 As Boolean,
            Optional ByVal Layer11 As String = "",
            Optional ByVal Layer12 As String = "",
            Optional ByVal Layer13 As String = "",
            Optional ByVal Layer14 As String = "",
            Optional ByVal p14 As String = "",
            Optional ByVal p15 As Boolean = False,
            Optional ByVal p16 As String = "",
            Optional ByVal p17 As Boolean = False,
            Optional ByVal p18 As Boolean = False,
            Optional ByVal p19 As Boolean = False,
            Optional ByVal p20 As String = "",
            Optional ByVal Layer21 As String = "",
            Optional ByVal Layer22 As String = "",
            Optional ByVal Layer23 As String = "",
            Optional ByVal Layer24 As String = "",
            Optional ByVal Layer31 As String = "",
            Optional ByVal Layer32 As String = "",
            Optional ByVal Layer33 As String = "",
            Optional ByVal Layer34 As String = "",
            Optional ByVal Layer41 As String = "",
            Optional ByVal Layer42 As String = "",
            Optional ByVal Layer43 As String = "",
            Optional ByVal Layer44 As String = "",
            Optional ByVal Layer51 As String = "",
            Optional ByVal Layer52 As String = "",
            Optional ByVal Layer53 As String = "",
            Optional ByVal Layer54 As String = "",
            Optional ByVal Layer61 As String = "",
            Optional ByVal Layer62 As String = "",
            Optional ByVal Layer63 As String = "",
            Optional ByVal Layer64 As String = "",
            Optional ByVal Layer71 As String = "",
            Optional ByVal Layer72 As String = "",
            Optional ByVal Layer73 As String = "",
            Optional ByVal Layer74 As String = "",
            Optional ByVal Layer81 As String = "",
            Optional ByVal Layer82 As String = "",
            Optional ByVal Layer83 As String = "",
            Optional ByVal Layer84 As String = "",
            Optional ByVal p49 As Object = Nothing,
            Optional ByVal p50 As Object = Nothing,
            Optional ByVal p51 As Object = Nothing,
            Optional ByVal p52 As Object = Nothing,
            Optional ByVal p53 As Object = Nothing,
            Optional ByVal p54 As Object = Nothing,
            Optional ByVal p55 As Object = Nothing,
            Optional ByVal p56 As Object = Nothing,
            Optional ByVal p57 As Object = Nothing,
            Optional ByVal p58 As Object = Nothing,
            Optional ByVal p59 As Object = Nothing,
            Optional ByVal p60 As Object = Nothing,
            Optional ByVal p61 As Object = Nothing,
            Optional ByVal p62 As Object = Nothing,
            Optional ByVal p63 As Object = Nothing,
            Optional ByVal p64 As Object = Nothing,
            Optional ByVal p65 As Object = Nothing,
            Optional ByVal p66 As Object = Nothing,
            Optional ByVal p67 As Object = Nothing,
            Optional ByVal p68 As Object = Nothing,
            Optional ByVal p69 As Object = Nothing,
            Optional ByVal p70 As Object = Nothing,
            Optional ByVal p71 As Object = Nothing,
            Optional ByVal p72 As Object = Nothing,
            Optional ByVal p73 As Object = Nothing,
            Optional ByVal p74 As Object = Nothing,
            Optional ByVal p75 As Object = Nothing,
            Optional ByVal p76 As Object = Nothing,
            Optional ByVal p77 As Object = Nothing,
            Optional ByVal p78 As Object = Nothing,
            Optional ByVal p79 As Object = Nothing,
            Optional ByVal p80 As Object = Nothing,
            Optional ByVal LayerLabel1 As String = "",
            Optional ByVal LayerLabel2 As String = "",
            Optional ByVal LayerLabel3 As String = "",
            Optional ByVal LayerLabel4 As String = "",
            Optional ByVal LayerLabel5 As String = "",
            Optional ByVal LayerLabel6 As String = "",
            Optional ByVal LayerLabel7 As String = "",
            Optional ByVal LayerLabel8 As String = "",
            Optional ByVal Xaxis1 As String = "",
            Optional ByVal Xaxis2 As String = "",
            Optional ByVal Xaxis3 As String = "",
            Optional ByVal Xaxis4 As String = "",
            Optional ByVal field1a As String = "",
            Optional ByVal field2a As String = "",
            Optional ByVal field3a As String = "",
            Optional ByVal field4a As String = "",
            Optional ByVal field5a As String = "",
            Optional ByVal field6a As String = "",
            Optional ByVal field7a As String = "",
            Optional ByVal field8a As String = "",
            Optional ByVal subtotal As String = "",
            Optional ByVal smartsort As String = "",
            Optional ByVal axis As String = "")
        ' The layer ranges are flattened layer by layer, four to a layer, so that layer K's ranges
        ' sit at indexes 4*(K-1) to 4*(K-1)+3 of the array; RefreshStacked relies on this order.
        RefreshStacked(paramChart, "STACKEDHORSTD", {HideAxisLayer1, HideAxisLayer2, HideAxisLayer3, HideAxisLayer4, HideAxisLayer5, HideAxisLayer6, HideAxisLayer7, HideAxisLayer8},
                       {Layer11, Layer12, Layer13, Layer14, Layer21, Layer22, Layer23, Layer24, Layer31, Layer32, Layer33, Layer34, Layer41, Layer42, Layer43, Layer44, Layer51, Layer52, Layer53, Layer54, Layer61, Layer62, Layer63, Layer64, Layer71, Layer72, Layer73, Layer74, Layer81, Layer82, Layer83, Layer84},
                       {LayerLabel1, LayerLabel2, LayerLabel3, LayerLabel4, LayerLabel5, LayerLabel6, LayerLabel7, LayerLabel8},
                       {Xaxis1, Xaxis2, Xaxis3, Xaxis4}, {field1a, field2a, field3a, field4a, field5a, field6a, field7a, field8a}, subtotal, smartsort, axis)
    End Sub

    ''' <summary>
    ''' Refreshes a stacked bar chart (STACKEDVERSTD); the arguments are those of
    ''' RefreshChartDataSTACKEDColumn.
    ''' </summary>
    Public Shared Sub RefreshChartDataSTACKEDBar(ByVal paramChart As Excel.Chart,
            ByVal HideAxisLayer1 As Boolean,
            ByVal HideAxisLayer2 As Boolean,
            ByVal HideAxisLayer3 As Boolean,
            ByVal HideAxisLayer4 As Boolean,
            ByVal HideAxisLayer5 As Boolean,
            ByVal HideAxisLayer6 As Boolean,
            ByVal HideAxisLayer7 As Boolean,
            ByVal HideAxisLayer8 As Boolean,
            Optional ByVal Layer11 As String = "",
            Optional ByVal Layer12 As String = "",
            Optional ByVal Layer13 As String = "",
            Optional ByVal Layer14 As String = "",
            Optional ByVal p14 As String = "",
            Optional ByVal p15 As Boolean = False,
            Optional ByVal p16 As String = "",
            Optional ByVal p17 As Boolean = False,
            Optional ByVal p18 As Boolean = False,
            Optional ByVal p19 As Boolean = False,
            Optional ByVal p20 As String = "",
            Optional ByVal Layer21 As String = "",
            Optional ByVal Layer22 As String = "",
            Optional ByVal Layer23 As String = "",
            Optional ByVal Layer24 As String = "",
            Optional ByVal Layer31 As String = "",
            Optional ByVal Layer32 As String = "",
            Optional ByVal Layer33 As String = "",
            Optional ByVal Layer34 As String = "",
            Optional ByVal Layer41 As String = "",
            Optional ByVal Layer42 As String = "",
            Optional ByVal Layer43 As String = "",
            Optional ByVal Layer44 As String = "",
            Optional ByVal Layer51 As String = "",
            Optional ByVal Layer52 As String = "",
            Optional ByVal Layer53 As String = "",
            Optional ByVal Layer54 As String = "",
            Optional ByVal Layer61 As String = "",
            Optional ByVal Layer62 As String = "",
            Optional ByVal Layer63 As String = "",
            Optional ByVal Layer64 As String = "",
            Optional ByVal Layer71 As String = "",
            Optional ByVal Layer72 As String = "",
            Optional ByVal Layer73 As String = "",
            Optional ByVal Layer74 As String = "",
            Optional ByVal Layer81 As String = "",
            Optional ByVal Layer82 As String = "",
            Optional ByVal Layer83 As String = "",
            Optional ByVal Layer84 As String = "",
            Optional ByVal p49 As Object = Nothing,
            Optional ByVal p50 As Object = Nothing,
            Optional ByVal p51 As Object = Nothing,
            Optional ByVal p52 As Object = Nothing,
            Optional ByVal p53 As Object = Nothing,
            Optional ByVal p54 As Object = Nothing,
            Optional ByVal p55 As Object = Nothing,
            Optional ByVal p56 As Object = Nothing,
            Optional ByVal p57 As Object = Nothing,
            Optional ByVal p58 As Object = Nothing,
            Optional ByVal p59 As Object = Nothing,
            Optional ByVal p60 As Object = Nothing,
            Optional ByVal p61 As Object = Nothing,
            Optional ByVal p62 As Object = Nothing,
            Optional ByVal p63 As Object = Nothing,
            Optional ByVal p64 As Object = Nothing,
            Optional ByVal p65 As Object = Nothing,
            Optional ByVal p66 As Object = Nothing,
            Optional ByVal p67 As Object = Nothing,
            Optional ByVal p68 As Object = Nothing,
            Optional ByVal p69 As Object = Nothing,
            Optional ByVal p70 As Object = Nothing,
            Optional ByVal p71 As Object = Nothing,
            Optional ByVal p72 As Object = Nothing,
            Optional ByVal p73 As Object = Nothing,
            Optional ByVal p74 As Object = Nothing,
            Optional ByVal p75 As Object = Nothing,
            Optional ByVal p76 As Object = Nothing,
            Optional ByVal p77 As Object = Nothing,
            Optional ByVal p78 As Object = Nothing,
            Optional ByVal p79 As Object = Nothing,
            Optional ByVal p80 As Object = Nothing,
            Optional ByVal LayerLabel1 As String = "",
            Optional ByVal LayerLabel2 As String = "",
            Optional ByVal LayerLabel3 As String = "",
            Optional ByVal LayerLabel4 As String = "",
            Optional ByVal LayerLabel5 As String = "",
            Optional ByVal LayerLabel6 As String = "",
            Optional ByVal LayerLabel7 As String = "",
            Optional ByVal LayerLabel8 As String = "",
            Optional ByVal Xaxis1 As String = "",
            Optional ByVal Xaxis2 As String = "",
            Optional ByVal Xaxis3 As String = "",
            Optional ByVal Xaxis4 As String = "",
            Optional ByVal field1a As String = "",
            Optional ByVal field2a As String = "",
            Optional ByVal field3a As String = "",
            Optional ByVal field4a As String = "",
            Optional ByVal field5a As String = "",
            Optional ByVal field6a As String = "",
            Optional ByVal field7a As String = "",
            Optional ByVal field8a As String = "",
            Optional ByVal subtotal As String = "",
            Optional ByVal smartsort As String = "",
            Optional ByVal axis As String = "")
        ' This is the same forwarding as for columns; only the type code differs, and it makes
        ' RefreshStacked write the baseline to Values instead of XValues.
        RefreshStacked(paramChart, "STACKEDVERSTD", {HideAxisLayer1, HideAxisLayer2, HideAxisLayer3, HideAxisLayer4, HideAxisLayer5, HideAxisLayer6, HideAxisLayer7, HideAxisLayer8},
                       {Layer11, Layer12, Layer13, Layer14, Layer21, Layer22, Layer23, Layer24, Layer31, Layer32, Layer33, Layer34, Layer41, Layer42, Layer43, Layer44, Layer51, Layer52, Layer53, Layer54, Layer61, Layer62, Layer63, Layer64, Layer71, Layer72, Layer73, Layer74, Layer81, Layer82, Layer83, Layer84},
                       {LayerLabel1, LayerLabel2, LayerLabel3, LayerLabel4, LayerLabel5, LayerLabel6, LayerLabel7, LayerLabel8},
                       {Xaxis1, Xaxis2, Xaxis3, Xaxis4}, {field1a, field2a, field3a, field4a, field5a, field6a, field7a, field8a}, subtotal, smartsort, axis)
    End Sub

    ''' <summary>
    ''' Shared body of both stacked refreshes. It builds a source for each layer, works out the new
    ''' length, writes the block, sets label fonts for added rows, and then relinks the baseline and
    ''' label series. A layer that gets no new data keeps its input column, which still counts
    ''' toward the length.
    ''' </summary>
    Private Shared Sub RefreshStacked(ByVal paramChart As Excel.Chart, ByVal typeCode As String, ByVal layerGiven() As Boolean, ByVal ranges() As String,
                                      ByVal layerLabels() As String, ByVal xaxes() As String, ByVal fields() As String,
                                      ByVal subtotal As String, ByVal smartsort As String, ByVal axis As String)
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim b As VELBENO_Charts.ChartBlock = Nothing
        Dim seriesCol As Excel.SeriesCollection = Nothing
        Dim ser As Excel.Series = Nothing
        ' Bar and column charts put their categories on different directions, so the baseline
        ' series must be moved through Values for a bar chart and through XValues for a column
        ' chart.
        Dim isBar As Boolean = (typeCode = "STACKEDVERSTD")
        Log.InfoExtended("BEG", "RefreshChartData" & typeCode)
        Using New VELBENO_PerformanceBoost(xlApp)
            Try
                b = VELBENO_Charts.ChartBlock.FromChart(paramChart)
                If b Is Nothing OrElse b.TypeCode <> typeCode Then Exit Try
                ' Pivot mode is decided only by whether any field name is non-empty.
                Dim pivot As Boolean = String.Join("", fields) <> ""
                ' The pivot's sheet and name travel in the third and fourth Xaxis slots, so in
                ' pivot mode these slots are never read as ranges.
                Dim ptSheet As String = If(pivot, xaxes(2), ""), ptName As String = If(pivot, xaxes(3), "")
                Dim grandTotal As Boolean = (subtotal = "True"), sortSmart As Boolean = (smartsort = "True"), axisBool As Boolean = (axis = "True")

                ' There are eight slots, and slot k holds layer k+1; a slot left as Nothing means
                ' that layer keeps its current data.
                Dim sources(7) As VELBENO_Charts.SourceData
                Dim axisData As VELBENO_Charts.SourceData = Nothing
                For k As Integer = 0 To 7
                    ' Only layers the chart was built with have series to follow new data.
                    If Not b.HasName("_VL0_" & (k + 1)) Then Continue For
                    If pivot Then
                        If fields(k) <> "" Then sources(k) = VELBENO_Charts.SourceData.FromPivot(ptSheet, ptName, fields(k), grandTotal, sortSmart)
                        ' The category labels come from the first built layer, in layer order,
                        ' whose pivot data has items.
                        If axisData Is Nothing AndAlso sources(k) IsNot Nothing AndAlso sources(k).Count > 0 Then axisData = sources(k).AxisFromItems()
                    ElseIf layerGiven(k) Then
                        ' Without a pivot, a layer's ranges are read only when its HideAxisLayer
                        ' flag was passed as True.
                        sources(k) = VELBENO_Charts.SourceData.FromRanges(ranges(k * 4), ranges(k * 4 + 1), ranges(k * 4 + 2), ranges(k * 4 + 3))
                    End If
                    ' A source that came back empty is treated like one not given, so that the
                    ' layer keeps its input column.
                    If sources(k) IsNot Nothing AndAlso sources(k).Count = 0 Then sources(k) = Nothing
                Next
                ' Outside pivot mode, the category labels are replaced only when any of the four
                ' Xaxis strings is non-empty; the whole array goes to FromRanges.
                If Not pivot AndAlso String.Join("", xaxes) <> "" Then axisData = VELBENO_Charts.SourceData.FromRanges(xaxes)

                ' The new length: the longest of the new data and of the layers kept as they are.
                Dim n As Integer = If(axisData Is Nothing, 0, axisData.Count)
                ' A kept layer counts with the length of its _DATA_FRONTk_INPUT name. For example:
                ' no axis, layer 1 new with 5 rows and layer 2 kept with 8 rows give n = 8. This
                ' check does not test _VL0_, so any layer that still has an input name counts.
                For k As Integer = 0 To 7
                    If sources(k) IsNot Nothing Then
                        n = Math.Max(n, sources(k).Count)
                    ElseIf b.HasName("_DATA_FRONT" & (k + 1) & "_INPUT") Then
                        n = Math.Max(n, BlockNameLength(b, "_DATA_FRONT" & (k + 1) & "_INPUT"))
                    End If
                Next
                ' When nothing gives a length, the chart is left as it is.
                If n = 0 Then Exit Try

                b.Resize(VELBENO_Charts.StackedBlockRows(n))
                Dim labelTexts(7) As String
                For k As Integer = 0 To 7
                    ' A layer that was not built always gets "" as its label text; the length
                    ' check lets a shorter label array be passed without an index error.
                    labelTexts(k) = If(b.HasName("_VL0_" & (k + 1)) AndAlso k < layerLabels.Length, layerLabels(k), "")
                Next
                VELBENO_Charts.WriteStackedLayerLabels(b, labelTexts, pivot)
                VELBENO_Charts.WriteStackedData(b, sources, axisData, n)
                If pivot Then
                    ' The pivot settings are recorded only for layers that received new data, each
                    ' under its own _INPUT_PT name.
                    For k As Integer = 0 To 7
                        If sources(k) IsNot Nothing Then
                            VELBENO_COM.Release(VELBENO_Charts.SetName(b.Names, b.DataPrefix & "_DATA_FRONT" & (k + 1) & "_INPUT_PT", VELBENO_Charts.PivotSettingText(ptSheet, ptName, fields(k), grandTotal, sortSmart, axisBool)))
                        End If
                    Next
                End If

                ' Labels a longer block adds take the font of the layer's first label, as its added segments take the layer's first format.
                Dim fontRows(7) As Integer
                ' One range variable is reused for every read in this loop, and it is released
                ' after each read.
                Dim cell As Excel.Range = Nothing
                For k As Integer = 1 To 8
                    ' The current length of each layer's font-colour name is kept, because both
                    ' the label fonts below and the font step in the series loop start from the
                    ' row after it.
                    fontRows(k - 1) = BlockNameLength(b, "_DATA_FRONT" & k & "_FONTCOLOR" & k)
                    ' The length is stored before this check, so a layer that has a font name but
                    ' no _VL0_ name still has its label series styled in the series loop.
                    If fontRows(k - 1) = 0 OrElse Not b.HasName("_VL0_" & k) Then Continue For
                    ' Layer k keeps its first label's colour at offset 100+2k and its outline at
                    ' 101+2k, row 1; for layer 3 these are offsets 106 and 107.
                    cell = b.Cell(100 + 2 * k, 1) : Dim color As Object = cell.Value : VELBENO_COM.Release(cell)
                    cell = b.Cell(101 + 2 * k, 1) : Dim outline As Object = cell.Value : VELBENO_COM.Release(cell)
                    ' Both functions ignore the row and return the same values, so every added
                    ' row, from fontRows+1 to n, gets the first label's colour and outline. With 4
                    ' rows and n = 6, rows 5 and 6 are written.
                    VELBENO_Charts.WriteStackedLabelFonts(b, k, fontRows(k - 1) + 1, n, Function(r) color, Function(r) outline)
                Next

                ' The baseline and the label carriers follow the new length.
                seriesCol = paramChart.SeriesCollection
                ' The series are matched by name: the baseline, the totals, and the per-layer
                ' label series named "Labels " followed by a number. Any other series is left
                ' unchanged.
                For i As Integer = 1 To seriesCol.Count
                    ser = seriesCol.Item(i)
                    Dim serName As String = ser.Name
                    If serName = "Axis" Then
                        If isBar Then
                            ser.Values = New Double() {0.5, n + 0.5}
                        Else
                            ser.XValues = New Double() {0.5, n + 0.5}
                        End If
                    ElseIf serName = "Totals" Then
                        ' The totals labels are relinked to offset 5 for all n rows.
                        VELBENO_Charts.RelinkCellLabels(ser, b, 5, n, False)
                    ElseIf serName.StartsWith("Labels ") AndAlso IsNumeric(serName.Substring(7)) Then
                        ' The layer number comes from the series name, after the seven characters
                        ' of "Labels "; its label column is five offsets past the layer's
                        ' StackedLayerColumn.
                        Dim layer As Integer = CInt(serName.Substring(7))
                        VELBENO_Charts.RelinkCellLabels(ser, b, VELBENO_Charts.StackedLayerColumn(layer) + 5, n, False)
                        ' The font step runs only for a layer whose font-colour name existed,
                        ' starting at the first added row.
                        If fontRows(layer - 1) > 0 Then VELBENO_Charts.FontStackedLabels(ser, b, layer, fontRows(layer - 1) + 1, n)
                    End If
                    VELBENO_COM.Release(ser)
                Next
                ' The category axis is decided in the same way as in the tornado refresh: by the
                ' pivot axis flag, or by the presence of the block's _DATA_AXIS name.
                ShowOrDropCategoryAxis(paramChart, If(pivot, axisBool, b.HasName("_DATA_AXIS")))
                RefitAfterSourceChange(paramChart, typeCode)
            Catch ex As Exception
                ' The type code goes into the log message, so that column and bar failures can be
                ' told apart; the error is not rethrown.
                Log.Error(ex, "Error in " & typeCode & " data source change")
            Finally
                ' The series collection and the last series reference are released here, whatever
                ' path left the Try.
                VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
                If b IsNot Nothing Then b.Release()
                VELBENO_COM.Clean()
            End Try
        End Using
        Log.InfoExtended("END", "RefreshChartData" & typeCode)
    End Sub

    ''' <summary>The number of cells the data name Prefix_N_TYPE &amp; suffix spans (0 when it is gone).</summary>
    Private Shared Function BlockNameLength(ByVal b As VELBENO_Charts.ChartBlock, ByVal suffix As String) As Integer
        ' Both references start as Nothing, so that the Finally block can release whichever of
        ' them was obtained.
        Dim nm As Excel.Name = Nothing
        Dim rng As Excel.Range = Nothing
        Try
            ' A name that does not exist makes Item throw, and the Catch turns this into 0; a name
            ' that refers to no range fails at RefersToRange and also gives 0.
            nm = b.Names.Item(b.DataPrefix & suffix)
            rng = nm.RefersToRange
            ' Count is the number of cells, so a name on ten cells of one column returns 10. The
            ' Finally block still releases both objects after the Return.
            Return rng.Count
        Catch
            Return 0
        Finally
            VELBENO_COM.Release(rng) : VELBENO_COM.Release(nm)
        End Try
    End Function

    ''' <summary>
    ''' The source an input column already holds, for a side a refresh was given no new range
    ''' for: the cell links of its formulas, or its values where a pivot wrote them.
    ''' </summary>
    Private Shared Function KeptInputSource(ByVal b As VELBENO_Charts.ChartBlock, ByVal offset As Integer, ByVal suffix As String) As VELBENO_Charts.SourceData
        Dim kept As New VELBENO_Charts.SourceData
        Dim cell As Excel.Range = Nothing
        ' The loop covers as many rows as the named input column spans; if the name is gone, no
        ' row is read, and an empty source is returned.
        For r As Integer = 1 To BlockNameLength(b, suffix)
            cell = b.Cell(offset, r)
            Dim formula As String = CStr(cell.Formula)
            ' Only a formula that starts with "=" and ends with ")" is taken as a wrapped link;
            ' any other cell, whether a constant or a value written by a pivot, is taken as a
            ' value.
            If formula.StartsWith("=") AndAlso formula.EndsWith(")") Then
                ' =IF(...,"",link) or =IF(ISBLANK(link)," ",link): the link is the last argument.
                kept.Links.Add(formula.Substring(formula.LastIndexOf(",") + 1).TrimEnd(")"c))
            Else
                ' A single value cell is enough to mark the whole source as a pivot source, even
                ' if other rows had links.
                kept.IsPivot = True
                kept.Values.Add(cell.Value)
            End If
            VELBENO_COM.Release(cell)
        Next
        Return kept
    End Function

    ''' <summary>
    ''' Gives points added by a refresh the highlight and outline values of the last existing
    ''' point, and points the twelve names at the new length, as the football refresh does.
    ''' </summary>
    Private Shared Sub ExtendPointStyles(ByVal b As VELBENO_Charts.ChartBlock, ByVal fillOffset As Integer, ByVal lineOffset As Integer, ByVal oldCount As Integer,
                                          ByVal newCount As Integer, ByVal baseName As String, ByVal outlineTag As String)
        ' When the old length is unknown (0), nothing is copied and no name is moved, so the
        ' styles stay as they are.
        If oldCount = 0 Then Exit Sub
        Dim source As Excel.Range = Nothing
        Dim target As Excel.Range = Nothing
        Dim columns As New List(Of Integer)
        ' This builds twelve columns: the six fill offsets and the six outline offsets.
        For i As Integer = 0 To 5 : columns.Add(fillOffset + i) : columns.Add(lineOffset + i) : Next
        For Each c As Integer In columns
            source = b.Cell(c, oldCount)
            ' Rows after the old last point take its values; if the new count is not larger, this
            ' loop does nothing, and only the names below change.
            For r As Integer = oldCount + 1 To newCount
                target = b.Cell(c, r)
                target.Value = source.Value
                VELBENO_COM.Release(target)
            Next
            VELBENO_COM.Release(source)
        Next
        Dim fillTags() As String = {"C", "A", "R", "G", "B", "P"}
        Dim lineTags() As String = {"A", "R", "G", "B", "LP", "LS"}
        For i As Integer = 0 To 5
            ' Each fill name is the base name plus a tag; for example, "_DATA_FRONT_HIGHLIGHT_" &
            ' "C" gives the name whose length the tornado refresh reads before extending.
            VELBENO_COM.Release(b.SetColumnName(baseName & fillTags(i), fillOffset + i, newCount))
            ' Outline names add the side's tag before each line tag, as in
            ' "_DATA_FRONT_HIGHLIGHT_BF_A". All twelve names are set to span newCount rows, so
            ' they also shrink when the data gets shorter.
            VELBENO_COM.Release(b.SetColumnName(baseName & outlineTag & lineTags(i), lineOffset + i, newCount))
        Next
    End Sub

    ''' <summary>Shows the category axis labels low, or removes the axis.</summary>
    Private Shared Sub ShowOrDropCategoryAxis(ByVal paramChart As Excel.Chart, ByVal show As Boolean)
        Dim catAxis As Excel.Axis = Nothing
        Try
            ' Showing the axis turns the primary category axis on, then sets its tick labels to
            ' the low position.
            If show Then
                paramChart.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True
                catAxis = paramChart.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                catAxis.TickLabelPosition = XlTickLabelPosition.xlTickLabelPositionLow
            ElseIf paramChart.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                catAxis = paramChart.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                catAxis.Delete()
            End If
        Catch ex As Exception
            ' A failure here is only a warning, so that a refresh that has otherwise finished is
            ' not reported as an error.
            Log.Warn(ex, "Category axis after refresh")
        Finally
            VELBENO_COM.Release(catAxis)
        End Try
    End Sub

    ''' <summary>One slot per category, as for every other chart type.</summary>
    Private Shared Sub RefitAfterSourceChange(ByVal paramChart As Excel.Chart, ByVal typeCode As String)
        Try
            ' A size is applied only when the correction is positive; the same value is passed for
            ' both size arguments.
            Dim size As Double = ReturnInitialChartSizeCorrection(paramChart)
            If size > 0 Then ChangeChartSize(paramChart, size, size, False, "", 0, False, False, "")
        Catch ex As Exception
            ' Resize errors are logged as warnings with the chart type and are not rethrown, so
            ' the data already written stays.
            Log.Warn(ex, "Resize after " & typeCode & " refresh")
        End Try
    End Sub

End Class
