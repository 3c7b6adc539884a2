Imports System.Reflection
Imports System.Runtime.InteropServices.Marshal
Imports System.Windows.Forms.Form
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Office.Interop.PowerPoint.PpChangeCase
Imports Microsoft.Office.Interop.PowerPoint.PpEntryEffect
Imports Microsoft.Office.Interop.PowerPoint.PpParagraphAlignment
Imports Microsoft.Office.Interop.PowerPoint.PpUpdateOption
Imports PelreZo.NLog

Partial Public Class VELBENO_ChartsMisc
Partial Public Class VELBENO_Resize
#Region "Reset to Default"
    ''' <summary>
    ''' Resets the selected chart, or every chart in a selected shape range, to a size derived from
    ''' its category count. The derived count is rounded down and multiplied by a per-category
    ''' factor. The cross dimension is set to the fixed ChtHeight value.
    ''' </summary>
    Public Shared Sub Resize_To_Default()
        ' The four sizes are read from VELBENO_Language once per call, before any selection check.
        ' The single-chart path and the multi-chart path below both use them, so every chart
        ' handled in one call is sized with the same factors.
        Dim Default_Cht_Height, Layouts_Width, Layouts_Page_Width, Layouts_Margin_Width As Double
        ' ChtSizeFront is the per-category step for every chart kind except in the branches of
        ' COLUMN, BAR and WATERFALLVER where the character after "#" is not 1. For example, a
        ' factor of 20 and 12 categories give a size of 240.
        Layouts_Width = VELBENO_Language.ChtSizeFront 'Breitenfaktor in die Breite
        ' ChtSizeBack replaces ChtSizeFront only for COLUMN, BAR and WATERFALLVER, and only when
        ' the character after "#" is not 1. All other chart kinds never read it.
        Layouts_Margin_Width = VELBENO_Language.ChtSizeBack 'Breitenfaktor in die Breite für Verzeichnisliste
        ' ChtHeight also serves as the fixed width of the vertical chart kinds below.
        Default_Cht_Height = VELBENO_Language.ChtHeight 'Höhe
        ' The selection, the active chart and WorksheetFunction.RoundDown are all reached through
        ' this Excel instance. RoundDown turns each derived count into whole categories, or into
        ' tenths for one vertical kind.
        Dim Application As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp
        ' cSelect is declared without a type, so it is an Object whose members, such as ShapeRange
        ' further down, are bound at run time. TypeName reads the COM class name of whatever the
        ' selection is.
        Dim cSelect = Nothing
        ' Every COM reference is declared outside the Try and starts as Nothing, so the Finally
        ' block can refer to each of them wherever the method stops.
        Dim plotAREA As Microsoft.Office.Interop.Excel.PlotArea = Nothing
        Dim chtAREA As Microsoft.Office.Interop.Excel.ChartArea = Nothing
        Dim SHAPES As Microsoft.Office.Interop.Excel.Shapes = Nothing
        Dim SHAPE As Microsoft.Office.Interop.Excel.Shape = Nothing
        Dim chtCHART As Microsoft.Office.Interop.Excel.Chart = Nothing
        ' Each counting branch walks SeriesColl by index from 1 to Count. It fetches each series
        ' into sereach and that series' whole point collection into points.
        Dim SeriesColl As Microsoft.Office.Interop.Excel.SeriesCollection = Nothing
        Dim sereach As Microsoft.Office.Interop.Excel.Series = Nothing
        Dim points As Microsoft.Office.Interop.Excel.Points = Nothing
        ' cht is the ChartObject that holds the chart on the sheet. Its Width or Height receives
        ' the fixed ChtHeight value, while chtAREA receives the size derived from the count.
        Dim cht As Microsoft.Office.Interop.Excel.ChartObject = Nothing
        ' ShapeRange is set only on the multi-chart path. Both of that path's passes read it, so
        ' it is released in the Finally block and nowhere else.
        Dim ShapeRange As Microsoft.Office.Interop.Excel.ShapeRange = Nothing
        ' shp has no declared type, so shp.Type and shp.Chart on each selected shape are resolved
        ' at run time.
        Dim shp = Nothing
        Try
            ' Protected sheets end the command here without a message from this method.
            If VELBENO_CalculationSheet.CheckIfSelectedSheetsAreProtected = True Then Exit Sub
            ' Screen updating is switched on here and is not changed again anywhere in this
            ' method, so it stays on while the charts are resized.
            Application.ScreenUpdating = True
            ' The selection is read only once. The single-chart test inspects its type name, and
            ' the multi-chart path asks it for a ShapeRange.
            cSelect = Application.Selection
            ' labelinclude and datalabels are declared at method level, above both paths. The
            ' single-chart path sets them for one chart at most. The multi-chart path clears them
            ' again for every chart it sizes.
            Dim labelinclude As Boolean = False
            Dim datalabels As Boolean = False

            ' With an activated chart, only that chart is handled. Otherwise the current selection
            ' is read as a shape range and may hold several charts.
            If Application.ActiveChart Is Nothing = False Then
                ' Any other chart element, such as a series or an axis, leads to the "not selected
                ' chart" message.
                If TypeName(cSelect) = "ChartArea" Or TypeName(cSelect) = "PlotArea" Then
                    If TypeName(cSelect) = "ChartArea" Then
                        ' The chart area comes straight from the selection here, while the
                        ' plot-area branch has to fetch it from the chart.
                        chtAREA = cSelect
                        ' The Parent of a chart area is the Chart that owns it. This gives access
                        ' to the series and inner shapes read below.
                        chtCHART = chtAREA.Parent
                    Else
                        plotAREA = cSelect
                        chtCHART = plotAREA.Parent
                        ' A plot-area selection is mapped to the chart area, so both selections
                        ' size the same object.
                        chtAREA = chtCHART.ChartArea
                    End If
                    ' Inner shapes are objects placed inside the chart itself, not shapes on the
                    ' sheet. Only the first one is read, and its name carries the chart kind and
                    ' the factor digit.
                    SHAPES = chtCHART.Shapes
                    ' The next step reads cht from the chart's Parent. For a chart embedded on a
                    ' sheet this is a ChartObject. For a chart sheet the conversion to ChartObject
                    ' fails, and the outer handler logs the error.
                    SeriesColl = chtCHART.SeriesCollection
                    ' The parent ChartObject receives the fixed cross dimension, while the chart
                    ' area receives the derived one.
                    cht = chtCHART.Parent
                    ' err gathers both failure cases, a missing prefix and an exception from
                    ' Item(1) or Name, so the method leaves from one place after the Try.
                    Dim err As Boolean = False
                    Try
                        ' A chart without inner shapes throws on Item(1) and gets the same message
                        ' as a chart whose first shape lacks the prefix.
                        SHAPE = SHAPES.Item(1)
                        ' String.Contains is an ordinal, case-sensitive test. PrefixCht must
                        ' therefore appear in exactly that casing, but it may stand anywhere in
                        ' the name, not only at its start.
                        If SHAPE.Name.Contains(VELBENO_Language.PrefixCht) = False Then
                            ' The message is shown once, and the method then leaves without
                            ' touching the chart's size.
                            MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                            err = True
                        End If
                    Catch ex As Exception
                        MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                        err = True
                    End Try
                    ' Exit Sub inside the Try still runs the Finally block, so the references
                    ' taken so far are released.
                    If err Then Exit Sub
                    Dim text = SHAPE.Name

                    Dim typeLength, secondUnderscorePos, hashPos As Integer
                    Dim sName, geklammert As String
                    ' The chart kind is read from the first inner shape's name. hashPos holds
                    ' the 0-based position of "#", and secondUnderscorePos holds the position of the second
                    ' "_". sName is the text between them. For "A_B_COLUMN#1": "#" is at 10 and
                    ' the second "_" at 3. The length is 10 - 3 - 1 = 6, and Mid from 1-based
                    ' position 5 gives "COLUMN".
                    hashPos = SHAPE.Name.IndexOf("#")
                    ' A name with fewer than two underscores or no "#" gives -1 from IndexOf. It
                    ' then yields a start or length that Mid rejects, and the outer handler logs
                    ' the error.
                    secondUnderscorePos = SHAPE.Name.IndexOf("_", SHAPE.Name.IndexOf("_") + 1)
                    ' When "#" comes before the second "_", as in "A#1_B_C" (hashPos 1,
                    ' secondUnderscorePos 5), typeLength is -5. Mid then raises an error, which is
                    ' logged, and the chart keeps its size.
                    typeLength = hashPos - secondUnderscorePos - 1
                    ' Mid counts from 1 while IndexOf counts from 0. Adding 2 turns the 0-based
                    ' position of the underscore into the 1-based position of the character after
                    ' it.
                    sName = Mid(SHAPE.Name, secondUnderscorePos + 2, typeLength)
                    ' geklammert is the single character right after "#". For "A_B_COLUMN#1", Left
                    ' keeps 12 characters and Right keeps "1".
                    geklammert = Strings.Right(Strings.Left(SHAPE.Name, hashPos + 2), 1)
                    ' None of these has an initializer, so on this path contentsize starts at 0.
                    ' It changes only through the maxima taken in the counting loops and the fixed
                    ' additions or subtractions after them.
                    Dim count, contentsize, contentsize_page, value As Double
                    ' withROW marks a series named with ".5 LAB" and feeds the stacked-chart
                    ' additions. withX_Connection marks a LAB_FREE series in the horizontal
                    ' waterfall kinds.
                    Dim withBAR, withROW, withFOOTNOTE, withX_Connection As Boolean
                    withBAR = False
                    withROW = False
                    withFOOTNOTE = False
                    withX_Connection = False

                    ' This first Select only derives contentsize from the series, and the second
                    ' Select below turns it into a size. A name that no Case matches leaves
                    ' contentsize at 0.
                    Select Case sName
                        Case "COLUMN", "VARIANCEHORABS"
                            ' contentsize ends as the largest of all point counts, category counts
                            ' and numeric LAB_FREE positions over all series.
                            For i As Integer = 1 To SeriesColl.Count
                                sereach = SeriesColl.Item(i)
                                ' Passing Missing.Value for the optional index returns the whole
                                ' Points collection of the series rather than a single point.
                                points = sereach.Points(Missing.Value)
                                ' points.Count is converted to Double here. With 10 points and an
                                ' XValues UBound of 12, this series raises contentsize to 12.
                                count = points.Count
                                If count > contentsize Then contentsize = count
                                Try
                                    ' The larger of the point count and the UBound of XValues
                                    ' wins. The Try covers series whose XValues cannot be read.
                                    count = UBound(sereach.XValues)
                                    If count > contentsize Then contentsize = count
                                Catch ex As Exception

                                End Try
                                ' A LAB_FREE series stores label positions as its x-values. A
                                ' position beyond the last category widens the chart so that the
                                ' label still fits.
                                If sereach.Formula.Contains("LAB_FREE") Then
                                    ' The Try covers the whole scan, so the first failure ends
                                    ' this series' LAB_FREE scan. Values already compared still
                                    ' count.
                                    Try
                                        ' Bounds are taken from the array itself, so the loop does
                                        ' not depend on its lower bound.
                                        For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                            ' value is a Double. A non-numeric entry fails the
                                            ' conversion and the Catch ends this series' scan at
                                            ' that entry.
                                            value = sereach.XValues(index)
                                            ' A label position of 13.4 against 12 categories
                                            ' raises contentsize to 13.4. The second Select later
                                            ' rounds this down to 13 categories.
                                            If IsNumeric(value) And value > contentsize Then contentsize = value
                                        Next
                                    Catch ex As Exception
                                    End Try
                                End If
                                ' Only the variables are cleared here. Whatever the two variables
                                ' still hold when the method ends is handed to VELBENO_COM.Release
                                ' in the Finally block.
                                points = Nothing
                                sereach = Nothing
                            Next

                            ' VARIANCEHORABS counts one category more than it shows, so one is
                            ' taken off before sizing.
                            If sName = "VARIANCEHORABS" Then
                                ' For example, 9 counted positions become 8 categories, and with a
                                ' factor of 20 the chart area becomes 160 wide.
                                contentsize = contentsize - 1
                            End If
                        ' BAR and VARIANCEVERABS are vertical kinds, so their count later goes
                        ' into the chart area's height rather than its width.
                        Case "BAR", "VARIANCEVERABS"
                            For i As Integer = 1 To SeriesColl.Count
                                sereach = SeriesColl.Item(i)
                                points = sereach.Points(Missing.Value)
                                If sereach.Name.Contains(".5 LAB") Then withROW = True
                                ' Series whose formula mentions VAL, SCALE or LAB_POS are helper
                                ' series. They are left out of the count so they cannot enlarge
                                ' the chart. The ".5 LAB" check above still runs for them.
                                If sereach.Formula.Contains("VAL") = False AndAlso sereach.Formula.Contains("SCALE") = False AndAlso sereach.Formula.Contains("LAB_POS") = False Then
                                    count = points.Count
                                    If count > contentsize Then contentsize = count
                                    Try
                                        count = UBound(sereach.XValues)
                                        If count > contentsize Then contentsize = count
                                    Catch ex As Exception

                                    End Try
                                    ' In these vertical charts the LAB_FREE positions are read
                                    ' from Values instead of XValues, because the category
                                    ' direction is vertical.
                                    If sereach.Formula.Contains("LAB_FREE") Then
                                        Try
                                            ' Values is late bound on the series, so the two
                                            ' bounds and each entry are fetched from the series
                                            ' through separate property reads.
                                            For index As Integer = LBound(sereach.Values) To UBound(sereach.Values)
                                                value = sereach.Values(index)
                                                If IsNumeric(value) And value > contentsize Then contentsize = value
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    ' These two lines sit inside the If. For a series removed by
                                    ' the filter, the variables stay set until the next pass
                                    ' assigns them again.
                                    points = Nothing
                                    sereach = Nothing
                                End If
                            Next
                            ' VARIANCEVERABS counts one category more than it shows, so one is
                            ' taken off before sizing.
                            If sName = "VARIANCEVERABS" Then
                                ' For example, 6 counted rows become 5, and the chart area's
                                ' height is then 5 times the factor.
                                contentsize = contentsize - 1
                            End If
                        ' LINE counts in the same way as COLUMN but has no extra category to take
                        ' off.
                        Case "LINE"
                            For i As Integer = 1 To SeriesColl.Count
                                sereach = SeriesColl.Item(i)
                                points = sereach.Points(Missing.Value)
                                count = points.Count
                                If count > contentsize Then contentsize = count
                                Try
                                    count = UBound(sereach.XValues)
                                    If count > contentsize Then contentsize = count
                                Catch ex As Exception

                                End Try
                                ' As in COLUMN, LAB_FREE positions are read from XValues, because
                                ' the categories of this chart run horizontally.
                                If sereach.Formula.Contains("LAB_FREE") Then
                                    Try
                                        For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                            value = sereach.XValues(index)
                                            If IsNumeric(value) And value > contentsize Then contentsize = value
                                        Next
                                    Catch ex As Exception
                                    End Try
                                End If
                                points = Nothing
                                sereach = Nothing
                            Next
                        ' STEP has no separate step for point counts. Apart from "Axis labels"
                        ' series, the largest x-value found sets its size.
                        Case "STEP"
                            For i As Integer = 1 To SeriesColl.Count
                                sereach = SeriesColl.Item(i)
                                points = sereach.Points(Missing.Value)
                                Try
                                    ' The loop runs over every index, even for an "Axis labels"
                                    ' series, so that series' point count is compared once per
                                    ' x-value with the same result each time.
                                    For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                        ' The per-index Try lets one unreadable or non-numeric
                                        ' entry skip only itself, while the outer Try covers
                                        ' series whose XValues cannot be read at all.
                                        Try
                                            ' An "Axis labels" series contributes its point count
                                            ' rather than its x-values.
                                            If sereach.Name.Contains("Axis labels") Then
                                                points = sereach.Points(Missing.Value)
                                                If points.Count > contentsize Then contentsize = points.Count
                                                points = Nothing
                                            ElseIf sereach.Name.Contains("Axis support") Then
                                                ' An "Axis support" series stores its positions
                                                ' scaled by ten. For example, an x-value of 85
                                                ' counts as 8.5, which RoundDown later turns into 8
                                                ' categories.
                                                value = sereach.XValues(index) / 10
                                            Else
                                                ' Plain series contribute their raw x-values, so a
                                                ' step chart whose last x-value is 14 is sized for
                                                ' 14 categories.
                                                value = sereach.XValues(index)
                                            End If
                                            ' In the "Axis labels" branch value is not reassigned,
                                            ' so this test compares the last value read once more.
                                            If IsNumeric(value) AndAlso value > contentsize Then contentsize = value
                                        Catch ex As Exception
                                        End Try
                                    Next
                                Catch ex As Exception
                                End Try
                                ' For a LAB_FREE series the x-values are read again here, without
                                ' the division by ten that the "Axis support" branch applies
                                ' above.
                                If sereach.Formula.Contains("LAB_FREE") Then
                                    Try
                                        For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                            value = sereach.XValues(index)
                                            If IsNumeric(value) And value > contentsize Then contentsize = value
                                        Next
                                    Catch ex As Exception
                                    End Try
                                End If
                                points = Nothing
                                sereach = Nothing
                            Next
                        ' These area kinds take no point counts at all. Only the UBound of the
                        ' series named with "X axis" matters.
                        Case "VARIANCEAREAZERO", "VARIANCEAREAINPUT"
                            For i As Integer = 1 To SeriesColl.Count
                                sereach = SeriesColl.Item(i)
                                points = sereach.Points(Missing.Value)
                                Try
                                    ' Only the series named "X axis" defines the size. Its UBound
                                    ' of XValues gives the number of category positions.
                                    If sereach.Name.Contains("X axis") Then
                                        value = UBound(sereach.XValues)
                                        ' If several series have "X axis" in their names, the
                                        ' largest UBound among them wins.
                                        If value > contentsize Then contentsize = value
                                    End If
                                Catch ex As Exception

                                End Try
                                points = Nothing
                                sereach = Nothing
                            Next
                            ' The "X axis" series carries extra positions beyond the shown
                            ' categories: one for VARIANCEAREAZERO and two for VARIANCEAREAINPUT.
                            If sName = "VARIANCEAREAZERO" Then
                                contentsize = contentsize - 1
                            Else
                                ' For example, an "X axis" series with UBound 14 gives 13
                                ' categories for VARIANCEAREAZERO and 12 for VARIANCEAREAINPUT.
                                ' Without such a series the count drops below zero (0 - 2 = -2),
                                ' and any error Excel raises for the resulting negative size goes
                                ' to the outer handler.
                                contentsize = contentsize - 2
                            End If
                        ' In this branch only series whose names contain "Axis" count, and they
                        ' count only through their point count.
                        Case "VARIANCEHORREL"
                            For i As Integer = 1 To SeriesColl.Count
                                sereach = SeriesColl.Item(i)
                                points = sereach.Points(Missing.Value)
                                Try
                                    ' The index loop only provides repetition. If a series'
                                    ' XValues cannot be read, the Catch skips that series, so even
                                    ' an "Axis" series then adds nothing.
                                    For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                        ' Only series with "Axis" in the name contribute, using
                                        ' their point count. The count is the same on every pass
                                        ' of the index loop.
                                        If sereach.Name.Contains("Axis") Then
                                            points = sereach.Points(Missing.Value)
                                            If points.Count > contentsize Then contentsize = points.Count
                                            points = Nothing
                                        End If
                                        If IsNumeric(value) AndAlso value > contentsize Then contentsize = value
                                    Next
                                Catch ex As Exception
                                End Try
                                points = Nothing
                                sereach = Nothing
                            Next
                            ' One position of the axis series is taken off the derived count.
                            contentsize = contentsize - 1
                        ' VARIANCEVERREL works like VARIANCEHORREL but takes its loop bounds from
                        ' Values, because its categories run vertically.
                        Case "VARIANCEVERREL"
                            For i As Integer = 1 To SeriesColl.Count
                                sereach = SeriesColl.Item(i)
                                points = sereach.Points(Missing.Value)
                                Try
                                    ' As in the horizontal variant, an unreadable Values array
                                    ' makes the Catch skip the series, including its point count.
                                    For index As Integer = LBound(sereach.Values) To UBound(sereach.Values)
                                        If sereach.Name.Contains("Axis") Then
                                            points = sereach.Points(Missing.Value)
                                            If points.Count > contentsize Then contentsize = points.Count
                                            points = Nothing
                                        End If
                                        If IsNumeric(value) AndAlso value > contentsize Then contentsize = value
                                    Next
                                Catch ex As Exception
                                End Try
                                points = Nothing
                                sereach = Nothing
                            Next
                            ' As for VARIANCEHORREL, one position of the axis series is taken off.
                            contentsize = contentsize - 1
                        ' The horizontal waterfall kinds count in the same way as COLUMN. They
                        ' also record whether any LAB_FREE series exists.
                        Case "WATERFALLHOR", "VARIANCEWATHOR"
                            For i As Integer = 1 To SeriesColl.Count
                                sereach = SeriesColl.Item(i)
                                points = sereach.Points(Missing.Value)
                                count = points.Count
                                If count > contentsize Then contentsize = count
                                Try
                                    count = UBound(sereach.XValues)
                                    If count > contentsize Then contentsize = count
                                Catch ex As Exception

                                End Try
                                If sereach.Formula.Contains("LAB_FREE") Then
                                    Try
                                        ' The flag is set before the scan, so a LAB_FREE series
                                        ' marks the chart even when reading its x-values fails.
                                        withX_Connection = True
                                        For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                            value = sereach.XValues(index)
                                            If IsNumeric(value) And value > contentsize Then contentsize = value
                                        Next
                                    Catch ex As Exception
                                    End Try
                                End If
                                points = Nothing
                                sereach = Nothing
                            Next
                            ' The extra category of VARIANCEWATHOR is taken off only when no
                            ' LAB_FREE series exists. With free labels, their positions already
                            ' set the size.
                            If sName = "VARIANCEWATHOR" And withX_Connection = False Then
                                ' For example, 11 counted positions without free labels give 10
                                ' categories. With a LAB_FREE series the count stays at 11.
                                contentsize = contentsize - 1
                            End If
                        ' The vertical waterfall kinds take nothing off here. VARIANCEWATVER
                        ' subtracts in the second Select instead, by an amount that labelinclude
                        ' decides.
                        Case "WATERFALLVER", "VARIANCEWATVER"
                            For i As Integer = 1 To SeriesColl.Count
                                sereach = SeriesColl.Item(i)
                                points = sereach.Points(Missing.Value)
                                ' labelinclude only changes the result for VARIANCEWATVER, where
                                ' it keeps a half category. WATERFALLVER ignores it.
                                If sereach.Name.Contains(".5 LAB") Then labelinclude = True
                                ' Waterfall helper series (VAL, LABWART, YVALS, CONNECT, SCALE)
                                ' are left out of the count. The ".5 LAB" check above still sees
                                ' every series.
                                If sereach.Formula.Contains("VAL") = False AndAlso sereach.Formula.Contains("LABWART") = False AndAlso sereach.Formula.Contains("YVALS") = False AndAlso sereach.Formula.Contains("CONNECT") = False AndAlso sereach.Formula.Contains("SCALE") = False Then
                                    count = points.Count
                                    If count > contentsize Then contentsize = count
                                    Try
                                        count = UBound(sereach.XValues)
                                        If count > contentsize Then contentsize = count
                                    Catch ex As Exception

                                    End Try
                                    ' LAB_FREE positions come from Values, as in BAR, because
                                    ' these charts run vertically.
                                    If sereach.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For index As Integer = LBound(sereach.Values) To UBound(sereach.Values)
                                                value = sereach.Values(index)
                                                If IsNumeric(value) And value > contentsize Then contentsize = value
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points = Nothing
                                    sereach = Nothing
                                End If
                            Next
                        ' FOOTHOR follows the LINE rule: point counts, XValues bounds and LAB_FREE
                        ' positions, with nothing added or taken off.
                        Case "FOOTHOR"
                            For i As Integer = 1 To SeriesColl.Count
                                sereach = SeriesColl.Item(i)
                                points = sereach.Points(Missing.Value)
                                count = points.Count
                                If count > contentsize Then contentsize = count
                                Try
                                    count = UBound(sereach.XValues)
                                    If count > contentsize Then contentsize = count
                                Catch ex As Exception

                                End Try
                                If sereach.Formula.Contains("LAB_FREE") Then
                                    Try
                                        For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                            value = sereach.XValues(index)
                                            If IsNumeric(value) And value > contentsize Then contentsize = value
                                        Next
                                    Catch ex As Exception
                                    End Try
                                End If
                                points = Nothing
                                sereach = Nothing
                            Next
                        ' FOOTVER uses the BAR helper filter but reads no LAB_FREE positions, so
                        ' free labels cannot enlarge it.
                        Case "FOOTVER"
                            For i As Integer = 1 To SeriesColl.Count
                                sereach = SeriesColl.Item(i)
                                points = sereach.Points(Missing.Value)
                                If sereach.Name.Contains(".5 LAB") Then withROW = True
                                If sereach.Formula.Contains("VAL") = False AndAlso sereach.Formula.Contains("SCALE") = False AndAlso sereach.Formula.Contains("LAB_POS") = False Then
                                    count = points.Count
                                    If count > contentsize Then contentsize = count
                                    Try
                                        count = UBound(sereach.XValues)
                                        If count > contentsize Then contentsize = count
                                    Catch ex As Exception

                                    End Try
                                    points = Nothing
                                    sereach = Nothing
                                End If
                            Next
                        ' TORNADO counts exactly as FOOTVER does. Helper series are skipped, and
                        ' only point counts and XValues bounds matter.
                        Case "TORNADO"
                            For i As Integer = 1 To SeriesColl.Count
                                sereach = SeriesColl.Item(i)
                                points = sereach.Points(Missing.Value)
                                If sereach.Name.Contains(".5 LAB") Then withROW = True
                                If sereach.Formula.Contains("VAL") = False AndAlso sereach.Formula.Contains("SCALE") = False AndAlso sereach.Formula.Contains("LAB_POS") = False Then
                                    count = points.Count
                                    If count > contentsize Then contentsize = count
                                    Try
                                        count = UBound(sereach.XValues)
                                        If count > contentsize Then contentsize = count
                                    Catch ex As Exception

                                    End Try
                                    points = Nothing
                                    sereach = Nothing
                                End If
                            Next
                        ' Unlike the vertical stacked kind, this branch has no helper filter, so
                        ' every series adds its counts, including those whose formula holds
                        ' LAB_POS.
                        Case "STACKEDHORSTD"
                            ' withROW is cleared here so that only a ".5 LAB" series of this chart
                            ' adds the third category.
                            withROW = False
                            For i As Integer = 1 To SeriesColl.Count
                                sereach = SeriesColl.Item(i)
                                points = sereach.Points(Missing.Value)
                                If sereach.Name.Contains(".5 LAB") Then withROW = True
                                ' Both markers must be present in the same series formula to count
                                ' as laid-out data labels.
                                If sereach.Formula.Contains("_DATA_LABEL") AndAlso sereach.Formula.Contains("_LAYLAB_POS") Then datalabels = True
                                count = points.Count
                                If count > contentsize Then contentsize = count
                                Try
                                    count = UBound(sereach.XValues)
                                    If count > contentsize Then contentsize = count
                                Catch ex As Exception

                                End Try
                                If sereach.Formula.Contains("LAB_FREE") Then
                                    Try
                                        For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                            value = sereach.XValues(index)
                                            If IsNumeric(value) And value > contentsize Then contentsize = value
                                        Next
                                    Catch ex As Exception
                                    End Try
                                End If
                                points = Nothing
                                sereach = Nothing
                            Next
                            ' With data labels laid out by a LAB_POS series, extra room is
                            ' reserved: 3 categories when a ".5 LAB" row series exists, otherwise
                            ' 2. For example, 5 categories with both give 8 times the factor.
                            If datalabels Then
                                If withROW Then
                                    contentsize = contentsize + 3
                                Else
                                    contentsize = contentsize + 2
                                End If
                            End If
                        ' STACKEDVERSTD applies the helper filter, but the ".5 LAB" and data-label
                        ' tests run before it. A formula that holds "_LAYLAB_POS" also contains
                        ' "LAB_POS", so such a series can set datalabels while it is left out of
                        ' the count.
                        Case "STACKEDVERSTD"
                            withROW = False
                            For i As Integer = 1 To SeriesColl.Count
                                sereach = SeriesColl.Item(i)
                                points = sereach.Points(Missing.Value)
                                If sereach.Name.Contains(".5 LAB") Then withROW = True
                                If sereach.Formula.Contains("_DATA_LABEL") AndAlso sereach.Formula.Contains("_LAYLAB_POS") Then datalabels = True
                                ' As in FOOTVER and TORNADO, this branch reads no LAB_FREE
                                ' positions.
                                If sereach.Formula.Contains("VAL") = False AndAlso sereach.Formula.Contains("SCALE") = False AndAlso sereach.Formula.Contains("LAB_POS") = False Then
                                    count = points.Count
                                    If count > contentsize Then contentsize = count
                                    Try
                                        count = UBound(sereach.XValues)
                                        If count > contentsize Then contentsize = count
                                    Catch ex As Exception

                                    End Try
                                    points = Nothing
                                    sereach = Nothing
                                End If
                            Next
                            ' Same extra room as the horizontal stacked chart: +3 with a ".5 LAB"
                            ' row series, +2 without.
                            If datalabels Then
                                ' For example, 4 counted rows with data labels give 7 when a ".5
                                ' LAB" series exists and 6 when it does not.
                                If withROW Then contentsize = contentsize + 3 Else contentsize = contentsize + 2
                            End If

                    End Select
                    ' This second Select chooses the direction. Horizontal kinds write
                    ' chtAREA.Width and cht.Height, and vertical kinds write chtAREA.Height and
                    ' cht.Width.
                    Select Case sName
                        Case "COLUMN"
                            ' geklammert is compared numerically with 1. A "1" after "#" selects
                            ' ChtSizeFront as the per-category factor, and any other digit selects
                            ' ChtSizeBack.
                            If geklammert = 1 Then
                                ' RoundDown to 0 digits drops any fraction coming from LAB_FREE
                                ' positions. For example, 12.7 gives 12 categories, which with a
                                ' factor of 20 would be 240.
                                chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                                ' Horizontal kinds size the chart area's width from the count, and
                                ' the chart object gets the fixed default height.
                                cht.Height = Default_Cht_Height
                            Else
                                ' With any other digit after "#", as in "A_B_COLUMN#2", the same
                                ' 12 categories are multiplied by ChtSizeBack instead.
                                chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Margin_Width
                                cht.Height = Default_Cht_Height
                            End If
                        ' These variance kinds use ChtSizeFront whatever follows "#".
                        Case "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT"
                            chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                            cht.Height = Default_Cht_Height
                        Case "BAR"
                            ' geklammert is a string, and the comparison with 1 converts it to a
                            ' number. A non-numeric character raises an error that the outer
                            ' handler logs, and the chart keeps its size. This includes "#"
                            ' itself, which geklammert holds when "#" ends the name.
                            If geklammert = 1 Then
                                chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                                ' Vertical kinds size the chart area's height from the count, and
                                ' ChtHeight is used as the chart object's width.
                                cht.Width = Default_Cht_Height
                            Else
                                ' For a vertical example, 8 rows with a factor of 15 give a
                                ' chart-area height of 120, and the chart object's width becomes
                                ' ChtHeight.
                                chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Margin_Width
                                cht.Width = Default_Cht_Height
                            End If
                        ' Like the horizontal variance kinds, these ignore the digit after "#".
                        Case "VARIANCEVERABS", "VARIANCEVERREL"
                            chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                            cht.Width = Default_Cht_Height
                        ' WATERFALLVER is the only waterfall kind whose factor depends on the
                        ' digit after "#".
                        Case "WATERFALLVER"
                            If geklammert = 1 Then
                                chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                                cht.Width = Default_Cht_Height
                            Else
                                chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Margin_Width
                                cht.Width = Default_Cht_Height
                            End If
                        Case "VARIANCEWATVER"
                            ' labelinclude is true when any series had ".5 LAB" in its name,
                            ' whether or not the helper filter counted it. A fractional count
                            ' keeps one decimal here: 7.25 gives RoundDown(6.75, 1) = 6.7 factors.
                            If labelinclude Then
                                ' The label row adds half a category. RoundDown to one decimal
                                ' keeps that half: a count of 7 gives 6.5 times the factor.
                                ' Without the label row, RoundDown(7 - 1, 0) gives 6.
                                chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize - 0.5, 1) * Layouts_Width
                            Else
                                chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize - 1, 0) * Layouts_Width
                            End If
                            ' Both branches share the fixed width of the chart object.
                            cht.Width = Default_Cht_Height
                        ' LINE, STEP, WATERFALLHOR, VARIANCEWATHOR, FOOTHOR and STACKEDHORSTD all
                        ' take the horizontal rule with ChtSizeFront. They differ only in how the
                        ' count was derived above.
                        Case "LINE"
                            chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                            cht.Height = Default_Cht_Height
                        Case "STEP"
                            ' A STEP count of 8.5 from an "Axis support" series becomes 8 here.
                            ' With a factor of 20, the chart area is then 160 wide.
                            chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                            cht.Height = Default_Cht_Height
                        Case "WATERFALLHOR"
                            chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                            cht.Height = Default_Cht_Height
                        Case "VARIANCEWATHOR"
                            ' contentsize already reflects the category removed above, or the
                            ' count kept for free labels.
                            chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                            cht.Height = Default_Cht_Height
                        Case "FOOTHOR"
                            chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                            cht.Height = Default_Cht_Height
                        Case "FOOTVER"
                            ' FOOTVER, TORNADO and STACKEDVERSTD take the vertical rule with
                            ' ChtSizeFront and never use ChtSizeBack.
                            chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                            cht.Width = Default_Cht_Height
                        Case "TORNADO"
                            chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                            cht.Width = Default_Cht_Height
                        Case "STACKEDHORSTD"
                            ' For example, 6 categories plus 2 from the data-label rule give
                            ' RoundDown(8, 0) * 25 = 200 as the width.
                            chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                            cht.Height = Default_Cht_Height
                        Case "STACKEDVERSTD"
                            chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                            cht.Width = Default_Cht_Height
                        ' Any sName not listed above is treated as horizontal. No counting branch
                        ' ran for it, so contentsize is still 0 here.
                        Case Else
                            ' With contentsize at 0, the requested width is 0 times the factor.
                            chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize, 0) * Layouts_Width
                            cht.Height = Default_Cht_Height
                    End Select
                Else
                    ' This message covers any selection inside an activated chart other than its
                    ' chart area or plot area, such as a single data point or a title.
                    MsgBox(VELBENO_Language.MsgYouHaveNotSelectedChart, vbInformation, VELBENO_Language.MsgBoxTITLE)
                End If
            Else
                ' The selection is read late-bound. A selection without a ShapeRange member raises
                ' here and ends in the outer handler.
                ShapeRange = cSelect.ShapeRange
                ' This first pass only validates. Every shape must be a chart whose first inner
                ' shape name contains PrefixCht. The first failure shows a message and leaves the
                ' method, so nothing in the selection is resized.
                For i As Integer = 1 To ShapeRange.Count
                    ' ShapeRange.Item is 1-based, which matches the loop bounds.
                    shp = ShapeRange.Item(i)
                    ' Any shape that is not a chart stops the whole command with a message.
                    If (shp.Type = Microsoft.Office.Core.MsoShapeType.msoChart) Then
                        ' shp.Chart gives the chart inside the shape. The same inner-shape name
                        ' check as on the single-chart path follows.
                        chtCHART = shp.Chart
                        SHAPES = chtCHART.Shapes
                        Dim err As Boolean = False
                        Try
                            SHAPE = SHAPES.Item(1)
                            ' Only the first inner shape is examined. Names of any further inner
                            ' shapes are not checked.
                            If SHAPE.Name.Contains(VELBENO_Language.PrefixCht) = False Then
                                MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                                err = True
                            End If
                        Catch ex As Exception
                            MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, vbInformation, VELBENO_Language.MsgBoxTITLE)
                            err = True
                        End Try
                        ' One chart without the prefix stops the command for the whole selection.
                        If err Then Exit Sub
                    Else
                        ' The loop stops at the first shape that is not a chart, so later shapes
                        ' are not examined.
                        MsgBox(VELBENO_Language.MsgThereAreOtherObjectsThanVELBENO, vbInformation, VELBENO_Language.MsgBoxTITLE)
                        Exit Sub
                    End If
                    ' References are released on every pass because the second pass fetches each
                    ' shape again.
                    VELBENO_COM.Release(SHAPE)
                    VELBENO_COM.Release(SHAPES)
                    VELBENO_COM.Release(chtCHART)
                    VELBENO_COM.Release(shp)
                Next
                ' Resizing starts only after the first pass has accepted every shape. A selection
                ' mixing these charts with other objects is therefore left untouched as a whole.
                For i As Integer = 1 To ShapeRange.Count
                    ' The second pass fetches each shape again, because the first pass released
                    ' its references.
                    shp = ShapeRange.Item(i)
                    If (shp.Type = Microsoft.Office.Core.MsoShapeType.msoChart) Then
                        chtCHART = shp.Chart
                        SHAPES = chtCHART.Shapes
                        SeriesColl = chtCHART.SeriesCollection
                        ' On this path the chart area is always taken from the chart itself,
                        ' because no chart element is selected.
                        chtAREA = chtCHART.ChartArea
                        cht = chtCHART.Parent
                        ' Item(1) is not guarded here because the first pass already exited unless
                        ' every chart has a first shape with the prefix.
                        SHAPE = SHAPES.Item(1)
                        Dim text = SHAPE.Name

                        Dim typeLength, secondUnderscorePos, hashPos As Integer
                        Dim sName, geklammert As String
                        ' Same name parsing as the single-chart path: sName lies between the
                        ' second "_" and "#", and geklammert is the character after "#".
                        hashPos = SHAPE.Name.IndexOf("#")
                        secondUnderscorePos = SHAPE.Name.IndexOf("_", SHAPE.Name.IndexOf("_") + 1)
                        typeLength = hashPos - secondUnderscorePos - 1
                        sName = Mid(SHAPE.Name, secondUnderscorePos + 2, typeLength)
                        geklammert = Strings.Right(Strings.Left(SHAPE.Name, hashPos + 2), 1)
                        ' contentsize_page, not contentsize, collects the count on this path,
                        ' which is why the per-chart reset below covers it.
                        Dim count, contentsize, contentsize_page, value As Double
                        Dim withBAR, withROW, withFOOTNOTE, withX_Connection As Boolean
                        ' In VB a local declared inside a loop without an initializer keeps its
                        ' value from the previous pass. These resets, together with
                        ' contentsize_page, labelinclude, datalabels and value below, stop one
                        ' chart's count and flags from carrying into the next chart of the
                        ' selection. count is not reset, so it still starts with the previous
                        ' chart's last value.
                        withBAR = False
                        withROW = False
                        withFOOTNOTE = False
                        withX_Connection = False
                        contentsize_page = 0
                        labelinclude = False
                        datalabels = False
                        value = 0

                        ' The Case list and its counting rules match the single-chart Select case
                        ' for case, with contentsize_page in place of contentsize.
                        Select Case sName
                            Case "COLUMN", "VARIANCEHORABS"
                                For j As Integer = 1 To SeriesColl.Count
                                    sereach = SeriesColl.Item(j)
                                    points = sereach.Points(Missing.Value)
                                    count = points.Count
                                    ' Each chart starts from 0 because of the reset above, so a
                                    ' larger chart earlier in the selection does not raise this
                                    ' chart's count.
                                    If count > contentsize_page Then contentsize_page = count
                                    Try
                                        count = UBound(sereach.XValues)
                                        If count > contentsize_page Then contentsize_page = count
                                    Catch ex As Exception

                                    End Try
                                    If sereach.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                                value = sereach.XValues(index)
                                                If IsNumeric(value) And value > contentsize_page Then contentsize_page = value
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points = Nothing
                                    sereach = Nothing
                                Next

                                If sName = "VARIANCEHORABS" Then
                                    ' This subtraction happens once per chart, after all of that
                                    ' chart's series have been counted.
                                    contentsize_page = contentsize_page - 1
                                End If
                            Case "BAR", "VARIANCEVERABS"
                                For j As Integer = 1 To SeriesColl.Count
                                    sereach = SeriesColl.Item(j)
                                    points = sereach.Points(Missing.Value)
                                    If sereach.Name.Contains(".5 LAB") Then withROW = True
                                    If sereach.Formula.Contains("VAL") = False AndAlso sereach.Formula.Contains("SCALE") = False AndAlso sereach.Formula.Contains("LAB_POS") = False Then
                                        count = points.Count
                                        If count > contentsize_page Then contentsize_page = count
                                        Try
                                            count = UBound(sereach.XValues)
                                            If count > contentsize_page Then contentsize_page = count
                                        Catch ex As Exception

                                        End Try
                                        If sereach.Formula.Contains("LAB_FREE") Then
                                            Try
                                                ' As on the single-chart path, the vertical kinds
                                                ' take free-label positions from Values.
                                                For index As Integer = LBound(sereach.Values) To UBound(sereach.Values)
                                                    value = sereach.Values(index)
                                                    If IsNumeric(value) And value > contentsize_page Then contentsize_page = value
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        points = Nothing
                                        sereach = Nothing
                                    End If
                                Next
                                If sName = "VARIANCEVERABS" Then
                                    contentsize_page = contentsize_page - 1
                                End If
                            Case "LINE"
                                For j As Integer = 1 To SeriesColl.Count
                                    sereach = SeriesColl.Item(j)
                                    points = sereach.Points(Missing.Value)
                                    count = points.Count
                                    If count > contentsize_page Then contentsize_page = count
                                    Try
                                        count = UBound(sereach.XValues)
                                        If count > contentsize_page Then contentsize_page = count
                                    Catch ex As Exception

                                    End Try
                                    If sereach.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                                value = sereach.XValues(index)
                                                If IsNumeric(value) And value > contentsize_page Then contentsize_page = value
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points = Nothing
                                    sereach = Nothing
                                Next
                            Case "STEP"
                                For j As Integer = 1 To SeriesColl.Count
                                    sereach = SeriesColl.Item(j)
                                    points = sereach.Points(Missing.Value)
                                    Try
                                        For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                            Try
                                                ' The name tests read the series name, while the
                                                ' LAB_FREE test below reads the formula, so one
                                                ' series can pass both.
                                                If sereach.Name.Contains("Axis labels") Then
                                                    points = sereach.Points(Missing.Value)
                                                    If points.Count > contentsize_page Then contentsize_page = points.Count
                                                    points = Nothing
                                                ElseIf sereach.Name.Contains("Axis support") Then
                                                    ' For example, an x-value of 125 counts as 12.5, and
                                                    ' the chart is sized for 12 categories.
                                                    value = sereach.XValues(index) / 10
                                                Else
                                                    value = sereach.XValues(index)
                                                End If
                                                If IsNumeric(value) AndAlso value > contentsize_page Then contentsize_page = value
                                            Catch ex As Exception
                                            End Try
                                        Next
                                    Catch ex As Exception
                                    End Try
                                    If sereach.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                                value = sereach.XValues(index)
                                                If IsNumeric(value) And value > contentsize_page Then contentsize_page = value
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points = Nothing
                                    sereach = Nothing
                                Next
                            Case "VARIANCEAREAZERO", "VARIANCEAREAINPUT"
                                For j As Integer = 1 To SeriesColl.Count
                                    sereach = SeriesColl.Item(j)
                                    points = sereach.Points(Missing.Value)
                                    Try
                                        If sereach.Name.Contains("X axis") Then
                                            ' The UBound is taken per chart, so each selected area
                                            ' chart is sized from its own "X axis" series.
                                            value = UBound(sereach.XValues)
                                            If value > contentsize_page Then contentsize_page = value
                                        End If
                                    Catch ex As Exception

                                    End Try
                                    points = Nothing
                                    sereach = Nothing
                                Next
                                If sName = "VARIANCEAREAZERO" Then
                                    contentsize_page = contentsize_page - 1
                                Else
                                    contentsize_page = contentsize_page - 2
                                End If
                            Case "VARIANCEHORREL"
                                For j As Integer = 1 To SeriesColl.Count
                                    sereach = SeriesColl.Item(j)
                                    points = sereach.Points(Missing.Value)
                                    Try
                                        For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                            If sereach.Name.Contains("Axis") Then
                                                points = sereach.Points(Missing.Value)
                                                If points.Count > contentsize_page Then contentsize_page = points.Count
                                                points = Nothing
                                            End If
                                            If IsNumeric(value) AndAlso value > contentsize_page Then contentsize_page = value
                                        Next
                                    Catch ex As Exception
                                    End Try
                                    points = Nothing
                                    sereach = Nothing
                                Next
                                ' For example, an "Axis" series of 10 points gives 9 categories.
                                contentsize_page = contentsize_page - 1
                            Case "VARIANCEVERREL"
                                For j As Integer = 1 To SeriesColl.Count
                                    sereach = SeriesColl.Item(j)
                                    points = sereach.Points(Missing.Value)
                                    Try
                                        For index As Integer = LBound(sereach.Values) To UBound(sereach.Values)
                                            If sereach.Name.Contains("Axis") Then
                                                points = sereach.Points(Missing.Value)
                                                If points.Count > contentsize_page Then contentsize_page = points.Count
                                                points = Nothing
                                            End If
                                            If IsNumeric(value) AndAlso value > contentsize_page Then contentsize_page = value
                                        Next
                                    Catch ex As Exception
                                    End Try
                                    points = Nothing
                                    sereach = Nothing
                                Next
                                ' The vertical relative kind takes off the same single position,
                                ' so an "Axis" series of 10 points gives 9 rows.
                                contentsize_page = contentsize_page - 1
                            Case "WATERFALLHOR", "VARIANCEWATHOR"
                                For j As Integer = 1 To SeriesColl.Count
                                    sereach = SeriesColl.Item(j)
                                    points = sereach.Points(Missing.Value)
                                    count = points.Count
                                    If count > contentsize_page Then contentsize_page = count
                                    Try
                                        count = UBound(sereach.XValues)
                                        If count > contentsize_page Then contentsize_page = count
                                    Catch ex As Exception

                                    End Try
                                    If sereach.Formula.Contains("LAB_FREE") Then
                                        Try
                                            ' Because withX_Connection is reset for each chart,
                                            ' free labels in one chart do not stop the extra
                                            ' category from being removed in the next chart.
                                            withX_Connection = True
                                            For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                                value = sereach.XValues(index)
                                                If IsNumeric(value) And value > contentsize_page Then contentsize_page = value
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points = Nothing
                                    sereach = Nothing
                                Next
                                ' The extra category is removed only without a LAB_FREE series, as
                                ' in the single-chart path.
                                If sName = "VARIANCEWATHOR" And withX_Connection = False Then
                                    contentsize_page = contentsize_page - 1
                                End If
                            Case "WATERFALLVER", "VARIANCEWATVER"
                                For j As Integer = 1 To SeriesColl.Count
                                    sereach = SeriesColl.Item(j)
                                    points = sereach.Points(Missing.Value)
                                    ' Because labelinclude is cleared for each chart, only this
                                    ' chart's ".5 LAB" series decide whether its height keeps the
                                    ' half row.
                                    If sereach.Name.Contains(".5 LAB") Then labelinclude = True
                                    If sereach.Formula.Contains("VAL") = False AndAlso sereach.Formula.Contains("LABWART") = False AndAlso sereach.Formula.Contains("YVALS") = False AndAlso sereach.Formula.Contains("CONNECT") = False AndAlso sereach.Formula.Contains("SCALE") = False Then
                                        count = points.Count
                                        If count > contentsize_page Then contentsize_page = count
                                        Try
                                            count = UBound(sereach.XValues)
                                            If count > contentsize_page Then contentsize_page = count
                                        Catch ex As Exception

                                        End Try
                                        If sereach.Formula.Contains("LAB_FREE") Then
                                            Try
                                                For index As Integer = LBound(sereach.Values) To UBound(sereach.Values)
                                                    value = sereach.Values(index)
                                                    If IsNumeric(value) And value > contentsize_page Then contentsize_page = value
                                                Next
                                            Catch ex As Exception
                                            End Try
                                        End If
                                        points = Nothing
                                        sereach = Nothing
                                    End If
                                Next
                            Case "FOOTHOR"
                                For j As Integer = 1 To SeriesColl.Count
                                    sereach = SeriesColl.Item(j)
                                    points = sereach.Points(Missing.Value)
                                    count = points.Count
                                    If count > contentsize_page Then contentsize_page = count
                                    Try
                                        count = UBound(sereach.XValues)
                                        If count > contentsize_page Then contentsize_page = count
                                    Catch ex As Exception

                                    End Try
                                    If sereach.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                                value = sereach.XValues(index)
                                                If IsNumeric(value) And value > contentsize_page Then contentsize_page = value
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points = Nothing
                                    sereach = Nothing
                                Next
                            Case "FOOTVER"
                                For j As Integer = 1 To SeriesColl.Count
                                    sereach = SeriesColl.Item(j)
                                    points = sereach.Points(Missing.Value)
                                    If sereach.Name.Contains(".5 LAB") Then withROW = True
                                    If sereach.Formula.Contains("VAL") = False AndAlso sereach.Formula.Contains("SCALE") = False AndAlso sereach.Formula.Contains("LAB_POS") = False Then
                                        count = points.Count
                                        If count > contentsize_page Then contentsize_page = count
                                        Try
                                            count = UBound(sereach.XValues)
                                            If count > contentsize_page Then contentsize_page = count
                                        Catch ex As Exception

                                        End Try
                                        points = Nothing
                                        sereach = Nothing
                                    End If
                                Next
                            Case "TORNADO"
                                For j As Integer = 1 To SeriesColl.Count
                                    sereach = SeriesColl.Item(j)
                                    points = sereach.Points(Missing.Value)
                                    If sereach.Name.Contains(".5 LAB") Then withROW = True
                                    If sereach.Formula.Contains("VAL") = False AndAlso sereach.Formula.Contains("SCALE") = False AndAlso sereach.Formula.Contains("LAB_POS") = False Then
                                        count = points.Count
                                        If count > contentsize_page Then contentsize_page = count
                                        Try
                                            count = UBound(sereach.XValues)
                                            If count > contentsize_page Then contentsize_page = count
                                        Catch ex As Exception

                                        End Try
                                        points = Nothing
                                        sereach = Nothing
                                    End If
                                Next
                            Case "STACKEDHORSTD"
                                withROW = False
                                For j As Integer = 1 To SeriesColl.Count
                                    sereach = SeriesColl.Item(j)
                                    points = sereach.Points(Missing.Value)
                                    If sereach.Name.Contains(".5 LAB") Then withROW = True
                                    If sereach.Formula.Contains("_DATA_LABEL") AndAlso sereach.Formula.Contains("_LAYLAB_POS") Then datalabels = True

                                    ' As in the single-chart path, point and category counts and
                                    ' LAB_FREE positions set the size here.
                                    count = points.Count
                                    If count > contentsize_page Then contentsize_page = count
                                    Try
                                        count = UBound(sereach.XValues)
                                        If count > contentsize_page Then contentsize_page = count
                                    Catch ex As Exception

                                    End Try
                                    If sereach.Formula.Contains("LAB_FREE") Then
                                        Try
                                            For index As Integer = LBound(sereach.XValues) To UBound(sereach.XValues)
                                                value = sereach.XValues(index)
                                                If IsNumeric(value) And value > contentsize_page Then contentsize_page = value
                                            Next
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    points = Nothing
                                    sereach = Nothing
                                Next
                                ' For example, a chart with 4 categories and data labels but no
                                ' ".5 LAB" series gets 6.
                                If datalabels Then
                                    If withROW Then
                                        contentsize_page = contentsize_page + 3
                                    Else
                                        contentsize_page = contentsize_page + 2
                                    End If
                                End If


                            Case "STACKEDVERSTD"
                                withROW = False

                                For j As Integer = 1 To SeriesColl.Count
                                    sereach = SeriesColl.Item(j)
                                    points = sereach.Points(Missing.Value)
                                    If sereach.Name.Contains(".5 LAB") Then withROW = True
                                    If sereach.Formula.Contains("_DATA_LABEL") AndAlso sereach.Formula.Contains("_LAYLAB_POS") Then datalabels = True
                                    If sereach.Formula.Contains("VAL") = False AndAlso sereach.Formula.Contains("SCALE") = False AndAlso sereach.Formula.Contains("LAB_POS") = False Then
                                        count = points.Count
                                        If count > contentsize_page Then contentsize_page = count
                                        Try
                                            count = UBound(sereach.XValues)
                                            If count > contentsize_page Then contentsize_page = count
                                        Catch ex As Exception

                                        End Try
                                        points = Nothing
                                        sereach = Nothing
                                    End If
                                Next
                                If datalabels Then
                                    If withROW Then contentsize_page = contentsize_page + 3 Else contentsize_page = contentsize_page + 2
                                End If
                        End Select
                        Select Case sName
                            Case "COLUMN"
                                ' The digit is read per chart, so one selection can mix charts
                                ' sized with ChtSizeFront and charts sized with ChtSizeBack.
                                If geklammert = 1 Then
                                    chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                    cht.Height = Default_Cht_Height
                                Else
                                    chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Margin_Width
                                    cht.Height = Default_Cht_Height
                                End If
                            Case "VARIANCEHORABS", "VARIANCEHORREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT"
                                chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                cht.Height = Default_Cht_Height
                            Case "BAR"
                                If geklammert = 1 Then
                                    chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                    cht.Width = Default_Cht_Height
                                Else
                                    chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Margin_Width
                                    cht.Width = Default_Cht_Height
                                End If
                            Case "VARIANCEVERABS", "VARIANCEVERREL"
                                chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                cht.Width = Default_Cht_Height
                            Case "WATERFALLVER"
                                If geklammert = 1 Then
                                    chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                    cht.Width = Default_Cht_Height
                                Else
                                    chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Margin_Width
                                    cht.Width = Default_Cht_Height
                                End If
                            Case "VARIANCEWATVER"
                                If labelinclude Then
                                    ' Same half-category rule as the single-chart path: with a ".5
                                    ' LAB" series, 7 counted entries give 6.5 factors, otherwise
                                    ' 6.
                                    chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize_page - 0.5, 1) * Layouts_Width
                                Else
                                    chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize_page - 1, 0) * Layouts_Width
                                End If
                                cht.Width = Default_Cht_Height
                            Case "LINE"
                                chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                cht.Height = Default_Cht_Height
                            Case "STEP"
                                chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                cht.Height = Default_Cht_Height
                            Case "WATERFALLHOR"
                                chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                cht.Height = Default_Cht_Height
                            Case "VARIANCEWATHOR"
                                chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                cht.Height = Default_Cht_Height
                            Case "FOOTHOR"
                                chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                cht.Height = Default_Cht_Height
                            Case "FOOTVER"
                                chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                cht.Width = Default_Cht_Height
                            Case "TORNADO"
                                chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                cht.Width = Default_Cht_Height
                            Case "STACKEDHORSTD"
                                chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                cht.Height = Default_Cht_Height
                            Case "STACKEDVERSTD"
                                chtAREA.Height = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                cht.Width = Default_Cht_Height
                            ' Unlisted kinds are treated as horizontal. No counting branch ran for
                            ' them, so contentsize_page is still 0.
                            Case Else
                                chtAREA.Width = Application.WorksheetFunction.RoundDown(contentsize_page, 0) * Layouts_Width
                                cht.Height = Default_Cht_Height
                        End Select
                    End If
                    ' These releases run for every shape in the second pass, before the variables
                    ' are cleared below.
                    VELBENO_COM.Release(SHAPE)
                    VELBENO_COM.Release(SHAPES)
                    VELBENO_COM.Release(SeriesColl)
                    VELBENO_COM.Release(chtAREA)
                    VELBENO_COM.Release(cht)
                    VELBENO_COM.Release(chtCHART)
                    VELBENO_COM.Release(shp)
                    ' Setting the variables to Nothing after their release keeps the Finally block
                    ' from handing the same objects to VELBENO_COM.Release a second time.
                    SHAPE = Nothing
                    SHAPES = Nothing
                    SeriesColl = Nothing
                    chtAREA = Nothing
                    cht = Nothing
                    chtCHART = Nothing
                    shp = Nothing
                Next
            End If
        Catch ex As Exception
            ' Errors are only logged, and the user sees no message. In a multi-chart selection,
            ' charts resized before the error keep their new size.
            log.Error(ex, "Error during resize to default.")
        Finally
            ' Every reference still held is handed to VELBENO_COM.Release, including those left set by
            ' an Exit Sub or an exception.
            VELBENO_COM.Release(shp)
            ' ShapeRange is released only here, after both passes have finished reading it.
            VELBENO_COM.Release(ShapeRange)
            VELBENO_COM.Release(cht)
            ' Inside the loops, points and sereach are only set to Nothing, so this call receives
            ' at most the last objects they still hold.
            VELBENO_COM.Release(points)
            VELBENO_COM.Release(sereach)
            VELBENO_COM.Release(SeriesColl)
            VELBENO_COM.Release(chtCHART)
            VELBENO_COM.Release(SHAPE)
            VELBENO_COM.Release(SHAPES)
            VELBENO_COM.Release(chtAREA)
            ' plotAREA is set only when the single-chart path starts from a plot-area selection.
            VELBENO_COM.Release(plotAREA)
            ' cSelect, the first reference taken, is released last.
            VELBENO_COM.Release(cSelect)
        End Try
    End Sub
#End Region
End Class
End Class
