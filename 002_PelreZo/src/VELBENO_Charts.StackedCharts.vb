Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class VELBENO_Charts

    ''' <summary>
    ''' Draws a stacked column chart (STACKEDHORSTD) at the cell Dest of the active sheet, each
    ''' layer stacked on the one before. Layers holds the four ranges of each of up to eight
    ''' layers (layer K in entries 4K - 4 to 4K - 1, joined in that order; a layer without ranges
    ''' is left out), Formats their scenario indexes (0 to 3) of the active style, LayerLabels
    ''' the cell naming each layer (or, in pivot mode, the name itself; "" for none). Axis1 to
    ''' Axis4 are joined into the category labels. Percent draws each stack as shares of 100 %
    ''' (the "#1S" variant with its top line), otherwise the values themselves, with TotalValues
    ''' labelling each stack's total. TopLine, TopLineMarker (left or right by TopLineMarkerLeft)
    ''' and TopLineLabel switch the parts of the 100 % line; LayerLabelsLeft puts the layer names
    ''' before the first stack, else after the last. With PivotBool the layers are the data fields
    ''' PtDataFields of the pivot PtName on sheet PtShName, their item names the categories
    ''' (PtAxisBool shows them).
    ''' </summary>
    Public Shared Sub StackedHorizontal(ByVal Dest As String, ByVal Layers() As String, ByVal Formats() As Integer, ByVal LayerLabels() As String,
                                        ByVal Axis1 As String, ByVal Axis2 As String, ByVal Axis3 As String, ByVal Axis4 As String,
                                        ByVal Percent As Boolean, ByVal TotalValues As Boolean, ByVal TopLine As Boolean, ByVal TopLineMarker As Boolean,
                                        ByVal TopLineMarkerLeft As Boolean, ByVal TopLineLabel As Boolean, ByVal LayerLabelsLeft As Boolean,
                                        ByVal PivotBool As Boolean, ByVal PtShName As String, ByVal PtName As String, ByVal PtDataFields() As String,
                                        ByVal PtGrandTotal As Boolean, ByVal PtSmartSort As Boolean, ByVal PtAxisBool As Boolean)
        StackedChart("STACKEDHORSTD", Dest, Layers, Formats, LayerLabels, {Axis1, Axis2, Axis3, Axis4}, Percent, TotalValues, TopLine, TopLineMarker, TopLineMarkerLeft,
                     TopLineLabel, LayerLabelsLeft, PivotBool, PtShName, PtName, PtDataFields, PtGrandTotal, PtSmartSort, PtAxisBool)
    End Sub

    ''' <summary>
    ''' Draws a stacked bar chart (STACKEDVERSTD), categories top to bottom; LayerLabelsLeft puts
    ''' the layer names above the first stack, else below the last. The other arguments are those
    ''' of StackedHorizontal.
    ''' </summary>
    Public Shared Sub StackedVertical(ByVal Dest As String, ByVal Layers() As String, ByVal Formats() As Integer, ByVal LayerLabels() As String,
                                      ByVal Axis1 As String, ByVal Axis2 As String, ByVal Axis3 As String, ByVal Axis4 As String,
                                      ByVal Percent As Boolean, ByVal TotalValues As Boolean, ByVal TopLine As Boolean, ByVal TopLineMarker As Boolean,
                                      ByVal TopLineMarkerLeft As Boolean, ByVal TopLineLabel As Boolean, ByVal LayerLabelsLeft As Boolean,
                                      ByVal PivotBool As Boolean, ByVal PtShName As String, ByVal PtName As String, ByVal PtDataFields() As String,
                                      ByVal PtGrandTotal As Boolean, ByVal PtSmartSort As Boolean, ByVal PtAxisBool As Boolean)
        StackedChart("STACKEDVERSTD", Dest, Layers, Formats, LayerLabels, {Axis1, Axis2, Axis3, Axis4}, Percent, TotalValues, TopLine, TopLineMarker, TopLineMarkerLeft,
                     TopLineLabel, LayerLabelsLeft, PivotBool, PtShName, PtName, PtDataFields, PtGrandTotal, PtSmartSort, PtAxisBool)
    End Sub

    ''' <summary>The first calc column of layer k (1 to 8); each layer has eight.</summary>
    Friend Shared Function StackedLayerColumn(ByVal k As Integer) As Integer
        Return 10 + 8 * (k - 1)
    End Function

    ''' <summary>The rows a stacked block keeps: its categories, and at least one per layer label.</summary>
    Friend Shared Function StackedBlockRows(ByVal n As Integer) As Integer
        Return Math.Max(n, 8)
    End Function

    Private Shared Sub StackedChart(ByVal typeCode As String, ByVal Dest As String, ByVal layers() As String, ByVal formats() As Integer, ByVal layerLabels() As String, ByVal axes() As String,
                                    ByVal percent As Boolean, ByVal totalValues As Boolean, ByVal topLine As Boolean, ByVal topLineMarker As Boolean, ByVal topLineMarkerLeft As Boolean,
                                    ByVal topLineLabel As Boolean, ByVal layerLabelsLeft As Boolean, ByVal PivotBool As Boolean, ByVal PtShName As String, ByVal PtName As String,
                                    ByVal fields() As String, ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean)
        Dim b As ChartBlock = Nothing
        Dim ch As Excel.Chart = Nothing
        Dim seriesCol As Excel.SeriesCollection = Nothing
        Dim ser As Excel.Series = Nothing
        Dim group As Excel.ChartGroup = Nothing
        Dim catAxis As Excel.Axis = Nothing
        Dim isBar As Boolean = (typeCode = "STACKEDVERSTD")
        Try
            Dim sources(7) As SourceData
            Dim rowFormats(7) As List(Of Integer)
            Dim axis As SourceData = Nothing
            For k As Integer = 0 To 7
                rowFormats(k) = New List(Of Integer)
                If PivotBool Then
                    If k < fields.Length AndAlso fields(k) <> "" Then
                        sources(k) = SourceData.FromPivot(PtShName, PtName, fields(k), grandTotal, smartSort)
                        For i As Integer = 1 To sources(k).Count : rowFormats(k).Add(formats(k * 4)) : Next
                        If axis Is Nothing AndAlso sources(k).Count > 0 Then axis = sources(k).AxisFromItems()
                    End If
                ElseIf k * 4 + 3 < layers.Length Then
                    Dim src As New SourceData
                    For slot As Integer = 0 To 3
                        Dim slotLinks As List(Of String) = CellLinks(layers(k * 4 + slot))
                        src.Links.AddRange(slotLinks)
                        For i As Integer = 1 To slotLinks.Count : rowFormats(k).Add(formats(k * 4 + slot)) : Next
                    Next
                    If src.Count > 0 Then sources(k) = src
                End If
            Next
            If Not PivotBool Then axis = SourceData.FromRanges(axes)
            If axis Is Nothing Then axis = New SourceData
            Dim n As Integer = axis.Count
            Dim layerCount As Integer = 0
            For k As Integer = 0 To 7
                If sources(k) IsNot Nothing AndAlso sources(k).Count > 0 Then
                    n = Math.Max(n, sources(k).Count)
                    layerCount += 1
                Else
                    sources(k) = Nothing
                End If
            Next
            If layerCount = 0 Then
                Throw New ArgumentException("No layer data for the " & typeCode & " chart.")
            End If
            Dim hasAxis As Boolean = axis.Count > 0 And (Not PivotBool Or axisBool)

            b = ChartBlock.Open(typeCode, StackedBlockRows(n))
            ' Switches, each in the first row of its column, read and written by the Formatting pane.
            Dim switches() As Object = {If(totalValues And Not percent, 1, 0), If(percent, 1, 0), If(layerLabelsLeft, 1, 2), 1,
                                        If(percent And topLine, 1, 0), If(percent And topLineMarker And topLineMarkerLeft, 1, 0),
                                        If(percent And topLineMarker And Not topLineMarkerLeft, 1, 0), If(percent And topLineLabel, 1, 0)}
            Dim switchNames() As String = {"_TOPVALSSWITCH", "_DATA_PERCENT_SWITCH", "_LAYLAB_SWITCH", "_LAYLAB_SHOW_SWITCH",
                                           "_TOP100LINESWITCH", "_TOP100LEFTPOSSWITCH", "_TOP100RIGHTPOSSWITCH", "_TOP100LABELSWITCH"}
            For i As Integer = 0 To 7
                b.Cell(80 + i, 1).Value = switches(i)
                VELBENO_COM.Release(b.SetCellName(switchNames(i), 80 + i, 1))
            Next
            Dim labelTexts(7) As String
            For k As Integer = 0 To 7
                labelTexts(k) = If(sources(k) IsNot Nothing AndAlso k < layerLabels.Length, layerLabels(k), "")
            Next
            WriteStackedLayerLabels(b, labelTexts, PivotBool)
            WriteStackedData(b, sources, axis, n)
            For k As Integer = 0 To 7
                If sources(k) IsNot Nothing Then
                    VELBENO_COM.Release(SetName(b.Names, b.DataPrefix & "_DATA_FRONT" & (k + 1) & "_INPUT_PT", PivotSettingText(PtShName, PtName, If(PivotBool, fields(k), ""), grandTotal, smartSort, axisBool)))
                End If
            Next
            For k As Integer = 0 To 7
                If sources(k) Is Nothing Then Continue For
                Dim styles As List(Of Integer) = rowFormats(k)
                WriteStackedLabelFonts(b, k + 1, 1, n, Function(r) ColorTranslator.ToOle(CType(My.Settings("StyleActiveStackedFontColor" & LayerStyleOf(styles, r)), Color)),
                                       Function(r) If(CBool(My.Settings("StyleActiveStackedFontOutline" & LayerStyleOf(styles, r))), 1, 0))
            Next

            Dim length As Double = n * VELBENO_Language.ChtSizeFront
            Dim stackType As XlChartType = If(isBar, XlChartType.xlBarStacked, XlChartType.xlColumnStacked)
            Dim flag As String = If(percent, "1S", "2S")
            If isBar Then
                ch = AddBlockChart(b, Dest, flag, VELBENO_Language.ChtHeight, length, stackType)
            Else
                ch = AddBlockChart(b, Dest, flag, length, VELBENO_Language.ChtHeight, stackType)
            End If
            seriesCol = ch.SeriesCollection
            For k As Integer = 0 To 7
                If sources(k) Is Nothing Then Continue For
                ser = seriesCol.NewSeries
                ser.Name = "Layer " & (k + 1)
                ser.ChartType = stackType
                ser.Values = b.SeriesRef("_DATA_PLOT" & (k + 1))
                If hasAxis Then ser.XValues = b.SeriesRef("_DATA_AXIS")
                FormatColumnSeries(ser, rowFormats(k)(0), AddressOf StackedStyle)
                FormatSlotPoints(ser, rowFormats(k), Sub(pt, f) ColumnPointStyle(pt, f, AddressOf StackedStyle))
                If group Is Nothing Then
                    Try
                        group = ser.Parent
                        group.GapWidth = 60
                        group.Overlap = 100
                    Catch exGroup As Exception
                        Log.Warn(exGroup, "Stacked group spacing")
                    End Try
                End If
                VELBENO_COM.Release(ser)
            Next
            For k As Integer = 0 To 7
                If sources(k) Is Nothing Then Continue For
                Dim c As Integer = StackedLayerColumn(k + 1)
                AddStackedLabels(ch, b, isBar, "Labels " & (k + 1), "_DATA_LAB_CAT", "_DATA_LAB_POS" & (k + 1), c + 5, n, XlDataLabelPosition.xlLabelPositionCenter)
                ser = seriesCol.Item(seriesCol.Count)
                FontStackedLabels(ser, b, k + 1, 1, n)
                VELBENO_COM.Release(ser)
            Next
            If Not percent Then
                AddStackedLabels(ch, b, isBar, "Totals", "_DATA_LAB_CAT", "_TOPVALS_POS", 5, n, If(isBar, XlDataLabelPosition.xlLabelPositionRight, XlDataLabelPosition.xlLabelPositionAbove))
            Else
                AddStackedTopLine(ch, b, isBar)
            End If
            If Array.Exists(labelTexts, Function(t) t <> "") Then
                Dim laySide As XlDataLabelPosition
                If isBar Then
                    laySide = If(layerLabelsLeft, XlDataLabelPosition.xlLabelPositionAbove, XlDataLabelPosition.xlLabelPositionBelow)
                Else
                    laySide = If(layerLabelsLeft, XlDataLabelPosition.xlLabelPositionLeft, XlDataLabelPosition.xlLabelPositionRight)
                End If
                AddStackedLabels(ch, b, isBar, "Layer labels", "_LAYLAB_X", "_LAYLAB_POS", 90, 8, laySide)
            End If
            AddAxisSeries(ch, n, isBar)

            If isBar AndAlso ch.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                catAxis = ch.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                catAxis.ReversePlotOrder = True
                VELBENO_COM.Release(catAxis)
            End If
            FinishChart(ch, hasAxis, If(isBar, VELBENO_Language.ChtHeight, length))
            If isBar Then ch.ChartArea.Height = length
        Catch ex As Exception
            CreationFailed(ex, ch, "stacked")
        Finally
            VELBENO_COM.Release(catAxis) : VELBENO_COM.Release(group)
            VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
            VELBENO_COM.Release(ch)
            If b IsNot Nothing Then b.Release()
        End Try
    End Sub

    ''' <summary>
    ''' Layer K's label font colours (OLE, +100 + 2K) and outline flags (1 outlined, +101 + 2K) in
    ''' rows fromRow to n, named for the n labels (_DATA_FRONTK_FONTCOLORK, _DATA_FRONTK_FONTOUTLINEK);
    ''' Labels > Default format restores them.
    ''' </summary>
    Friend Shared Sub WriteStackedLabelFonts(ByVal b As ChartBlock, ByVal k As Integer, ByVal fromRow As Integer, ByVal n As Integer,
                                             ByVal colorOf As Func(Of Integer, Object), ByVal outlineOf As Func(Of Integer, Object))
        Dim cell As Excel.Range = Nothing
        For r As Integer = fromRow To n
            cell = b.Cell(100 + 2 * k, r) : cell.Value = colorOf(r) : VELBENO_COM.Release(cell)
            cell = b.Cell(101 + 2 * k, r) : cell.Value = outlineOf(r) : VELBENO_COM.Release(cell)
        Next
        VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT" & k & "_FONTCOLOR" & k, 100 + 2 * k, n))
        VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT" & k & "_FONTOUTLINE" & k, 101 + 2 * k, n))
    End Sub

    ''' <summary>Gives labels fromRow to n of layer K's label series ser the font colour and outline of their cells.</summary>
    Friend Shared Sub FontStackedLabels(ByVal ser As Excel.Series, ByVal b As ChartBlock, ByVal k As Integer, ByVal fromRow As Integer, ByVal n As Integer)
        Dim cell As Excel.Range = Nothing
        Try
            For i As Integer = fromRow To n
                With CType(ser.Points(i), Excel.Point).DataLabel
                    cell = b.Cell(100 + 2 * k, i)
                    .Font.Color = ColorTranslator.FromOle(CInt(cell.Value))
                    VELBENO_COM.Release(cell)
                    cell = b.Cell(101 + 2 * k, i)
                    If CInt(cell.Value) = 1 Then
                        .Format.TextFrame2.TextRange.Font.Glow.Color.RGB = RGB(My.Settings.StyleActiveDataLabelsOutlineColor.R, My.Settings.StyleActiveDataLabelsOutlineColor.G, My.Settings.StyleActiveDataLabelsOutlineColor.B)
                        .Format.TextFrame2.TextRange.Font.Glow.Radius = My.Settings.StyleActiveDataLabelsOutlineRadius
                    End If
                    VELBENO_COM.Release(cell)
                End With
            Next
        Catch exLabel As Exception
            Log.Warn(exLabel, "Stacked label colours")
        Finally
            VELBENO_COM.Release(cell)
        End Try
    End Sub

    ''' <summary>The stacked layer style (1 to 8) of point r (1-based) of a layer, from its rows' slot formats.</summary>
    Private Shared Function LayerStyleOf(ByVal rowFormats As List(Of Integer), ByVal r As Integer) As Integer
        Return rowFormats(Math.Min(r, rowFormats.Count) - 1) + 1
    End Function

    ''' <summary>
    ''' A label carrier of a stacked chart: positions from catSuffix along the categories and from
    ''' posSuffix along the values (swapped for bars), labels linked to the cells of textOffset.
    ''' </summary>
    Private Shared Sub AddStackedLabels(ByVal ch As Excel.Chart, ByVal b As ChartBlock, ByVal isBar As Boolean, ByVal name As String, ByVal catSuffix As String, ByVal posSuffix As String,
                                        ByVal textOffset As Integer, ByVal count As Integer, ByVal position As XlDataLabelPosition)
        If isBar Then
            AddCellLabelSeries(ch, b, name, posSuffix, catSuffix, textOffset, count, position)
        Else
            AddCellLabelSeries(ch, b, name, catSuffix, posSuffix, textOffset, count, position)
        End If
    End Sub

    ''' <summary>
    ''' The 100 % line across the top of the stacks ("Top line", shown by _TOP100LINESWITCH) and
    ''' its marker at the first or last stack ("Top line marker"), whose label shows that stack's
    ''' total when _TOP100LABELSWITCH is 1.
    ''' </summary>
    Private Shared Sub AddStackedTopLine(ByVal ch As Excel.Chart, ByVal b As ChartBlock, ByVal isBar As Boolean)
        Dim seriesCol As Excel.SeriesCollection = ch.SeriesCollection
        Dim ser As Excel.Series = seriesCol.NewSeries
        Try
            ser.Name = "Top line"
            ser.ChartType = XlChartType.xlXYScatterLinesNoMarkers
            If isBar Then
                ser.XValues = b.SeriesRef("_TOP100LINE_Y")
                ser.Values = b.SeriesRef("_TOP100LINE_X")
            Else
                ser.XValues = b.SeriesRef("_TOP100LINE_X")
                ser.Values = b.SeriesRef("_TOP100LINE_Y")
            End If
            FormatLineSeries(ser, 0, False, 0)
        Catch ex As Exception
            Log.Warn(ex, "Stacked top line")
        Finally
            VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
        End Try
        AddStackedLabels(ch, b, isBar, "Top line marker", "_TOP100MARK_X", "_TOP100MARK_Y", 97, 2, If(isBar, XlDataLabelPosition.xlLabelPositionRight, XlDataLabelPosition.xlLabelPositionAbove))
    End Sub

    ''' <summary>
    ''' The layer names: +90 rows 1 to 8 (_DATA_LABEL1 to _DATA_LABEL8, a link to the cell named,
    ''' or in pivot mode the text itself; an empty text keeps what the cell holds unless the layer
    ''' is gone).
    ''' </summary>
    Friend Shared Sub WriteStackedLayerLabels(ByVal b As ChartBlock, ByVal texts() As String, ByVal asText As Boolean)
        Dim cell As Excel.Range = Nothing
        For k As Integer = 0 To 7
            If texts(k) Is Nothing OrElse texts(k) = "" Then Continue For
            cell = b.Cell(90, k + 1)
            If asText Then
                cell.Value = texts(k)
            Else
                Dim lnk As String = CellLinks(texts(k))(0)
                cell.Formula = "=IF(ISBLANK(" & lnk & "),""""," & lnk & ")"
            End If
            VELBENO_COM.Release(cell)
            VELBENO_COM.Release(b.SetCellName("_DATA_LABEL" & (k + 1), 90, k + 1))
        Next
    End Sub

    ''' <summary>
    ''' Writes a stacked chart's block for n categories and points its names. Offset -1 axis flags
    ''' (_DATA_AXIS_CHECK), +1 axis input, +2 axis labels (_DATA_AXIS), +3 category positions
    ''' (_DATA_LAB_CAT), +4 the total of each stack (_DATA_TOTAL), +5 the total labels (_TOPVALS,
    ''' #N/A unless _TOPVALSSWITCH is 1) and +6 their positions on the stack tops (_TOPVALS_POS).
    ''' Layer K (sources(K - 1); Nothing keeps what the block holds) has eight columns from
    ''' StackedLayerColumn(K): input (_DATA_FRONTK_INPUT), clean values (_DATA_FRONTK), values with
    ''' 0 for blanks (_VL0_K), the drawn values, shares of the total when _DATA_PERCENT_SWITCH is 1
    ''' (_DATA_PLOTK), the label positions in the middle of the segment (_DATA_LAB_POSK), the label
    ''' values (_DATA_LAB_VALK) and the segment tops (_DATA_CUMK). +80 to +87 switches, +90 layer
    ''' names, +91 their positions beside the first or last stack (_LAYLAB_POS, #N/A when hidden,
    ''' by _LAYLAB_SHOW_SWITCH) and +92 their category position (_LAYLAB_X, by _LAYLAB_SWITCH),
    ''' +93 to +97 the 100 % line and its marker, +98 to +101 the scale.
    ''' </summary>
    Friend Shared Sub WriteStackedData(ByVal b As ChartBlock, ByVal sources() As SourceData, ByVal axis As SourceData, ByVal n As Integer)
        If axis IsNot Nothing AndAlso axis.Count > 0 Then
            Dim nA As Integer = axis.Count
            WriteAxisInputColumn(b, 1, axis)
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_INPUT", 1, nA))
            WriteValueColumn(b, -1, nA, Function(r) 1)
            WriteFormulaColumn(b, 2, nA, Function(r) "=IF(" & b.Addr(-1, r) & "=0,"""",IF(ISBLANK(" & b.Addr(1, r) & "),"" ""," & b.Addr(1, r) & "))")
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS", 2, nA))
            VELBENO_COM.Release(b.SetColumnName("_DATA_AXIS_CHECK", -1, nA))
        End If
        WriteValueColumn(b, 3, n, Function(r) CDbl(r))
        VELBENO_COM.Release(b.SetColumnName("_DATA_LAB_CAT", 3, n))

        ' Layers: which exist now (new data, or kept from before).
        Dim present(7) As Boolean
        For k As Integer = 1 To 8
            present(k - 1) = sources(k - 1) IsNot Nothing OrElse b.HasName("_VL0_" & k)
        Next
        Dim percentSw As String = b.Addr(81, 1)
        For k As Integer = 1 To 8
            Dim c As Integer = StackedLayerColumn(k)
            Dim src As SourceData = sources(k - 1)
            If src IsNot Nothing Then
                Dim cnt As Integer = WriteInputColumn(b, c, src)
                ' Rows past this layer's data hold nothing.
                For r As Integer = cnt + 1 To n
                    Dim rest As Excel.Range = b.Cell(c, r)
                    rest.ClearContents()
                    VELBENO_COM.Release(rest)
                Next
                VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT" & k & "_INPUT", c, cnt))
            End If
            If Not present(k - 1) Then Continue For
            WriteFormulaColumn(b, c + 1, n, Function(r) "=IF(OR(ISBLANK(" & b.Addr(c, r) & "),ISTEXT(" & b.Addr(c, r) & ")),""""," & b.Addr(c, r) & ")")
            VELBENO_COM.Release(b.SetColumnName("_DATA_FRONT" & k, c + 1, n))
            WriteFormulaColumn(b, c + 2, n, Function(r) "=IF(" & b.Addr(c + 1, r) & "="""",0," & b.Addr(c + 1, r) & ")")
            VELBENO_COM.Release(b.SetColumnName("_VL0_" & k, c + 2, n))
        Next

        ' Totals over every present layer, then the drawn values and the segment tops.
        Dim totalTerms As New List(Of String)
        For k As Integer = 1 To 8
            If present(k - 1) Then totalTerms.Add(ChartBlock.Col(StackedLayerColumn(k) + 2))
        Next
        WriteFormulaColumn(b, 4, n, Function(r) "=" & String.Join("+", totalTerms.Select(Function(col) "$" & col & "$" & (b.StartRow + r))))
        VELBENO_COM.Release(b.SetColumnName("_DATA_TOTAL", 4, n))
        Dim previousTop As Integer = -1
        For k As Integer = 1 To 8
            If Not present(k - 1) Then Continue For
            Dim c As Integer = StackedLayerColumn(k)
            Dim below As Integer = previousTop
            WriteFormulaColumn(b, c + 3, n, Function(r) "=IF(" & b.Addr(c + 1, r) & "="""",""""," & "IF(" & percentSw & "=1,IF(" & b.Addr(4, r) & "=0,0," & b.Addr(c + 2, r) & "/" & b.Addr(4, r) & ")," & b.Addr(c + 2, r) & "))")
            VELBENO_COM.Release(b.SetColumnName("_DATA_PLOT" & k, c + 3, n))
            WriteFormulaColumn(b, c + 7, n, Function(r) "=" & If(below < 0, "0", b.Addr(below, r)) & "+IF(" & b.Addr(c + 3, r) & "="""",0," & b.Addr(c + 3, r) & ")")
            VELBENO_COM.Release(b.SetColumnName("_DATA_CUM" & k, c + 7, n))
            WriteFormulaColumn(b, c + 4, n, Function(r) "=IF(OR(" & b.Addr(c + 3, r) & "=""""," & b.Addr(c + 3, r) & "=0),NA()," & b.Addr(c + 7, r) & "-" & b.Addr(c + 3, r) & "/2)")
            VELBENO_COM.Release(b.SetColumnName("_DATA_LAB_POS" & k, c + 4, n))
            ' The layer's label switch (+6, first row, _DATA_LAB_SWITCHK, the Labels pane's view mode) picks the labels shown.
            If Not b.HasName("_DATA_LAB_SWITCH" & k) Then b.Cell(c + 6, 1).Value = 1 : VELBENO_COM.Release(b.SetCellName("_DATA_LAB_SWITCH" & k, c + 6, 1))
            WriteFormulaColumn(b, c + 5, n, Function(r) "=IF(ISNA(" & b.Addr(c + 4, r) & "),NA()," & ChooseLabelFormula(b.Addr(c + 1, r), b.Addr(c + 6, 1), b.Addr(c + 1, 1) & ":" & b.Addr(c + 1, n), b.Addr(c + 1, 1) & ":" & b.Addr(c + 1, r)).Substring(1) & ")")
            VELBENO_COM.Release(b.SetColumnName("_DATA_LAB_VAL" & k, c + 5, n))
            previousTop = c + 7
        Next

        ' Totals above the stacks.
        WriteFormulaColumn(b, 5, n, Function(r) "=IF(" & b.Addr(80, 1) & "=1," & b.Addr(4, r) & ",NA())")
        VELBENO_COM.Release(b.SetColumnName("_TOPVALS", 5, n))
        WriteFormulaColumn(b, 6, n, Function(r) "=IF(ISNA(" & b.Addr(5, r) & "),NA()," & b.Addr(previousTop, r) & ")")
        VELBENO_COM.Release(b.SetColumnName("_TOPVALS_POS", 6, n))

        ' Layer names beside the first (switch 1) or last (switch 2) stack, in its segments.
        Dim firstLast As String = "IF(" & b.Addr(82, 1) & "=1,1," & n & ")"
        For k As Integer = 1 To 8
            Dim c As Integer = StackedLayerColumn(k)
            Dim cell As Excel.Range = b.Cell(91, k)
            If present(k - 1) AndAlso b.HasName("_DATA_LABEL" & k) Then
                cell.Formula = "=IF(OR(" & b.Addr(83, 1) & "<>1," & b.Addr(90, k) & "=""""),NA(),IFERROR(INDEX(" & b.Addr(c + 4, 1) & ":" & b.Addr(c + 4, n) & "," & firstLast & "),NA()))"
            Else
                cell.Formula = "=NA()"
            End If
            VELBENO_COM.Release(cell)
        Next
        VELBENO_COM.Release(b.SetColumnName("_LAYLAB_POS", 91, 8))
        WriteFormulaColumn(b, 92, 8, Function(r) "=" & firstLast)
        VELBENO_COM.Release(b.SetColumnName("_LAYLAB_X", 92, 8))

        ' The 100 % line from 0.5 to n + 0.5, and its marker on the first or last stack.
        WriteValueColumn(b, 93, 2, Function(r) If(r = 1, 0.5, n + 0.5))
        VELBENO_COM.Release(b.SetColumnName("_TOP100LINE_X", 93, 2))
        WriteFormulaColumn(b, 94, 2, Function(r) "=IF(" & b.Addr(84, 1) & "=1,1,NA())")
        VELBENO_COM.Release(b.SetColumnName("_TOP100LINE_Y", 94, 2))
        WriteValueColumn(b, 95, 2, Function(r) If(r = 1, 1.0, CDbl(n)))
        VELBENO_COM.Release(b.SetColumnName("_TOP100MARK_X", 95, 2))
        WriteFormulaColumn(b, 96, 2, Function(r) "=IF(" & b.Addr(If(r = 1, 85, 86), 1) & "=1,1,NA())")
        VELBENO_COM.Release(b.SetColumnName("_TOP100MARK_Y", 96, 2))
        WriteFormulaColumn(b, 97, 2, Function(r) "=IF(" & b.Addr(87, 1) & "=1," & b.Addr(4, If(r = 1, 1, n)) & ","""")")
        VELBENO_COM.Release(b.SetColumnName("_TOP100MARK_LAB", 97, 2))

        WriteScaleCells(b, 98, New List(Of String) From {b.Addr(previousTop, 1) & ":" & b.Addr(previousTop, n)})
    End Sub

End Class
