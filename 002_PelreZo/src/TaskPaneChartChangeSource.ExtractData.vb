Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class TaskPaneChartChangeSource
    Inherits ObroVik.XL.ADXExcelTaskPane

#Region "VELBENO Routines"

#Region "Extractions"
    ''' <summary>
    ''' Refills the pane from the chart the user has selected. The selection must be the ChartArea
    ''' or PlotArea of a chart whose first inner shape is named with PrefixCht. Anything else leaves
    ''' the pane as it was, except LineList and LayerList, which are emptied first. Chart data lives
    ''' in workbook names built from the shape name. Names ending in "_PT" hold pivot settings; the
    ''' same names without "_PT" point at cells whose formulas reference the source. Pivot mode is
    ''' chosen when a _PT name carries a column; otherwise the cell-range boxes are filled. Errors
    ''' are logged and never reach the caller. The combo boxes must already list the pivot tables
    ''' and columns, or the stored choices cannot be shown.
    ''' </summary>
    Private Sub ExtractData()
        ' The BEG entry here and the END entry after the Try block bracket each call in the log.
        ' Both are written when the selection is not a chart, when the calc sheet is missing and
        ' when an error was caught, so a BEG and END pair in the log does not by itself show that
        ' the pane was refilled.
        Log.InfoExtended("BEG", "ExtractData")

        ' app comes from the add-in module and is not passed to Release in Finally, unlike the
        ' objects taken from it.
        Dim app As Microsoft.Office.Interop.Excel.Application = AddinModule.CurrentInstance.ExcelApp

        ' Every COM object used below is declared here as Nothing, so Finally can pass each one to
        ' Release whatever point the method reached.
        Dim wb As Microsoft.Office.Interop.Excel.Workbook = Nothing
        ' Typed as Object because Selection may be a cell range, a shape or any chart element. It
        ' is cast to ChartArea or PlotArea only after TypeName has named its type, so neither cast
        ' below runs on an object of another type.
        Dim sel As Object = Nothing
        ' Only its existence matters here. The sheet is fetched, tested for Nothing and handed to
        ' Release, and no cell of it is read in this method, so it works as a gate: without the
        ' chart data sheet nothing is read.
        Dim calcSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing
        ' Set from whichever chart element was selected. Every later step that needs the chart
        ' reads its inner Shapes collection through this variable.
        Dim objChart As Microsoft.Office.Interop.Excel.Chart = Nothing
        ' The chart's own Shapes collection, fetched once so that its first item can be tested and
        ' then taken.
        Dim chartShapes As Microsoft.Office.Interop.Excel.Shapes = Nothing
        ' The first shape inside the chart. Its Name carries the prefix, the chart type and the
        ' base from which every workbook name looked up below is built.
        Dim chartShape As Microsoft.Office.Interop.Excel.Shape = Nothing
        ' After a PlotArea selection this is still set, from the chart, so both selection
        ' variables can hold objects at the same time and both reach Release in Finally.
        Dim selChartArea As Microsoft.Office.Interop.Excel.ChartArea = Nothing
        ' Set only when the selection was a PlotArea; after a ChartArea selection it stays
        ' Nothing.
        Dim selPlotArea As Microsoft.Office.Interop.Excel.PlotArea = Nothing
        ' Fetched once from the active workbook and used for every Names.Item lookup below. A name
        ' that Item cannot resolve raises, and each lookup absorbs that in its own empty Catch.
        Dim existingNames As Microsoft.Office.Interop.Excel.Names = Nothing
        ' Holds one cell at a time inside the address loops and is set back to Nothing after each
        ' cell, so after a loop that ends normally it is Nothing again; after an interrupted loop
        ' it still holds the cell that was being read.
        Dim existingRange As Microsoft.Office.Interop.Excel.Range = Nothing

        ' These slots are shared across chart families. ObjectName1 and 2 hold the front and back
        ' _PT names, and 3 to 10 the series or layer _PT names. ObjectName11 and 12 hold the front
        ' and back cell-range names, or the tornado _TOP_LEFT and _TOP_RIGHT names. ObjectName13
        ' holds the axis names. ObjectName14 to 21 hold the series cell-range names, 22 to 29 the
        ' stacked label names, and 30 the _TOP_PIVOT name.
        Dim ObjectName1 As Microsoft.Office.Interop.Excel.Name = Nothing
        ' Back _PT name for the column, variance and football family. The waterfall branch never
        ' assigns it.
        Dim ObjectName2 As Microsoft.Office.Interop.Excel.Name = Nothing
        ' ObjectName3 to 10 hold the series or layer _PT names. Line and step charts fill 3 to 8,
        ' and stacked charts fill 3 to 10.
        Dim ObjectName3 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName4 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName5 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName6 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName7 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName8 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName9 As Microsoft.Office.Interop.Excel.Name = Nothing
        ' Reached only by the eighth stacked layer.
        Dim ObjectName10 As Microsoft.Office.Interop.Excel.Name = Nothing
        ' Holds the front cell-range name first. Tornado charts then reuse it for the _TOP_LEFT
        ' name, so after a tornado refill it refers to the label name, or is Nothing when
        ' _TOP_LEFT was missing.
        Dim ObjectName11 As Microsoft.Office.Interop.Excel.Name = Nothing
        ' Reused more widely than its pair ObjectName11. In pivot mode it takes the _TOP_PIVOT
        ' cell and then the left label range; in cell-range mode it takes the front range and then
        ' the left label range. Finally sees only the last object assigned.
        Dim ObjectRange1 As Microsoft.Office.Interop.Excel.Range = Nothing
        ' Back cell-range name. Tornado charts reuse it for _TOP_RIGHT, the same way ObjectName11
        ' is reused for _TOP_LEFT.
        Dim ObjectName12 As Microsoft.Office.Interop.Excel.Name = Nothing
        ' The back range, or the right label range once a tornado _TOP_RIGHT name has been read.
        Dim ObjectRange2 As Microsoft.Office.Interop.Excel.Range = Nothing
        ' Holds the _DATA_AXIS_INPUT name first and then the _DATA_AXIS name. The second lookup
        ' overwrites the first, so only the _DATA_AXIS name, if found, reaches Finally.
        Dim ObjectName13 As Microsoft.Office.Interop.Excel.Name = Nothing
        ' Holds the range of whichever axis name was read last.
        Dim ObjectRange3 As Microsoft.Office.Interop.Excel.Range = Nothing
        ' ObjectName14 to 19 hold the cell-range names of line series 1 to 6 and of stacked layers
        ' 1 to 6. ObjectName20 and 21 only ever hold stacked layers 7 and 8.
        Dim ObjectName14 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName15 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName16 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName17 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName18 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName19 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName20 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName21 As Microsoft.Office.Interop.Excel.Name = Nothing
        ' ObjectRange4 to 11 pair with ObjectName14 to 21, one range per series or layer. In the
        ' stacked branch they first carry the ranges of label names 22 to 29.
        Dim ObjectRange4 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim ObjectRange5 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim ObjectRange6 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim ObjectRange7 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim ObjectRange8 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim ObjectRange9 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim ObjectRange10 As Microsoft.Office.Interop.Excel.Range = Nothing
        Dim ObjectRange11 As Microsoft.Office.Interop.Excel.Range = Nothing
        ' ObjectName22 to 29 hold stacked label names 1 to 8. They are looked up in both modes,
        ' though their cells are read only in cell-range mode.
        Dim ObjectName22 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName23 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName24 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName25 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName26 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName27 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName28 As Microsoft.Office.Interop.Excel.Name = Nothing
        Dim ObjectName29 As Microsoft.Office.Interop.Excel.Name = Nothing
        ' Used only by tornado charts in pivot mode, for the _TOP_PIVOT switch cell.
        Dim ObjectName30 As Microsoft.Office.Interop.Excel.Name = Nothing

        ' This stays empty when the shape name is not parsed, and an empty type matches none of
        ' the Select Case branches below.
        Dim ChartNameType As String = ""
        ' Set only in cell-range mode, when the back name without "_PT" exists. The pivot branches
        ' use isDataBackPivot instead, so the two flags never drive the same layout.
        Dim isDataBackActive As Boolean = False
        ' Turned on by the _DATA_AXIS name in any cell-range branch. No pivot branch reads it.
        Dim isAxisActive As Boolean = False
        ' Turned on in two different ways. In pivot mode a _TOP_PIVOT cell that converts to 0 sets
        ' it; in cell-range mode finding either _TOP_LEFT or _TOP_RIGHT sets it.
        Dim isLabelTornado As Boolean = False
        ' The eight isLineN flags serve both line series and stacked layers: flag n marks series
        ' or layer n as present. In pivot mode they decide which series or layer panels are
        ' stacked; in cell-range mode they decide which numbers go into LineList or LayerList.
        Dim isLine1Active As Boolean = False
        Dim isLine2Active As Boolean = False
        Dim isLine3Active As Boolean = False
        Dim isLine4Active As Boolean = False
        Dim isLine5Active As Boolean = False
        Dim isLine6Active As Boolean = False
        ' Only the stacked branch can set isLine7Active and isLine8Active, because line and step
        ' charts stop at six series.
        Dim isLine7Active As Boolean = False
        Dim isLine8Active As Boolean = False
        ' This is the running bottom edge of the last panel placed. Each visible panel starts here
        ' and moves it down by its own height.
        Dim YPosition As Integer = 0
        ' Becomes True only when the stored front column text is non-empty, in the column and
        ' waterfall pivot branches. It alone decides whether PanelPivotColumnsFront is placed.
        Dim isDataFrontPivot As Boolean = False
        ' The back counterpart of isDataFrontPivot. The waterfall branch forces it to False.
        Dim isDataBackPivot As Boolean = False
        ' isPivot is a class field, and below it is only ever set to True, so it is cleared on
        ' every call. Otherwise a pivot chart selected earlier would send a cell-range chart into
        ' the pivot branch.
        isPivot = False

        ' Outer Try. Every way out of it, whether a normal end, Exit Try or the Catch, runs
        ' Finally and then the END log line, because nothing here rethrows.
        Try

            ' ActiveWorkbook is Nothing when no workbook is open. wb.Names then raises, and the
            ' outer Catch logs it.
            wb = app.ActiveWorkbook
            existingNames = wb.Names

            ' Selection is untyped. TypeName below gives its COM type name, and only "ChartArea"
            ' and "PlotArea" are handled.
            sel = app.Selection
            ' Emptied before any early exit, so after a call these lists hold only the series of
            ' the chart just read, or nothing.
            LineList.Clear()
            ' LayerList plays for stacked charts the role LineList plays for line charts. Both are
            ' emptied on every call that gets this far, so neither keeps numbers from an earlier
            ' chart.
            LayerList.Clear()

            ' A local Try, so that a missing calc sheet is reported with its own message and the
            ' method can still end through Exit Try below, rather than through the general message
            ' of the outer Catch.
            Try
                ' Worksheets(name) raises when the calc sheet is missing. The Catch logs it, and
                ' calcSheet stays Nothing.
                calcSheet = CType(wb.Worksheets(VELBENO_Language.CalcSheetName), Microsoft.Office.Interop.Excel.Worksheet)
            Catch ex As Exception
                ' This lookup runs before the selection is checked. A workbook without the calc
                ' sheet therefore logs this error on every call, even when the selection is a cell
                ' range that would be ignored anyway.
                Log.[Error](ex, "Error during chart source change. There is no chart data worksheet.")
            End Try

            ' Without the calc sheet nothing is read. Exit Try still runs Finally, but the pane
            ' fields keep the previous chart's values, because the reset comes later.
            If calcSheet Is Nothing Then
                ' Leaves the outer Try before the selection is examined. LineList and LayerList
                ' were already cleared, while every other control in the pane keeps its earlier
                ' content.
                Exit Try
            End If

            ' Any other selection, such as a series, an axis or a cell range, leaves the pane
            ' unchanged.
            If TypeName(sel) = "ChartArea" Or TypeName(sel) = "PlotArea" Then

                ' Both arms of this If must leave objChart set, because everything after End If
                ' reads the chart through it.
                If TypeName(sel) = "ChartArea" Then
                    ' TypeName has just named the selection's type, so this conversion does not
                    ' run on an object of another type.
                    selChartArea = CType(sel, Microsoft.Office.Interop.Excel.ChartArea)
                    ' Parent is returned as Object. Assigning it to a Chart variable is an
                    ' implicit narrowing conversion, which compiles only with Option Strict Off
                    ' and raises InvalidCastException at run time if the parent is not a Chart.
                    objChart = selChartArea.Parent
                Else
                    ' Cast under the same TypeName guard as the ChartArea arm.
                    selPlotArea = CType(sel, Microsoft.Office.Interop.Excel.PlotArea)
                    ' A PlotArea's Parent is the Chart. The chart area is then fetched from it, so
                    ' both paths end with objChart and selChartArea set.
                    objChart = selPlotArea.Parent
                    selChartArea = objChart.ChartArea
                End If

                ' The marker is the name of a shape drawn inside the chart (objChart.Shapes), not
                ' of the worksheet object that holds the chart.
                chartShapes = objChart.Shapes

                ' Only the first shape inside the chart is examined. With no shapes at all,
                ' Item(1) raises and the outer Catch logs it.
                If chartShapes.Item(1) IsNot Nothing Then
                    ' Item is one-based, so 1 is the first shape in the chart's own Shapes
                    ' collection, not a shape on the worksheet.
                    chartShape = chartShapes.Item(1)
                Else
                    Exit Try
                End If


                ' Charts whose first inner shape does not start with PrefixCht are ignored, and
                ' the pane keeps its content.
                If Microsoft.VisualBasic.Left(chartShape.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then

                    ' The chart type sits between the second underscore of the whole shape name
                    ' and the first "#". IndexOf is zero-based, so Pos1 is the index of that
                    ' second underscore. For a name shaped like "p_q_BAR#2", IndexOf("_") is 1 and
                    ' the next underscore is at 3, so Pos1 is 3. Underscores inside the prefix
                    ' count too. With only one underscore Pos1 becomes -1, the type is read from
                    ' the start of the name, and it then matches none of the cases below.
                    Dim Pos1 As Integer = chartShape.Name.IndexOf("_", chartShape.Name.IndexOf("_") + 1)
                    ' The first "#" ends both the type and the base name; in "p_q_BAR#2" Pos2 is
                    ' 7. Without any "#" Pos2 is -1, so the length computed next is negative. Mid
                    ' then raises an ArgumentException, and the outer Catch logs it before any
                    ' pane field has been reset.
                    Dim Pos2 As Integer = chartShape.Name.IndexOf("#")
                    ' This is the number of characters strictly between the second underscore and
                    ' the "#". For "p_q_BAR#2" it is 7 - 3 - 1 = 3.
                    Dim diff As Integer = Pos2 - Pos1 - 1
                    ' Mid counts from 1, so the zero-based index of the underscore plus 2 is the
                    ' first character after it. For "p_q_BAR#2" this is Mid(name, 5, 3), which
                    ' gives "BAR". The result must equal one of the Select Case labels below, or
                    ' no section of the pane is filled.
                    ChartNameType = Mid(chartShape.Name, Pos1 + 2, diff)

                    ' This is the base for every name looked up below: the shape name up to, but
                    ' not including, the "#", with PrefixCht swapped for Prefix. Replace swaps
                    ' every occurrence in that part, not only the leading one. For "p_q_BAR#2" the
                    ' base is "p_q_BAR" with its prefix swapped.
                    Dim ShapeCleanName As String = Replace(Microsoft.VisualBasic.Left(chartShape.Name, Pos2), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

                    ' Left keeps Pos2 + 2 characters, which runs up to and includes the character
                    ' after the "#"; Right then takes that one character. For "p_q_BAR#2" it is
                    ' "2". When the "#" is the last character, Left returns the whole name and the
                    ' result is "#" itself.
                    Dim IDTornado As String = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(chartShape.Name, Pos2 + 2), 1)

                    ' rangeAddress collects front addresses, rangeAddressList back addresses, and
                    ' simpleAdressList the category axis. In tornado charts the first two are
                    ' cleared and reused for the left and right label addresses.
                    Dim rangeAddress As New List(Of String)
                    ' Holds the back addresses in the column branch and the right tornado label
                    ' addresses. Like rangeAddress, it is cleared before and after each label
                    ' read.
                    Dim rangeAddressList As New List(Of String)
                    Dim simpleAdressList As New List(Of String)
                    ' Receives GroupAdjacentCells results: an outer list of groups, each an inner
                    ' list of address strings. From each group only its Count, First and Last are
                    ' read, so the order of addresses inside a group decides the range text that
                    ' is shown.
                    Dim groupedAdressList As New List(Of List(Of String))
                    ' Despite "Pivot" in its name it serves both modes. It holds the grouped
                    ' right-label addresses in pivot tornado charts and the grouped back addresses
                    ' in cell-range mode.
                    Dim groupedAdressListPivot As New List(Of List(Of String))

                    ' Pulls A1-style cell references out of formula text: an optional sheet part
                    ' (a quoted name or a run of word characters) followed by "!", then optional
                    ' "$", column letters, optional "$" and row digits. For "=Data!$B$2:$B$5" it
                    ' yields "Data!$B$2" and "$B$5", so the end of a range carries no sheet part
                    ' of its own. For "='My Data'!C3" it yields "'My Data'!C3". Function names
                    ' such as SUM( give no match because no digits follow their letters.
                    Dim cellAddressPattern As New Regex("((?:'[^']+'|\w+)!)?\$?[A-Za-z]+\$?[0-9]+")
                    ' Reused by every Matches call below. Each call replaces the previous
                    ' collection, and a For Each walks it straight away, so no collection is read
                    ' after it has been replaced.
                    Dim cellMatches As MatchCollection
                    ' Captures the text inside each pair of square brackets, shortest first, so
                    ' "[A][B][C]" gives "A", "B" and "C" in that order. The _PT names keep their
                    ' pivot settings as such segments in RefersTo, and the code below reads those
                    ' segments by position only.
                    Dim structureReferencePattern As New Regex("\[(.*?)\]")

                    'reset des cbx et text box présents sur la taskpane
                    CbxDataPivotName.Text = ""
                    ' Setting Text to "" clears what the combo shows but leaves its Items list in
                    ' place. The Items.Contains tests in the pivot branches rely on those items.
                    CbxDataFrontColumnName.Text = ""
                    CbxDataBackColumnName.Text = ""
                    ' CbxDataPivotName1 to 6 take the column names of line series 1 to 6.
                    CbxDataPivotName1.Text = ""
                    CbxDataPivotName2.Text = ""
                    CbxDataPivotName3.Text = ""
                    CbxDataPivotName4.Text = ""
                    CbxDataPivotName5.Text = ""
                    CbxDataPivotName6.Text = ""
                    ' CbxLayerPivotName1 to 8 take the column names of stacked layers 1 to 8.
                    CbxLayerPivotName1.Text = ""
                    CbxLayerPivotName2.Text = ""
                    CbxLayerPivotName3.Text = ""
                    CbxLayerPivotName4.Text = ""
                    CbxLayerPivotName5.Text = ""
                    CbxLayerPivotName6.Text = ""
                    CbxLayerPivotName7.Text = ""
                    CbxLayerPivotName8.Text = ""
                    ' Cleared here. In pivot mode they are set again from the stored flags; in
                    ' cell-range mode they stay unchecked.
                    CheckGrandTotal.Checked = False
                    ' The three check boxes are written from stored text only in pivot mode.
                    CheckAxisPivot.Checked = False
                    CheckSmartSort.Checked = False

                    ' Each refill writes only the boxes for the groups it finds, so every box is
                    ' blanked first. Otherwise a chart with two front groups would still show a
                    ' third and fourth left over from the chart selected before.
                    TxtTopLabelLeft.Text = ""
                    TxtTopLabelRight.Text = ""
                    ' TxtFront1 to 4, TxtBack1 to 4 and TxtXaxis1 to 4 each take up to four
                    ' address groups, in the order the grouping returns them.
                    TxtFront1.Text = ""
                    TxtFront2.Text = ""
                    TxtFront3.Text = ""
                    TxtFront4.Text = ""
                    ' The back boxes are written only in the column-family cell-range branch.
                    ' Waterfall, line and stacked branches leave them blank.
                    TxtBack1.Text = ""
                    TxtBack2.Text = ""
                    TxtBack3.Text = ""
                    TxtBack4.Text = ""
                    ' The axis boxes are written by every cell-range branch and by no pivot
                    ' branch.
                    TxtXaxis1.Text = ""
                    TxtXaxis2.Text = ""
                    TxtXaxis3.Text = ""
                    TxtXaxis4.Text = ""
                    ' In TxtLineNM, N is the series and M the box, so TxtLine23 takes the third
                    ' address group of series 2.
                    TxtLine11.Text = ""
                    TxtLine12.Text = ""
                    TxtLine13.Text = ""
                    TxtLine14.Text = ""
                    TxtLine21.Text = ""
                    TxtLine22.Text = ""
                    TxtLine23.Text = ""
                    TxtLine24.Text = ""
                    TxtLine31.Text = ""
                    TxtLine32.Text = ""
                    TxtLine33.Text = ""
                    TxtLine34.Text = ""
                    TxtLine41.Text = ""
                    TxtLine42.Text = ""
                    TxtLine43.Text = ""
                    TxtLine44.Text = ""
                    TxtLine51.Text = ""
                    TxtLine52.Text = ""
                    TxtLine53.Text = ""
                    TxtLine54.Text = ""
                    TxtLine61.Text = ""
                    TxtLine62.Text = ""
                    TxtLine63.Text = ""
                    TxtLine64.Text = ""
                    ' TxtLayerNM follows the same scheme for stacked layers 1 to 8, so TxtLayer84
                    ' takes the fourth group of layer 8.
                    TxtLayer11.Text = ""
                    TxtLayer12.Text = ""
                    TxtLayer13.Text = ""
                    TxtLayer14.Text = ""
                    TxtLayer21.Text = ""
                    TxtLayer22.Text = ""
                    TxtLayer23.Text = ""
                    TxtLayer24.Text = ""
                    TxtLayer31.Text = ""
                    TxtLayer32.Text = ""
                    TxtLayer33.Text = ""
                    TxtLayer34.Text = ""
                    TxtLayer41.Text = ""
                    TxtLayer42.Text = ""
                    TxtLayer43.Text = ""
                    TxtLayer44.Text = ""
                    TxtLayer51.Text = ""
                    TxtLayer52.Text = ""
                    TxtLayer53.Text = ""
                    TxtLayer54.Text = ""
                    TxtLayer61.Text = ""
                    TxtLayer62.Text = ""
                    TxtLayer63.Text = ""
                    TxtLayer64.Text = ""
                    TxtLayer71.Text = ""
                    TxtLayer72.Text = ""
                    TxtLayer73.Text = ""
                    TxtLayer74.Text = ""
                    TxtLayer81.Text = ""
                    TxtLayer82.Text = ""
                    TxtLayer83.Text = ""
                    TxtLayer84.Text = ""
                    ' One label box per stacked layer, each filled from the first group of its
                    ' label addresses only.
                    TxtLayerLabel1.Text = ""
                    TxtLayerLabel2.Text = ""
                    TxtLayerLabel3.Text = ""
                    TxtLayerLabel4.Text = ""
                    TxtLayerLabel5.Text = ""
                    TxtLayerLabel6.Text = ""
                    TxtLayerLabel7.Text = ""
                    TxtLayerLabel8.Text = ""
                    ' Label boxes, their buttons and their captions start hidden. They are shown
                    ' again only in the stacked cell-range branch, and only for label names that
                    ' exist.
                    TxtLayerLabel1.Visible = False
                    TxtLayerLabel2.Visible = False
                    TxtLayerLabel3.Visible = False
                    TxtLayerLabel4.Visible = False
                    TxtLayerLabel5.Visible = False
                    TxtLayerLabel6.Visible = False
                    TxtLayerLabel7.Visible = False
                    TxtLayerLabel8.Visible = False
                    ' The Add and Cancel buttons and the caption of each label are shown and
                    ' hidden together with its box.
                    BtnLayerLabelAdd1.Visible = False
                    BtnLayerLabelAdd2.Visible = False
                    BtnLayerLabelAdd3.Visible = False
                    BtnLayerLabelAdd4.Visible = False
                    BtnLayerLabelAdd5.Visible = False
                    BtnLayerLabelAdd6.Visible = False
                    BtnLayerLabelAdd7.Visible = False
                    BtnLayerLabelAdd8.Visible = False
                    BtnLayerLabelCancel1.Visible = False
                    BtnLayerLabelCancel2.Visible = False
                    BtnLayerLabelCancel3.Visible = False
                    BtnLayerLabelCancel4.Visible = False
                    BtnLayerLabelCancel5.Visible = False
                    BtnLayerLabelCancel6.Visible = False
                    BtnLayerLabelCancel7.Visible = False
                    BtnLayerLabelCancel8.Visible = False
                    ' LblLabel1 to 8 are the captions beside the label boxes.
                    LblLabel1.Visible = False
                    LblLabel2.Visible = False
                    LblLabel3.Visible = False
                    LblLabel4.Visible = False
                    LblLabel5.Visible = False
                    LblLabel6.Visible = False
                    LblLabel7.Visible = False
                    LblLabel8.Visible = False

                    ' None of these are initialised, so they stay Nothing for chart types that do
                    ' not set them.
                    Dim DataFrontCommonName As String
                    ' Stays unset for waterfalls, yet the waterfall cell-range branch still
                    ' derives a clean name from it and runs a back lookup with the result.
                    Dim DataBackCommonName As String
                    ' The Line1 to 8 common names are shared: they hold series names for line and
                    ' step charts and layer names for stacked charts.
                    Dim Line1CommonName As String
                    Dim Line2CommonName As String
                    Dim Line3CommonName As String
                    Dim Line4CommonName As String
                    Dim Line5CommonName As String
                    Dim Line6CommonName As String
                    ' Set only for stacked charts, which are the only ones with layers 7 and 8.
                    Dim Line7CommonName As String
                    Dim Line8CommonName As String
                    ' Column and table variables stay Nothing when their name is missing. The <>
                    ' "" tests below treat Nothing as empty.
                    Dim FrontTableName As String
                    ' Joined with FrontTableName as "[table][sheet]" for the match against the
                    ' CbxDataPivotName items.
                    Dim FrontSheetName As String
                    Dim FrontColumnName As String
                    ' FrontGrandTotalName, FrontSortName and FrontAxisName hold the flag text from
                    ' segments 3, 4 and 5. They are converted to Boolean only when the check boxes
                    ' are set in pivot mode.
                    Dim FrontGrandTotalName As String
                    Dim FrontSortName As String
                    Dim FrontAxisName As String
                    ' Column segment of the back _PT name, and the only text taken from that name.
                    Dim BackColumnName As String
                    ' Line1ColumnName is read from series or layer 1 together with the shared
                    ' table, sheet and flags. Line2 to 8 take only their own column segment.
                    Dim Line1ColumnName As String
                    Dim Line2ColumnName As String
                    Dim Line3ColumnName As String
                    Dim Line4ColumnName As String
                    Dim Line5ColumnName As String
                    Dim Line6ColumnName As String
                    Dim Line7ColumnName As String
                    Dim Line8ColumnName As String
                    ' Label names are set only for stacked charts and stay "" for every other
                    ' type.
                    Dim Label1CleanName As String = ""
                    Dim Label2CleanName As String = ""
                    Dim Label3CleanName As String = ""
                    Dim Label4CleanName As String = ""
                    Dim Label5CleanName As String = ""
                    Dim Label6CleanName As String = ""
                    Dim Label7CleanName As String = ""
                    Dim Label8CleanName As String = ""
                    ' The clean names are the _PT names with "_PT" stripped or, for the axis and
                    ' the labels, names built straight from the base.
                    Dim DataFrontCleanName As String = ""
                    Dim DataBackCleanName As String = ""
                    ' Reused for two lookups in turn: base & "_DATA_AXIS_INPUT" first, then base &
                    ' "_DATA_AXIS".
                    Dim AxisCleanName As String = ""
                    Dim Line1CleanName As String = ""
                    Dim Line2CleanName As String = ""
                    Dim Line3CleanName As String = ""
                    Dim Line4CleanName As String = ""
                    Dim Line5CleanName As String = ""
                    Dim Line6CleanName As String = ""
                    Dim Line7CleanName As String = ""
                    Dim Line8CleanName As String = ""
                    ' Used only in pivot mode, for the tornado "_TOP_PIVOT" name.
                    Dim LabelCleanName As String = ""
                    ' Built as base & "_TOP_LEFT" in both modes of a tornado chart.
                    Dim TopLabelLeftCleanName As String = ""
                    ' Built as base & "_TOP_RIGHT" in both modes of a tornado chart.
                    Dim TopLabelRightCleanName As String = ""

                    ' First pass over the type: it builds the _PT names each family looks up. The
                    ' suffixes must match the workbook names exactly. A type missing here gets no
                    ' names and fills no section below.
                    Select Case ChartNameType

                        ' Tornado shares the front and back names with column and bar charts. Only
                        ' its captions and its label lookups set it apart.
                        Case "COLUMN", "BAR", "TORNADO"

                            ' With base B this gives "B_DATA_FRONT_INPUT_PT" and
                            ' "B_DATA_BACK_INPUT_PT". Dropping "_PT" later gives the cell-range
                            ' names "B_DATA_FRONT_INPUT" and "B_DATA_BACK_INPUT".
                            DataFrontCommonName = ShapeCleanName & "_DATA_FRONT_INPUT_PT"
                            DataBackCommonName = ShapeCleanName & "_DATA_BACK_INPUT_PT"

                        ' Line and step charts have at most six series, so Line7CommonName and
                        ' Line8CommonName stay unset.
                        Case "LINE", "STEP"

                            ' Series n of base B looks for "B_DATAn_INPUT_PT", so series 3 uses
                            ' "B_DATA3_INPUT_PT" in pivot mode and "B_DATA3_INPUT" in cell-range
                            ' mode.
                            Line1CommonName = ShapeCleanName & "_DATA1_INPUT_PT"
                            Line2CommonName = ShapeCleanName & "_DATA2_INPUT_PT"
                            Line3CommonName = ShapeCleanName & "_DATA3_INPUT_PT"
                            Line4CommonName = ShapeCleanName & "_DATA4_INPUT_PT"
                            Line5CommonName = ShapeCleanName & "_DATA5_INPUT_PT"
                            Line6CommonName = ShapeCleanName & "_DATA6_INPUT_PT"

                        ' Variance charts put the positive data in the front slots and the
                        ' negative data in the back slots, so they share the column branch below.
                        Case "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "VARIANCEWATHOR", "VARIANCEWATVER"

                            ' With base B this is "B_DATA_POSITIVE_INPUT_PT", and the cell-range
                            ' name becomes "B_DATA_POSITIVE_INPUT".
                            DataFrontCommonName = ShapeCleanName & "_DATA_POSITIVE_INPUT_PT"
                            DataBackCommonName = ShapeCleanName & "_DATA_NEGATIVE_INPUT_PT"

                        ' Waterfalls have a front series only, and DataBackCommonName stays unset.
                        Case "WATERFALLHOR", "WATERFALLVER"

                            ' Same front suffix as the column family, so a waterfall's front name
                            ' has the same form as a column chart's with the same base.
                            DataFrontCommonName = ShapeCleanName & "_DATA_FRONT_INPUT_PT"

                        ' Football charts put the low series in the front slots and the high
                        ' series in the back slots.
                        Case "FOOTHOR", "FOOTVER"

                            ' With base B the cell-range names become "B_DATA_LOW_INPUT" in the
                            ' front slots and "B_DATA_HIGH_INPUT" in the back slots.
                            DataFrontCommonName = ShapeCleanName & "_DATA_LOW_INPUT_PT"
                            DataBackCommonName = ShapeCleanName & "_DATA_HIGH_INPUT_PT"

                        ' Stacked charts reuse the Line slots for up to eight layers. Label names
                        ' have no "_PT" form and are looked up as they are, in both modes.
                        Case "STACKEDHORSTD", "STACKEDVERSTD"

                            ' Layer n of base B uses "B_DATA_FRONTn_INPUT_PT", so layer 5 is
                            ' "B_DATA_FRONT5_INPUT_PT". Its cell-range name drops the "_PT".
                            Line1CommonName = ShapeCleanName & "_DATA_FRONT1_INPUT_PT"
                            Line2CommonName = ShapeCleanName & "_DATA_FRONT2_INPUT_PT"
                            Line3CommonName = ShapeCleanName & "_DATA_FRONT3_INPUT_PT"
                            Line4CommonName = ShapeCleanName & "_DATA_FRONT4_INPUT_PT"
                            Line5CommonName = ShapeCleanName & "_DATA_FRONT5_INPUT_PT"
                            Line6CommonName = ShapeCleanName & "_DATA_FRONT6_INPUT_PT"
                            Line7CommonName = ShapeCleanName & "_DATA_FRONT7_INPUT_PT"
                            Line8CommonName = ShapeCleanName & "_DATA_FRONT8_INPUT_PT"
                            ' Label n of base B is "B_DATA_LABELn", so the label of layer 3 is
                            ' "B_DATA_LABEL3".
                            Label1CleanName = ShapeCleanName & "_DATA_LABEL1"
                            Label2CleanName = ShapeCleanName & "_DATA_LABEL2"
                            Label3CleanName = ShapeCleanName & "_DATA_LABEL3"
                            Label4CleanName = ShapeCleanName & "_DATA_LABEL4"
                            Label5CleanName = ShapeCleanName & "_DATA_LABEL5"
                            Label6CleanName = ShapeCleanName & "_DATA_LABEL6"
                            Label7CleanName = ShapeCleanName & "_DATA_LABEL7"
                            Label8CleanName = ShapeCleanName & "_DATA_LABEL8"

                    End Select

                    ' Second pass sets captions only. The pivot and cell-range captions get the
                    ' same text, so whichever panel set is shown reads the same. Line, step and
                    ' stacked types are not listed and keep whatever captions were set before.
                    Select Case ChartNameType

                        ' WATERFALLHOR takes the column captions here, and WATERFALLVER takes the
                        ' bar captions in the next case.
                        Case "COLUMN", "WATERFALLHOR"

                            ' The captions come from VELBENO_Language. Only their Text changes
                            ' here, never their position or visibility.
                            LblFrontColumnsPivot.Text = VELBENO_Language.LabFrontColumns
                            LblFrontColumnsStandard.Text = VELBENO_Language.LabFrontColumns
                            LblBackColumnsPivot.Text = VELBENO_Language.LabBackColumns
                            LblBackColumnsStandard.Text = VELBENO_Language.LabBackColumns

                        ' The vertical waterfall shares these bar captions.
                        Case "BAR", "WATERFALLVER"

                            LblFrontColumnsPivot.Text = VELBENO_Language.LabFrontBars
                            LblFrontColumnsStandard.Text = VELBENO_Language.LabFrontBars
                            LblBackColumnsPivot.Text = VELBENO_Language.LabBackBars
                            LblBackColumnsStandard.Text = VELBENO_Language.LabBackBars

                        ' Tornado charts present the front data as the left side and the back data
                        ' as the right side.
                        Case "TORNADO"

                            LblFrontColumnsPivot.Text = VELBENO_Language.LabTornadoLeft
                            LblFrontColumnsStandard.Text = VELBENO_Language.LabTornadoLeft
                            LblBackColumnsPivot.Text = VELBENO_Language.LabTornadoRight
                            LblBackColumnsStandard.Text = VELBENO_Language.LabTornadoRight

                        'Variance
                        Case "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "VARIANCEWATHOR", "VARIANCEWATVER"

                            ' All eight variance types show the same two captions.
                            LblFrontColumnsPivot.Text = VELBENO_Language.LabBaseData
                            LblFrontColumnsStandard.Text = VELBENO_Language.LabBaseData
                            LblBackColumnsPivot.Text = VELBENO_Language.LabComparisonData
                            LblBackColumnsStandard.Text = VELBENO_Language.LabComparisonData

                        ' Both football orientations show the same low and high captions.
                        Case "FOOTHOR", "FOOTVER"

                            LblFrontColumnsPivot.Text = VELBENO_Language.LabFootballLow
                            LblFrontColumnsStandard.Text = VELBENO_Language.LabFootballLow
                            LblBackColumnsPivot.Text = VELBENO_Language.LabFootballHigh
                            LblBackColumnsStandard.Text = VELBENO_Language.LabFootballHigh

                    End Select

                    ' Third pass: it looks up the names, picks pivot or cell-range mode, fills the
                    ' controls and stacks the panels.
                    Select Case ChartNameType

                        ' Thirteen types share this branch: column, bar, tornado, the eight
                        ' variance types and the two football types. Waterfalls have their own
                        ' branch below even though the first pass gave them a front name.
                        Case "COLUMN", "BAR", "TORNADO", "VARIANCEHORABS", "VARIANCEVERABS", "VARIANCEHORREL", "VARIANCEVERREL", "VARIANCEAREAZERO", "VARIANCEAREAINPUT", "VARIANCEWATHOR", "VARIANCEWATVER", "FOOTHOR", "FOOTVER"

                            ' Names.Item raises for an unknown name. Each lookup has its own empty
                            ' Catch, so a missing name only leaves its variable Nothing and the
                            ' lookups after it still run.
                            Try
                                ' DataFrontCommonName is set for all thirteen types here, so this
                                ' lookup fails only when the workbook lacks the name.
                                ObjectName1 = existingNames.Item(DataFrontCommonName)
                            Catch ex As Exception
                            End Try

                            ' Variance charts read their negative _PT name here and football
                            ' charts their high one, in the same slot as the column back name.
                            Try
                                ObjectName2 = existingNames.Item(DataBackCommonName)
                            Catch ex As Exception
                            End Try

                            ' Segment positions are fixed: 0 table, 1 sheet, 2 column, 3 grand
                            ' total, 4 sort, 5 axis. All six are read whenever the front name
                            ' exists. If its RefersTo holds fewer than six bracket pairs, Item
                            ' raises, the outer Catch logs it, and no panel is placed.
                            If ObjectName1 IsNot Nothing Then
                                ' RefersTo comes back as Object and is turned into text before
                                ' matching. For a RefersTo such as
                                ' "=[T][S][C][True][False][True]", the segments read as table T,
                                ' sheet S, column C and the flags True, False and True.
                                Dim referenceMatches As MatchCollection = structureReferencePattern.Matches(ObjectName1.RefersTo.ToString())
                                FrontTableName = referenceMatches.Item(0).Groups(1).Value
                                FrontSheetName = referenceMatches.Item(1).Groups(1).Value
                                ' The lazy pattern stops at the first "]", so a segment cannot
                                ' itself contain "]": from "[Sales]Q1]" only "Sales" is captured.
                                ' An empty pair "[]" gives "", which the pivot test reads as no
                                ' column.
                                FrontColumnName = referenceMatches.Item(2).Groups(1).Value
                                FrontGrandTotalName = referenceMatches.Item(3).Groups(1).Value
                                FrontSortName = referenceMatches.Item(4).Groups(1).Value
                                FrontAxisName = referenceMatches.Item(5).Groups(1).Value
                            End If

                            ' Reached only when the back _PT name exists. Without it,
                            ' BackColumnName stays Nothing.
                            If ObjectName2 IsNot Nothing Then
                                ' The back name supplies only its column, which is segment 2.
                                ' Table, sheet and the three flags come from the front name alone,
                                ' so the back name needs at least three bracket pairs and no more.
                                BackColumnName = structureReferencePattern.Matches(ObjectName2.RefersTo.ToString()).Item(2).Groups(1).Value
                            End If

                            ' String variables never assigned are Nothing, and VB string
                            ' comparison treats Nothing as "", so a missing name counts as having
                            ' no column. Pivot mode starts when either name has a non-empty column
                            ' segment. A _PT name that exists but carries an empty column leaves
                            ' isPivot False, and the cell-range branch runs instead.
                            If FrontColumnName <> "" Or BackColumnName <> "" Then
                                ' isPivot is a class field, so this value stays set after the
                                ' method returns.
                                isPivot = True
                            End If

                            ' isPivot now decides between combo boxes fed from a pivot table and
                            ' text boxes holding cell addresses.
                            Select Case isPivot

                                ' Pivot mode. The stored segments are matched against the combo
                                ' items, the check boxes are set from the flag text and the pivot
                                ' panels are stacked.
                                Case True

                                    'DATA PIVOT SECTION

                                    'the name of the pivot table name

                                    If CbxDataPivotName.Items.Contains("[" & FrontTableName & "]" & "[" & FrontSheetName & "]") Then
                                        ' Items.Contains compares whole items, so the combo is set
                                        ' only when it already lists this exact text. For table T
                                        ' and sheet S that text is "[T][S]". The items must be
                                        ' loaded before this runs; with no match, the combo keeps
                                        ' the blank from the reset above.
                                        CbxDataPivotName.Text = "[" & FrontTableName & "]" & "[" & FrontSheetName & "]"
                                    End If

                                    'the name of the pivot table columns
                                    CbxDataFrontColumnName.Text = ""
                                    ' The column combos were already blanked in the reset.
                                    ' Blanking them again here keeps them empty when the Contains
                                    ' tests below find no matching item.
                                    CbxDataBackColumnName.Text = ""

                                    'Data pivot columns SECTION

                                    If ObjectName1 IsNot Nothing Then
                                        ' The same rule applies to the column combos: a stored
                                        ' column that is no longer among the items leaves the
                                        ' combo blank. Its panel is still shown, because
                                        ' activation below depends only on the stored text.
                                        If CbxDataFrontColumnName.Items.Contains(FrontColumnName) Then
                                            ' For a stored column "Sales", the combo is set only
                                            ' if one of its items is exactly "Sales".
                                            CbxDataFrontColumnName.Text = FrontColumnName
                                        End If
                                    End If

                                    If ObjectName2 IsNot Nothing Then
                                        ' Items.Contains compares with string equality, so a
                                        ' stored "sales" does not match an item "Sales", and the
                                        ' back combo then stays blank.
                                        If CbxDataBackColumnName.Items.Contains(BackColumnName) Then
                                            CbxDataBackColumnName.Text = BackColumnName
                                        End If
                                    End If

                                    'Activation of Data sections

                                    If FrontColumnName <> "" Then
                                        ' These flags come from the stored column text, not from
                                        ' the combo. A stored column that the combo does not list
                                        ' still shows its panel, blank.
                                        isDataFrontPivot = True
                                    End If

                                    ' A back name whose column segment is empty leaves the back
                                    ' pivot panel hidden, even when the front column put the chart
                                    ' into pivot mode.
                                    If BackColumnName <> "" Then
                                        isDataBackPivot = True
                                    End If

                                    ' These lines convert the stored segment text to Boolean:
                                    ' "True" or "False", or a number (0 gives False, any other
                                    ' number True). Any other text raises InvalidCastException.
                                    ' The outer Catch then logs it, and this refill stops before
                                    ' any panel is positioned.
                                    CheckGrandTotal.Checked = FrontGrandTotalName
                                    ' Segment 4 drives the smart-sort box and segment 5 the axis
                                    ' box. A segment of "False" clears its box and a segment of
                                    ' "1" ticks it.
                                    CheckSmartSort.Checked = FrontSortName
                                    CheckAxisPivot.Checked = FrontAxisName

                                    ' Inside pivot mode only tornado charts do extra work. Every
                                    ' other type goes straight on to panel placement.
                                    Select Case ChartNameType

                                        ' Only tornado charts carry extra labels in pivot mode.
                                        Case "TORNADO"

                                            ' The _TOP_PIVOT lookup sits in its own Try, so a
                                            ' missing name leaves ObjectName30 as Nothing and
                                            ' nothing else happens.
                                            Try
                                                ' The _TOP_PIVOT name points at a cell whose value
                                                ' switches the label panel.
                                                LabelCleanName = ShapeCleanName & "_TOP_PIVOT"
                                                ' With base B the switch name is "B_TOP_PIVOT".
                                                ObjectName30 = existingNames.Item(LabelCleanName)
                                            Catch ex As Exception
                                            End Try

                                            ' Without a _TOP_PIVOT name the label panel stays off
                                            ' in pivot mode, whatever _TOP_LEFT and _TOP_RIGHT
                                            ' hold.
                                            If ObjectName30 IsNot Nothing Then

                                                ' RefersToRange raises when the name refers to a
                                                ' constant or formula rather than to cells. That
                                                ' also ends the refill in the outer Catch.
                                                ObjectRange1 = ObjectName30.RefersToRange
                                                ' CInt turns an empty cell into 0, because the
                                                ' interop Value is then Nothing. It rounds a
                                                ' fraction to a whole number, so 0.4 gives 0, and it
                                                ' raises for text or a multi-cell value; that raise
                                                ' goes to the outer Catch. TopLabCheckInt is a class
                                                ' field, so the value remains available after this
                                                ' method returns.
                                                TopLabCheckInt = CInt(ObjectRange1.Value)

                                                ' In pivot mode only a flag value of 0 shows the
                                                ' tornado label panel. The panel is then shown even
                                                ' when neither _TOP_LEFT nor _TOP_RIGHT exists, with
                                                ' its boxes left empty from the reset. The
                                                ' cell-range branch has no such flag: there, either
                                                ' label name alone turns the panel on.
                                                If TopLabCheckInt = 0 Then
                                                    ' CInt rounds halves to the nearest even number, so
                                                    ' a switch cell holding 0.5 or -0.4 gives 0 and
                                                    ' turns the panel on, while 1.5 gives 2 and leaves
                                                    ' it off.
                                                    isLabelTornado = True
                                                    ' _TOP_LEFT and _TOP_RIGHT are looked up only after
                                                    ' the switch cell gave 0. With any other value
                                                    ' neither name is read.
                                                    Try
                                                        ' Cleared before the lookup so the check below
                                                        ' depends on this lookup alone.
                                                        ObjectName11 = Nothing
                                                        ' With base B this is "B_TOP_LEFT".
                                                        TopLabelLeftCleanName = ShapeCleanName & "_TOP_LEFT"

                                                        ObjectName11 = existingNames.Item(TopLabelLeftCleanName)

                                                    Catch ex As Exception
                                                    End Try

                                                    ' The left label box is filled only when _TOP_LEFT
                                                    ' exists. Otherwise it keeps the blank from the
                                                    ' reset while the panel is still shown.
                                                    If ObjectName11 IsNot Nothing Then
                                                        ' ObjectRange1 held the _TOP_PIVOT cell until now.
                                                        ' From here on it refers to the left label range.
                                                        ObjectRange1 = ObjectName11.RefersToRange
                                                        ' In pivot mode nothing has been added to
                                                        ' rangeAddress before this point, so the list starts
                                                        ' empty either way.
                                                        rangeAddress.Clear()
                                                        ' A label name is scanned through its whole Formula
                                                        ' at once, while series names are walked cell by
                                                        ' cell. Only the first address group is shown.
                                                        cellMatches = cellAddressPattern.Matches(ObjectRange1.Formula)
                                                        ' Formula is read from the whole range at once. For
                                                        ' one cell it is that cell's formula text; for
                                                        ' several cells it is an array, whose conversion to
                                                        ' String for Matches raises and ends the refill in
                                                        ' the outer Catch. _TOP_LEFT therefore has to refer
                                                        ' to a single cell.
                                                        For Each cellMatch As Match In cellMatches
                                                            ' A formula such as =Data!B1&" "&Data!C1 adds
                                                            ' "Data!B1" and "Data!C1" here.
                                                            rangeAddress.Add(cellMatch.Value)
                                                        Next
                                                        ' Distinct compares exact text, so "$B$2", "B2" and
                                                        ' "Data!$B$2" stay as three entries even when they
                                                        ' name the same cell.
                                                        rangeAddress = rangeAddress.Distinct().ToList()
                                                        ' The grouped result must not be Nothing, because
                                                        ' its Count is read on the next line.
                                                        groupedAdressList = GroupAdjacentCells(rangeAddress)
                                                        ' Only the first group of the left label is shown.
                                                        If groupedAdressList.Count >= 1 Then
                                                            ' A group of two or more addresses is shown as
                                                            ' First:Last. The group ["Data!$B$2", "$B$3"] gives
                                                            ' "Data!$B$2:$B$3", with the sheet only on the first
                                                            ' address.
                                                            If groupedAdressList(0).Count > 1 Then
                                                                TxtTopLabelLeft.Text = groupedAdressList(0).First & ":" & groupedAdressList(0).Last
                                                            Else
                                                                ' A group holding a single address is shown as that
                                                                ' address alone, for example "Data!$B$2".
                                                                TxtTopLabelLeft.Text = groupedAdressList(0).First
                                                            End If
                                                        End If
                                                        ' Emptied after use, so the list holds nothing when
                                                        ' the method goes on to place panels.
                                                        rangeAddress.Clear()
                                                    End If

                                                    ' Mirrors the left-label lookup, for the right
                                                    ' label.
                                                    Try

                                                        ObjectName12 = Nothing
                                                        ' With base B this is "B_TOP_RIGHT".
                                                        TopLabelRightCleanName = ShapeCleanName & "_TOP_RIGHT"

                                                        ObjectName12 = existingNames.Item(TopLabelRightCleanName)

                                                    Catch ex As Exception
                                                    End Try

                                                    ' The right label goes through the same steps as the
                                                    ' left one, on its own variables.
                                                    If ObjectName12 IsNot Nothing Then
                                                        ' ObjectRange2 has not been used earlier in pivot
                                                        ' mode, so it now refers only to the right label
                                                        ' range.
                                                        ObjectRange2 = ObjectName12.RefersToRange
                                                        rangeAddressList.Clear()
                                                        ' As with _TOP_LEFT, a _TOP_RIGHT covering several
                                                        ' cells returns an array from Formula, and the
                                                        ' conversion for Matches ends the refill in the
                                                        ' outer Catch.
                                                        cellMatches = cellAddressPattern.Matches(ObjectRange2.Formula)
                                                        For Each cellMatch As Match In cellMatches
                                                            rangeAddressList.Add(cellMatch.Value)
                                                        Next
                                                        rangeAddressList = rangeAddressList.Distinct().ToList()
                                                        ' The right-label groups go into
                                                        ' groupedAdressListPivot, apart from the left-label
                                                        ' groups held in groupedAdressList.
                                                        groupedAdressListPivot = GroupAdjacentCells(rangeAddressList)
                                                        If groupedAdressListPivot.Count >= 1 Then
                                                            If groupedAdressListPivot(0).Count > 1 Then
                                                                ' Right-label groups of ["$D$2", "$D$3", "$D$4"]
                                                                ' show as "$D$2:$D$4".
                                                                TxtTopLabelRight.Text = groupedAdressListPivot(0).First & ":" & groupedAdressListPivot(0).Last
                                                            Else
                                                                TxtTopLabelRight.Text = groupedAdressListPivot(0).First
                                                            End If
                                                        End If
                                                        ' Cleared after use, like the left-label list.
                                                        rangeAddressList.Clear()
                                                    End If

                                                End If

                                            End If

                                    End Select

                                    'recalage des différents panel avec les cbx utilisés pour la sélection de la chart source

                                    PanelPivotMain.Location = StartPt
                                    ' Within this method panels are only ever made visible; none
                                    ' is hidden here, so a panel shown for an earlier chart keeps
                                    ' its Visible state.
                                    PanelPivotMain.Visible = True
                                    ' Panels are stacked downward from StartPt in a fixed order,
                                    ' and YPosition is always the bottom edge of the last panel
                                    ' placed. With StartPt at (0, 40) and PanelPivotMain 60 px
                                    ' high, YPosition becomes 100 and the front panel starts
                                    ' there; a 50 px front panel moves it to 150. Sections whose
                                    ' flag is off are skipped and leave no gap.
                                    YPosition = PanelPivotMain.Location.Y + PanelPivotMain.Height

                                    ' The front panel comes first among the data panels, directly
                                    ' under the main panel.
                                    If isDataFrontPivot = True Then
                                        ' X is fixed at StartPt.X for every stacked panel, so only
                                        ' Y changes on the way down the pane.
                                        PanelPivotColumnsFront.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotColumnsFront.Visible = True
                                        ' Adds this panel's Height to the running edge: a panel
                                        ' placed at 150 with Height 45 moves YPosition to 195.
                                        YPosition = PanelPivotColumnsFront.Location.Y + PanelPivotColumnsFront.Height
                                    End If

                                    ' The back panel goes under the front panel when both are on,
                                    ' or straight under the main panel when the front column was
                                    ' empty.
                                    If isDataBackPivot = True Then
                                        PanelPivotColumnsBack.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotColumnsBack.Visible = True
                                        ' With the front panel ending at 195 and a back panel 45
                                        ' px high, YPosition becomes 240.
                                        YPosition = PanelPivotColumnsBack.Location.Y + PanelPivotColumnsBack.Height
                                    End If

                                    ' The labels follow the back panel. With the main panel ending
                                    ' at 100, front and back panels 50 px each and a 40 px label
                                    ' panel, the labels sit from 200 to 240.
                                    If isLabelTornado = True Then
                                        PanelTornadoLabels.Location = New Point(StartPt.X, YPosition)
                                        PanelTornadoLabels.Visible = True
                                        ' YPosition after the label panel is where the settings
                                        ' panel starts.
                                        YPosition = PanelTornadoLabels.Location.Y + PanelTornadoLabels.Height
                                    End If

                                    ' The settings panel always follows the last data panel.
                                    PanelPivotSettings.Location = New Point(StartPt.X, YPosition)
                                    ' The settings panel is placed in every pivot refill of this
                                    ' family, whatever the flags.
                                    PanelPivotSettings.Visible = True
                                    ' The button position below is derived from this edge.
                                    YPosition = PanelPivotSettings.Location.Y + PanelPivotSettings.Height

                                    ' The button goes 6 px right of StartPt and 10 px under the
                                    ' bottom of the last panel placed. With YPosition at 210 it
                                    ' lands at Y 220.
                                    BtnUpdate.Location = New Point(StartPt.X + 6, YPosition + 10)
                                    ' The button is shown after every pivot refill of this family.
                                    BtnUpdate.Visible = True

                                ' Cell-range mode. Addresses are read from the formulas inside the
                                ' named cells and grouped into the text boxes.
                                Case False

                                    'DATA PT

                                    DataFrontCleanName = Replace(DataFrontCommonName, "_PT", "")

                                    ' Cell-range mode uses the same name without "_PT". Replace
                                    ' removes every "_PT" in the string, not only the one at the
                                    ' end. "B_DATA_FRONT_INPUT_PT" becomes "B_DATA_FRONT_INPUT".
                                    Try
                                        ' With base B the front name here is "B_DATA_FRONT_INPUT",
                                        ' or "B_DATA_POSITIVE_INPUT" for variance and
                                        ' "B_DATA_LOW_INPUT" for football.
                                        ObjectName11 = existingNames.Item(DataFrontCleanName)
                                    Catch ex As Exception
                                    End Try

                                    ' When the front name is missing, rangeAddress stays empty and
                                    ' the front boxes keep their blank text, while the front panel
                                    ' is still placed below.
                                    If ObjectName11 IsNot Nothing Then
                                        ' RefersToRange raises if the name refers to a constant or
                                        ' a formula rather than to cells. The outer Catch then
                                        ' logs it, and no panel is placed.
                                        ObjectRange1 = ObjectName11.RefersToRange
                                        ' Each cell of the named range holds a formula pointing at
                                        ' the source. The addresses come from those formulas, not
                                        ' from the cells' own addresses. Matches from every cell
                                        ' go into one list in cell order, so a 12-cell name whose
                                        ' cells each reference one source cell yields 12 addresses
                                        ' before duplicates are removed.
                                        For j As Integer = 1 To ObjectRange1.Count
                                            ' Item(j) on a one-area range walks along each row
                                            ' before moving down. For B2:C3 the order is B2, C2,
                                            ' B3, C3, and the addresses join the list in that
                                            ' order.
                                            existingRange = ObjectRange1.Item(j)
                                            ' A cell holding =Data!B5+Data!B6 adds "Data!B5" and
                                            ' "Data!B6". An empty cell has an empty Formula and
                                            ' adds nothing.
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                rangeAddress.Add(cellMatch.Value)
                                            Next
                                            ' Set to Nothing after each cell, so no cell carries
                                            ' over from one pass of the loop to the next.
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' With base B this is "B_DATA_BACK_INPUT",
                                    ' "B_DATA_NEGATIVE_INPUT" for variance, or "B_DATA_HIGH_INPUT"
                                    ' for football.
                                    DataBackCleanName = Replace(DataBackCommonName, "_PT", "")

                                    Try
                                        ' A missing back name leaves ObjectName12 as Nothing, the
                                        ' back list empty and the back panel hidden.
                                        ObjectName12 = existingNames.Item(DataBackCleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName12 IsNot Nothing Then
                                        ' Only a found back name shows the back panel. The front
                                        ' panel is shown whether or not its name was found.
                                        isDataBackActive = True
                                        ObjectRange2 = ObjectName12.RefersToRange
                                        ' Walks the back range in the same row-by-row order as the
                                        ' front range, adding to the back list only.
                                        For j As Integer = 1 To ObjectRange2.Count
                                            existingRange = ObjectRange2.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                ' Back addresses never mix with front ones, because
                                                ' each side has its own list.
                                                rangeAddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA AXIS PT

                                    AxisCleanName = ShapeCleanName & "_DATA_AXIS_INPUT"

                                    ' The _DATA_AXIS_INPUT name supplies the axis addresses.
                                    Try
                                        ' With base B this is "B_DATA_AXIS_INPUT".
                                        ObjectName13 = existingNames.Item(AxisCleanName)
                                    Catch ex As Exception
                                    End Try

                                    ' The input axis name is read whether or not the _DATA_AXIS
                                    ' name below exists.
                                    If ObjectName13 IsNot Nothing Then
                                        ObjectRange3 = ObjectName13.RefersToRange
                                        For j As Integer = 1 To ObjectRange3.Count
                                            existingRange = ObjectRange3.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                ' Axis addresses collect in simpleAdressList, which
                                                ' is grouped and written to the axis boxes after the
                                                ' front and back boxes.
                                                simpleAdressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' Blanked and rebuilt on the next line; the empty value is
                                    ' never used for a lookup.
                                    AxisCleanName = ""
                                    ' A second, separate name, _DATA_AXIS, decides whether the
                                    ' category panel is shown.
                                    AxisCleanName = ShapeCleanName & "_DATA_AXIS"

                                    Try
                                        ' ObjectName13 still holds the _DATA_AXIS_INPUT name from
                                        ' the lookup above. Without clearing it, a missing
                                        ' _DATA_AXIS name would leave that one in place and turn
                                        ' the category panel on.
                                        ObjectName13 = Nothing
                                        ' With base B this is "B_DATA_AXIS".
                                        ObjectName13 = existingNames.Item(AxisCleanName)
                                    Catch ex As Exception
                                    End Try

                                    ' In this chart family only the presence of _DATA_AXIS decides
                                    ' the category panel, and its cells are not read; the axis
                                    ' boxes come from _DATA_AXIS_INPUT alone. Addresses from
                                    ' _DATA_AXIS_INPUT still fill TxtXaxis1 to TxtXaxis4 when
                                    ' _DATA_AXIS is missing, but the category panel then stays
                                    ' hidden.
                                    If ObjectName13 IsNot Nothing Then
                                        ' The cells of _DATA_AXIS are not read in this family, so
                                        ' setting this flag is the only effect of finding the
                                        ' name.
                                        isAxisActive = True
                                    End If

                                    ' Several cells may reference the same source cell. Duplicates
                                    ' are removed before grouping so each address is listed once.
                                    rangeAddress = rangeAddress.Distinct().ToList()
                                    ' Groups are built from the de-duplicated front list, which is
                                    ' empty when the front name was missing.
                                    groupedAdressList = GroupAdjacentCells(rangeAddress)
                                    ' Only the first four groups reach the pane, one per box, in
                                    ' the order GroupAdjacentCells returns them; a fifth group and
                                    ' beyond is not shown. A group with several addresses shows
                                    ' its first and last joined by ":", so a group of B2, B3 and
                                    ' B4 shows "B2:B4". A single address is shown as it is.
                                    Dim frontCount As Integer = groupedAdressList.Count
                                    ' frontCount counts groups, not addresses. Ten addresses in
                                    ' two groups give 2, so only TxtFront1 and TxtFront2 are
                                    ' written.
                                    If frontCount >= 1 Then
                                        If groupedAdressList(0).Count > 1 Then
                                            ' A front group running from "Data!$B$2" to "$B$13"
                                            ' shows as "Data!$B$2:$B$13".
                                            TxtFront1.Text = groupedAdressList(0).First & ":" & groupedAdressList(0).Last
                                        Else
                                            TxtFront1.Text = groupedAdressList(0).First
                                        End If
                                    End If
                                    ' From the second group on, each box tests the count again, so
                                    ' with three groups TxtFront4 keeps its blank reset text.
                                    If frontCount >= 2 Then
                                        If groupedAdressList(1).Count > 1 Then
                                            TxtFront2.Text = groupedAdressList(1).First & ":" & groupedAdressList(1).Last
                                        Else
                                            TxtFront2.Text = groupedAdressList(1).First
                                        End If
                                    End If
                                    If frontCount >= 3 Then
                                        If groupedAdressList(2).Count > 1 Then
                                            TxtFront3.Text = groupedAdressList(2).First & ":" & groupedAdressList(2).Last
                                        Else
                                            TxtFront3.Text = groupedAdressList(2).First
                                        End If
                                    End If
                                    If frontCount >= 4 Then
                                        If groupedAdressList(3).Count > 1 Then
                                            TxtFront4.Text = groupedAdressList(3).First & ":" & groupedAdressList(3).Last
                                        Else
                                            TxtFront4.Text = groupedAdressList(3).First
                                        End If
                                    End If

                                    ' Back addresses follow the same four-box rule, into TxtBack1
                                    ' to TxtBack4.
                                    rangeAddressList = rangeAddressList.Distinct().ToList()
                                    ' Back groups are built apart from the front groups, so the
                                    ' two sides can have different group counts.
                                    groupedAdressListPivot = GroupAdjacentCells(rangeAddressList)
                                    ' A backCount of 3 fills TxtBack1 to TxtBack3 and leaves
                                    ' TxtBack4 blank.
                                    Dim backCount As Integer = groupedAdressListPivot.Count
                                    If backCount >= 1 Then
                                        If groupedAdressListPivot(0).Count > 1 Then
                                            TxtBack1.Text = groupedAdressListPivot(0).First & ":" & groupedAdressListPivot(0).Last
                                        Else
                                            TxtBack1.Text = groupedAdressListPivot(0).First
                                        End If
                                    End If
                                    If backCount >= 2 Then
                                        If groupedAdressListPivot(1).Count > 1 Then
                                            TxtBack2.Text = groupedAdressListPivot(1).First & ":" & groupedAdressListPivot(1).Last
                                        Else
                                            TxtBack2.Text = groupedAdressListPivot(1).First
                                        End If
                                    End If
                                    If backCount >= 3 Then
                                        If groupedAdressListPivot(2).Count > 1 Then
                                            TxtBack3.Text = groupedAdressListPivot(2).First & ":" & groupedAdressListPivot(2).Last
                                        Else
                                            TxtBack3.Text = groupedAdressListPivot(2).First
                                        End If
                                    End If
                                    If backCount >= 4 Then
                                        If groupedAdressListPivot(3).Count > 1 Then
                                            TxtBack4.Text = groupedAdressListPivot(3).First & ":" & groupedAdressListPivot(3).Last
                                        Else
                                            TxtBack4.Text = groupedAdressListPivot(3).First
                                        End If
                                    End If

                                    ' Axis addresses follow the same four-box rule, into TxtXaxis1
                                    ' to TxtXaxis4.
                                    simpleAdressList = simpleAdressList.Distinct().ToList()
                                    ' In this branch the axis groups come from _DATA_AXIS_INPUT
                                    ' alone.
                                    Dim axisGroups As List(Of List(Of String)) = GroupAdjacentCells(simpleAdressList)
                                    ' With two groups, TxtXaxis1 and TxtXaxis2 are written and the
                                    ' other two axis boxes stay blank.
                                    Dim axisCount As Integer = axisGroups.Count
                                    If axisCount >= 1 Then
                                        If axisGroups(0).Count > 1 Then
                                            TxtXaxis1.Text = axisGroups(0).First & ":" & axisGroups(0).Last
                                        Else
                                            TxtXaxis1.Text = axisGroups(0).First
                                        End If
                                    End If
                                    If axisCount >= 2 Then
                                        If axisGroups(1).Count > 1 Then
                                            TxtXaxis2.Text = axisGroups(1).First & ":" & axisGroups(1).Last
                                        Else
                                            TxtXaxis2.Text = axisGroups(1).First
                                        End If
                                    End If
                                    If axisCount >= 3 Then
                                        If axisGroups(2).Count > 1 Then
                                            TxtXaxis3.Text = axisGroups(2).First & ":" & axisGroups(2).Last
                                        Else
                                            TxtXaxis3.Text = axisGroups(2).First
                                        End If
                                    End If
                                    If axisCount >= 4 Then
                                        If axisGroups(3).Count > 1 Then
                                            TxtXaxis4.Text = axisGroups(3).First & ":" & axisGroups(3).Last
                                        Else
                                            TxtXaxis4.Text = axisGroups(3).First
                                        End If
                                    End If

                                    ' In cell-range mode tornado labels have no switch cell. The
                                    ' panel is shown as soon as either _TOP_LEFT or _TOP_RIGHT
                                    ' exists.
                                    If ChartNameType = "TORNADO" Then

                                        ' Runs after the front and back boxes are filled, so
                                        ' reusing the front and back variables for the labels
                                        ' cannot change those boxes.
                                        Try
                                            ' ObjectName11 still holds the _DATA_FRONT_INPUT name
                                            ' found above. Clearing it first makes the check below
                                            ' depend on this lookup alone. Without the clear, a
                                            ' missing _TOP_LEFT name would leave the front data
                                            ' name in place, and its formula would be shown as the
                                            ' left label.
                                            ObjectName11 = Nothing
                                            ' With base B this is "B_TOP_LEFT", the same name the
                                            ' pivot branch reads.
                                            TopLabelLeftCleanName = ShapeCleanName & "_TOP_LEFT"
                                            ObjectName11 = existingNames.Item(TopLabelLeftCleanName)
                                        Catch ex As Exception
                                        End Try

                                        If ObjectName11 IsNot Nothing Then
                                            ' Set as soon as the name is found and before its
                                            ' range is read, so a _TOP_LEFT whose formula yields
                                            ' no address still turns the panel on, with a blank
                                            ' box.
                                            isLabelTornado = True
                                            ' ObjectRange1 held the front data range until now.
                                            ' From here on it refers to the left label range.
                                            ObjectRange1 = ObjectName11.RefersToRange
                                            ' rangeAddress still holds the front addresses, which
                                            ' were already written to the front boxes. Clearing it
                                            ' keeps them out of the left label address.
                                            rangeAddress.Clear()
                                            ' The Formula of the whole label range is scanned in
                                            ' one call, not cell by cell, so a _TOP_LEFT covering
                                            ' several cells raises here just as in the pivot
                                            ' branch.
                                            cellMatches = cellAddressPattern.Matches(ObjectRange1.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                rangeAddress.Add(cellMatch.Value)
                                            Next
                                            ' Label duplicates are removed the same way as series
                                            ' addresses.
                                            rangeAddress = rangeAddress.Distinct().ToList()
                                            groupedAdressList = GroupAdjacentCells(rangeAddress)
                                            If groupedAdressList.Count >= 1 Then
                                                If groupedAdressList(0).Count > 1 Then
                                                    ' Only the first group is written, so a label
                                                    ' formula that yields two groups shows just the
                                                    ' first one.
                                                    TxtTopLabelLeft.Text = groupedAdressList(0).First & ":" & groupedAdressList(0).Last
                                                Else
                                                    TxtTopLabelLeft.Text = groupedAdressList(0).First
                                                End If
                                            End If
                                            ' Emptied so that no label address is left in the
                                            ' front list.
                                            rangeAddress.Clear()
                                        End If

                                        Try
                                            ' ObjectName12 may still hold the back data name. For
                                            ' the same reason as ObjectName11, it is cleared so
                                            ' that name is never read as the right label when
                                            ' _TOP_RIGHT is missing.
                                            ObjectName12 = Nothing
                                            ' With base B this is "B_TOP_RIGHT".
                                            TopLabelRightCleanName = ShapeCleanName & "_TOP_RIGHT"
                                            ObjectName12 = existingNames.Item(TopLabelRightCleanName)
                                        Catch ex As Exception
                                        End Try

                                        If ObjectName12 IsNot Nothing Then
                                            ' May set the flag a second time after the left label
                                            ' did; the result is the same.
                                            isLabelTornado = True
                                            ' ObjectRange2 held the back data range until now.
                                            ' From here on it refers to the right label range.
                                            ObjectRange2 = ObjectName12.RefersToRange
                                            ' rangeAddressList still holds the back addresses. It
                                            ' is cleared so they do not end up in the right label
                                            ' address.
                                            rangeAddressList.Clear()
                                            ' As with _TOP_LEFT, the Formula of the whole range is
                                            ' scanned in one call.
                                            cellMatches = cellAddressPattern.Matches(ObjectRange2.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                rangeAddressList.Add(cellMatch.Value)
                                            Next
                                            rangeAddressList = rangeAddressList.Distinct().ToList()
                                            ' The right-label groups replace the back groups in
                                            ' this variable, after the back boxes have already
                                            ' been filled.
                                            groupedAdressListPivot = GroupAdjacentCells(rangeAddressList)
                                            If groupedAdressListPivot.Count >= 1 Then
                                                If groupedAdressListPivot(0).Count > 1 Then
                                                    TxtTopLabelRight.Text = groupedAdressListPivot(0).First & ":" & groupedAdressListPivot(0).Last
                                                Else
                                                    TxtTopLabelRight.Text = groupedAdressListPivot(0).First
                                                End If
                                            End If
                                            ' Emptied after use, like the left-label list.
                                            rangeAddressList.Clear()
                                        End If

                                    End If

                                    ' In cell-range mode the front panel always comes first, and
                                    ' it is shown even when no front name was found.
                                    PanelStandardColumnsFront.Location = StartPt
                                    ' Panel placement starts only after every box is filled, so
                                    ' the layout reflects the final state of the flags.
                                    PanelStandardColumnsFront.Visible = True
                                    ' With StartPt at (0, 40) and a front panel 80 px high,
                                    ' YPosition becomes 120.
                                    YPosition = PanelStandardColumnsFront.Location.Y + PanelStandardColumnsFront.Height

                                    ' Back, category and label panels follow in that order, each
                                    ' only when its flag is set.
                                    If isDataBackActive = True Then
                                        ' The back panel appears only when the back name was
                                        ' found.
                                        PanelStandardColumnsBack.Location = New Point(StartPt.X, YPosition)
                                        PanelStandardColumnsBack.Visible = True
                                        YPosition = PanelStandardColumnsBack.Location.Y + PanelStandardColumnsBack.Height
                                    End If
                                    If isAxisActive = True Then
                                        ' The category panel goes under the back panel, or right
                                        ' under the front panel when no back name exists.
                                        PanelStandardCategory.Location = New Point(StartPt.X, YPosition)
                                        PanelStandardCategory.Visible = True
                                        YPosition = PanelStandardCategory.Location.Y + PanelStandardCategory.Height
                                    End If

                                    ' The label panel is the last panel, placed under the category
                                    ' panel when that panel is shown.
                                    If isLabelTornado = True Then
                                        PanelTornadoLabels.Location = New Point(StartPt.X, YPosition)
                                        PanelTornadoLabels.Visible = True
                                        YPosition = PanelTornadoLabels.Location.Y + PanelTornadoLabels.Height
                                    End If

                                    ' With StartPt at (0, 40), an 80 px front panel, no back panel
                                    ' and a 60 px category panel, YPosition ends at 180 and the
                                    ' button lands at (6, 190).
                                    BtnUpdate.Location = New Point(StartPt.X + 6, YPosition + 10)
                                    BtnUpdate.Visible = True

                            End Select

                        ' Waterfalls have one series, so pivot mode depends on the front column
                        ' alone.
                        Case "WATERFALLHOR", "WATERFALLVER"

                            ' The waterfall branch repeats the front lookup on its own, apart from
                            ' the column branch above.
                            Try
                                ObjectName1 = existingNames.Item(DataFrontCommonName)
                            Catch ex As Exception
                            End Try

                            ' The waterfall _PT name is parsed with the same six fixed positions
                            ' as the column family.
                            If ObjectName1 IsNot Nothing Then
                                Dim referenceMatches As MatchCollection = structureReferencePattern.Matches(ObjectName1.RefersTo.ToString())
                                FrontTableName = referenceMatches.Item(0).Groups(1).Value
                                FrontSheetName = referenceMatches.Item(1).Groups(1).Value
                                FrontColumnName = referenceMatches.Item(2).Groups(1).Value
                                FrontGrandTotalName = referenceMatches.Item(3).Groups(1).Value
                                FrontSortName = referenceMatches.Item(4).Groups(1).Value
                                FrontAxisName = referenceMatches.Item(5).Groups(1).Value
                            End If

                            ' Only the front column is tested, since waterfalls have no back _PT
                            ' name built for them.
                            If FrontColumnName <> "" Then
                                isPivot = True
                            End If

                            Select Case isPivot

                                ' In waterfall pivot mode the main, front and settings panels are
                                ' shown, never the back panel.
                                Case True

                                    ' Both column combos are blanked before the table and front
                                    ' combos are set; the back combo stays blank throughout this
                                    ' branch.
                                    CbxDataFrontColumnName.Text = ""
                                    CbxDataBackColumnName.Text = ""

                                    ' The same "[table][sheet]" match as in the column family.
                                    If CbxDataPivotName.Items.Contains("[" & FrontTableName & "]" & "[" & FrontSheetName & "]") Then
                                        CbxDataPivotName.Text = "[" & FrontTableName & "]" & "[" & FrontSheetName & "]"
                                    End If

                                    ' No ObjectName1 test is needed here: isPivot is True only if
                                    ' FrontColumnName is non-empty, and that requires the front
                                    ' _PT name to have been found and parsed.
                                    If CbxDataFrontColumnName.Items.Contains(FrontColumnName) Then
                                        CbxDataFrontColumnName.Text = FrontColumnName
                                    End If

                                    ' Same Boolean conversion rule as in the column branch: text
                                    ' that is not "True", "False" or a number raises and stops the
                                    ' refill.
                                    CheckGrandTotal.Checked = FrontGrandTotalName
                                    ' The smart-sort and axis flags come from the same front name
                                    ' as the column.
                                    CheckSmartSort.Checked = FrontSortName
                                    CheckAxisPivot.Checked = FrontAxisName

                                    ' Always True here, because isPivot was set from this same
                                    ' test.
                                    If FrontColumnName <> "" Then
                                        isDataFrontPivot = True
                                    End If

                                    ' A waterfall never shows the back column panel.
                                    isDataBackPivot = False

                                    ' The main panel starts at StartPt, as in the other pivot
                                    ' branches.
                                    PanelPivotMain.Location = StartPt
                                    PanelPivotMain.Visible = True
                                    ' With StartPt at (0, 40) and a main panel 60 px high, the
                                    ' front panel goes to Y 100.
                                    YPosition = PanelPivotMain.Location.Y + PanelPivotMain.Height

                                    If isDataFrontPivot = True Then
                                        PanelPivotColumnsFront.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotColumnsFront.Visible = True
                                        YPosition = PanelPivotColumnsFront.Location.Y + PanelPivotColumnsFront.Height
                                    End If

                                    ' Never taken for waterfalls because of the assignment above;
                                    ' the block keeps the same stacking order as the column
                                    ' family.
                                    If isDataBackPivot = True Then
                                        PanelPivotColumnsBack.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotColumnsBack.Visible = True
                                        YPosition = PanelPivotColumnsBack.Location.Y + PanelPivotColumnsBack.Height
                                    End If

                                    ' The settings panel follows the front panel directly, because
                                    ' the back panel is skipped.
                                    PanelPivotSettings.Location = New Point(StartPt.X, YPosition)
                                    PanelPivotSettings.Visible = True
                                    YPosition = PanelPivotSettings.Location.Y + PanelPivotSettings.Height

                                    ' With the main panel ending at 100, a 50 px front panel and a
                                    ' 60 px settings panel, YPosition ends at 210 and the button
                                    ' lands at Y 220.
                                    BtnUpdate.Location = New Point(StartPt.X + 6, YPosition + 10)
                                    BtnUpdate.Visible = True

                                ' Waterfall cell-range mode reads front and axis addresses. No
                                ' tornado label lookup happens here.
                                Case False

                                    'DATA 1 PT

                                    DataFrontCleanName = Replace(DataFrontCommonName, "_PT", "")

                                    Try
                                        ' With base B this is "B_DATA_FRONT_INPUT".
                                        ObjectName11 = existingNames.Item(DataFrontCleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName11 IsNot Nothing Then
                                        ObjectRange1 = ObjectName11.RefersToRange
                                        ' Front cells are walked row by row, the same as in the
                                        ' column family.
                                        For j As Integer = 1 To ObjectRange1.Count
                                            existingRange = ObjectRange1.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                rangeAddress.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' DataBackCommonName is never assigned for waterfalls, so no
                                    ' back name built from the base is looked up here.
                                    DataBackCleanName = Replace(DataBackCommonName, "_PT", "")

                                    Try
                                        ObjectName12 = existingNames.Item(DataBackCleanName)
                                    Catch ex As Exception
                                    End Try

                                    ' If this lookup does return a name, the back flag is set and
                                    ' the back panel is placed below.
                                    If ObjectName12 IsNot Nothing Then
                                        isDataBackActive = True
                                        ObjectRange2 = ObjectName12.RefersToRange
                                        For j As Integer = 1 To ObjectRange2.Count
                                            existingRange = ObjectRange2.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                rangeAddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA AXIS PT

                                    AxisCleanName = ShapeCleanName & "_DATA_AXIS_INPUT"

                                    Try
                                        ' With base B this is "B_DATA_AXIS_INPUT", as in the
                                        ' column family.
                                        ObjectName13 = existingNames.Item(AxisCleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName13 IsNot Nothing Then
                                        ObjectRange3 = ObjectName13.RefersToRange
                                        For j As Integer = 1 To ObjectRange3.Count
                                            existingRange = ObjectRange3.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                simpleAdressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    AxisCleanName = ""
                                    ' With base B this is "B_DATA_AXIS".
                                    AxisCleanName = ShapeCleanName & "_DATA_AXIS"

                                    Try
                                        ObjectName13 = Nothing
                                        ' Cleared for the same reason as in the column branch, so
                                        ' a missing _DATA_AXIS name cannot leave the input name in
                                        ' place.
                                        ObjectName13 = existingNames.Item(AxisCleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName13 IsNot Nothing Then
                                        ' In this branch the _DATA_AXIS name both turns the
                                        ' category panel on and adds addresses.
                                        isAxisActive = True
                                        ' Unlike the column family, waterfall, line and stacked
                                        ' charts also read the _DATA_AXIS cells into the same axis
                                        ' list. Addresses from both names are merged there before
                                        ' duplicates are removed and the list is grouped.
                                        ObjectRange3 = ObjectName13.RefersToRange
                                        For j As Integer = 1 To ObjectRange3.Count
                                            existingRange = ObjectRange3.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                ' _DATA_AXIS addresses follow the _DATA_AXIS_INPUT
                                                ' ones in the same list, so the input addresses come
                                                ' first when the list is grouped.
                                                simpleAdressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' Front addresses are de-duplicated and grouped exactly as in
                                    ' the column family.
                                    rangeAddress = rangeAddress.Distinct().ToList()
                                    groupedAdressList = GroupAdjacentCells(rangeAddress)
                                    Dim frontCount As Integer = groupedAdressList.Count
                                    ' With a single front group only TxtFront1 is written.
                                    If frontCount >= 1 Then
                                        If groupedAdressList(0).Count > 1 Then
                                            TxtFront1.Text = groupedAdressList(0).First & ":" & groupedAdressList(0).Last
                                        Else
                                            TxtFront1.Text = groupedAdressList(0).First
                                        End If
                                    End If
                                    If frontCount >= 2 Then
                                        If groupedAdressList(1).Count > 1 Then
                                            TxtFront2.Text = groupedAdressList(1).First & ":" & groupedAdressList(1).Last
                                        Else
                                            TxtFront2.Text = groupedAdressList(1).First
                                        End If
                                    End If
                                    If frontCount >= 3 Then
                                        If groupedAdressList(2).Count > 1 Then
                                            TxtFront3.Text = groupedAdressList(2).First & ":" & groupedAdressList(2).Last
                                        Else
                                            TxtFront3.Text = groupedAdressList(2).First
                                        End If
                                    End If
                                    If frontCount >= 4 Then
                                        If groupedAdressList(3).Count > 1 Then
                                            TxtFront4.Text = groupedAdressList(3).First & ":" & groupedAdressList(3).Last
                                        Else
                                            TxtFront4.Text = groupedAdressList(3).First
                                        End If
                                    End If

                                    ' Addresses from both axis names are de-duplicated together,
                                    ' so a cell listed by both with identical text appears once.
                                    simpleAdressList = simpleAdressList.Distinct().ToList()
                                    ' The merged list is grouped once, after both axis names have
                                    ' been read.
                                    Dim axisGroups As List(Of List(Of String)) = GroupAdjacentCells(simpleAdressList)
                                    Dim axisCount As Integer = axisGroups.Count
                                    If axisCount >= 1 Then
                                        If axisGroups(0).Count > 1 Then
                                            TxtXaxis1.Text = axisGroups(0).First & ":" & axisGroups(0).Last
                                        Else
                                            TxtXaxis1.Text = axisGroups(0).First
                                        End If
                                    End If
                                    If axisCount >= 2 Then
                                        If axisGroups(1).Count > 1 Then
                                            TxtXaxis2.Text = axisGroups(1).First & ":" & axisGroups(1).Last
                                        Else
                                            TxtXaxis2.Text = axisGroups(1).First
                                        End If
                                    End If
                                    If axisCount >= 3 Then
                                        If axisGroups(2).Count > 1 Then
                                            TxtXaxis3.Text = axisGroups(2).First & ":" & axisGroups(2).Last
                                        Else
                                            TxtXaxis3.Text = axisGroups(2).First
                                        End If
                                    End If
                                    If axisCount >= 4 Then
                                        If axisGroups(3).Count > 1 Then
                                            TxtXaxis4.Text = axisGroups(3).First & ":" & axisGroups(3).Last
                                        Else
                                            TxtXaxis4.Text = axisGroups(3).First
                                        End If
                                    End If

                                    ' Waterfalls get no tornado label panel.
                                    PanelStandardColumnsFront.Location = StartPt
                                    ' The waterfall front panel is placed at StartPt, with no main
                                    ' panel above it.
                                    PanelStandardColumnsFront.Visible = True
                                    ' With StartPt at (0, 40) and a front panel 80 px high,
                                    ' YPosition becomes 120.
                                    YPosition = PanelStandardColumnsFront.Location.Y + PanelStandardColumnsFront.Height

                                    ' Shown only if the back lookup above returned a name.
                                    If isDataBackActive = True Then
                                        PanelStandardColumnsBack.Location = New Point(StartPt.X, YPosition)
                                        PanelStandardColumnsBack.Visible = True
                                        YPosition = PanelStandardColumnsBack.Location.Y + PanelStandardColumnsBack.Height
                                    End If
                                    ' The category panel follows, under the back panel when that
                                    ' panel is shown.
                                    If isAxisActive = True Then
                                        PanelStandardCategory.Location = New Point(StartPt.X, YPosition)
                                        PanelStandardCategory.Visible = True
                                        YPosition = PanelStandardCategory.Location.Y + PanelStandardCategory.Height
                                    End If

                                    ' The button ends 10 px under the last panel placed, as in the
                                    ' column family.
                                    BtnUpdate.Location = New Point(StartPt.X + 6, YPosition + 10)
                                    BtnUpdate.Visible = True

                            End Select

                        ' Line and step charts have up to six series, each with its own _PT name.
                        Case "LINE", "STEP"

                            ' Six separate lookups, each in its own Try, so a missing series 3
                            ' does not stop series 4 to 6 from being found.
                            Try
                                ' With base B this is "B_DATA1_INPUT_PT".
                                ObjectName3 = existingNames.Item(Line1CommonName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName4 = existingNames.Item(Line2CommonName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName5 = existingNames.Item(Line3CommonName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName6 = existingNames.Item(Line4CommonName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName7 = existingNames.Item(Line5CommonName)
                            Catch ex As Exception
                            End Try

                            Try
                                ' With base B this is "B_DATA6_INPUT_PT". No seventh or eighth
                                ' series is looked up for line charts.
                                ObjectName8 = existingNames.Item(Line6CommonName)
                            Catch ex As Exception
                            End Try

                            ' Table, sheet and the three flags come from series 1 only. If series
                            ' 1 has no name, the pivot combo is matched against "[][]".
                            If ObjectName3 IsNot Nothing Then
                                ' The _PT name of series 1 must hold all six segments; fewer
                                ' raises in the outer Catch.
                                Dim referenceMatches As MatchCollection = structureReferencePattern.Matches(ObjectName3.RefersTo.ToString())
                                FrontTableName = referenceMatches.Item(0).Groups(1).Value
                                FrontSheetName = referenceMatches.Item(1).Groups(1).Value
                                ' The column of series 1 comes from the same position 2 as the
                                ' front column of the column family.
                                Line1ColumnName = referenceMatches.Item(2).Groups(1).Value
                                FrontGrandTotalName = referenceMatches.Item(3).Groups(1).Value
                                FrontSortName = referenceMatches.Item(4).Groups(1).Value
                                FrontAxisName = referenceMatches.Item(5).Groups(1).Value
                            End If

                            ' Series 2 to 6 supply only their column segment.
                            If ObjectName4 IsNot Nothing Then
                                ' Series 2 needs only three segments, because only position 2 is
                                ' read.
                                Line2ColumnName = structureReferencePattern.Matches(ObjectName4.RefersTo.ToString()).Item(2).Groups(1).Value
                            End If

                            If ObjectName5 IsNot Nothing Then
                                Line3ColumnName = structureReferencePattern.Matches(ObjectName5.RefersTo.ToString()).Item(2).Groups(1).Value
                            End If

                            If ObjectName6 IsNot Nothing Then
                                Line4ColumnName = structureReferencePattern.Matches(ObjectName6.RefersTo.ToString()).Item(2).Groups(1).Value
                            End If

                            If ObjectName7 IsNot Nothing Then
                                Line5ColumnName = structureReferencePattern.Matches(ObjectName7.RefersTo.ToString()).Item(2).Groups(1).Value
                            End If

                            If ObjectName8 IsNot Nothing Then
                                Line6ColumnName = structureReferencePattern.Matches(ObjectName8.RefersTo.ToString()).Item(2).Groups(1).Value
                            End If

                            ' Pivot mode starts as soon as any of the six series has a column.
                            If Line1ColumnName <> "" Or Line2ColumnName <> "" Or Line3ColumnName <> "" Or Line4ColumnName <> "" Or Line5ColumnName <> "" Or Line6ColumnName <> "" Then
                                ' A single non-empty series column turns pivot mode on. The other
                                ' series then follow the pivot layout even if their names hold no
                                ' column.
                                isPivot = True
                            End If

                            Select Case isPivot

                                ' Line pivot mode. The table combo, one combo per found series and
                                ' the three flags are set, and the series panels are stacked.
                                Case True

                                    ' Series 1 supplies the table and sheet for all six series.
                                    If CbxDataPivotName.Items.Contains("[" & FrontTableName & "]" & "[" & FrontSheetName & "]") Then
                                        CbxDataPivotName.Text = "[" & FrontTableName & "]" & "[" & FrontSheetName & "]"
                                    End If

                                    ' IsNot Nothing is a different test from the <> "" used above.
                                    ' A series name that was found but holds an empty column
                                    ' segment still turns its panel on, while a series whose name
                                    ' is missing stays Nothing and keeps its panel hidden.
                                    If Line1ColumnName IsNot Nothing Then
                                        ' A series name that exists turns its panel on even when
                                        ' its column is not among the combo items, which leaves
                                        ' the combo blank.
                                        isLine1Active = True
                                        ' CbxDataPivotName1 is matched against the column of
                                        ' series 1 only.
                                        If CbxDataPivotName1.Items.Contains(Line1ColumnName) Then
                                            CbxDataPivotName1.Text = Line1ColumnName
                                        End If
                                    End If

                                    If Line2ColumnName IsNot Nothing Then
                                        isLine2Active = True
                                        ' CbxDataPivotName2 is matched against the column of
                                        ' series 2 only, with the same exact-text rule.
                                        If CbxDataPivotName2.Items.Contains(Line2ColumnName) Then
                                            CbxDataPivotName2.Text = Line2ColumnName
                                        End If
                                    End If

                                    If Line3ColumnName IsNot Nothing Then
                                        isLine3Active = True
                                        If CbxDataPivotName3.Items.Contains(Line3ColumnName) Then
                                            CbxDataPivotName3.Text = Line3ColumnName
                                        End If
                                    End If

                                    If Line4ColumnName IsNot Nothing Then
                                        isLine4Active = True
                                        If CbxDataPivotName4.Items.Contains(Line4ColumnName) Then
                                            CbxDataPivotName4.Text = Line4ColumnName
                                        End If
                                    End If

                                    If Line5ColumnName IsNot Nothing Then
                                        isLine5Active = True
                                        If CbxDataPivotName5.Items.Contains(Line5ColumnName) Then
                                            CbxDataPivotName5.Text = Line5ColumnName
                                        End If
                                    End If

                                    ' Series 6 is the last; line charts have no combo for a
                                    ' seventh series.
                                    If Line6ColumnName IsNot Nothing Then
                                        isLine6Active = True
                                        If CbxDataPivotName6.Items.Contains(Line6ColumnName) Then
                                            CbxDataPivotName6.Text = Line6ColumnName
                                        End If
                                    End If

                                    ' The flags come from series 1, with the same Boolean
                                    ' conversion rule as in the column branch.
                                    CheckGrandTotal.Checked = FrontGrandTotalName
                                    ' The three flags come from series 1 only, and they are set
                                    ' before any panel is placed.
                                    CheckSmartSort.Checked = FrontSortName
                                    CheckAxisPivot.Checked = FrontAxisName

                                    ' Line panels stack in series order under the main panel,
                                    ' followed by settings and then the button.
                                    PanelPivotMain.Location = StartPt
                                    ' The main panel always comes first in pivot mode.
                                    PanelPivotMain.Visible = True
                                    YPosition = PanelPivotMain.Location.Y + PanelPivotMain.Height

                                    ' With the main panel ending at 100, series 1 and 3 present
                                    ' and each series panel 40 px high, series 1 sits at 100,
                                    ' series 3 at 140, and the settings panel starts at 180.
                                    If isLine1Active = True Then
                                        PanelPivotLine1.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotLine1.Visible = True
                                        YPosition = PanelPivotLine1.Location.Y + PanelPivotLine1.Height
                                    End If

                                    ' When series 2 is missing no gap is left; the next present
                                    ' series takes its place.
                                    If isLine2Active = True Then
                                        PanelPivotLine2.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotLine2.Visible = True
                                        YPosition = PanelPivotLine2.Location.Y + PanelPivotLine2.Height
                                    End If

                                    If isLine3Active = True Then
                                        PanelPivotLine3.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotLine3.Visible = True
                                        YPosition = PanelPivotLine3.Location.Y + PanelPivotLine3.Height
                                    End If

                                    If isLine4Active = True Then
                                        PanelPivotLine4.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotLine4.Visible = True
                                        YPosition = PanelPivotLine4.Location.Y + PanelPivotLine4.Height
                                    End If

                                    If isLine5Active = True Then
                                        PanelPivotLine5.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotLine5.Visible = True
                                        YPosition = PanelPivotLine5.Location.Y + PanelPivotLine5.Height
                                    End If

                                    ' The sixth line panel is the last possible one before the
                                    ' settings panel.
                                    If isLine6Active = True Then
                                        PanelPivotLine6.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotLine6.Visible = True
                                        YPosition = PanelPivotLine6.Location.Y + PanelPivotLine6.Height
                                    End If

                                    ' The settings panel follows the last series panel placed.
                                    PanelPivotSettings.Location = New Point(StartPt.X, YPosition)
                                    PanelPivotSettings.Visible = True
                                    YPosition = PanelPivotSettings.Location.Y + PanelPivotSettings.Height

                                    ' With the settings panel ending at 240 the button lands at Y
                                    ' 250.
                                    BtnUpdate.Location = New Point(StartPt.X + 6, YPosition + 10)
                                    BtnUpdate.Visible = True

                                ' Line cell-range mode. Each series gets its own address list and
                                ' boxes, the axis is merged from two names, and LineList records
                                ' the series found.
                                Case False

                                    ' There is one address list per series, so each series fills
                                    ' its own four boxes: TxtLine11 to TxtLine14 for series 1, up
                                    ' to TxtLine61 to TxtLine64 for series 6.
                                    Dim line1AddressList As New List(Of String)
                                    ' The lists are kept apart so the groups of one series never
                                    ' spill into another series' boxes.
                                    Dim line2AddressList As New List(Of String)
                                    Dim line3AddressList As New List(Of String)
                                    Dim line4AddressList As New List(Of String)
                                    Dim line5AddressList As New List(Of String)
                                    Dim line6AddressList As New List(Of String)

                                    'DATA1 PT

                                    Line1CleanName = Replace(Line1CommonName, "_PT", "")

                                    ' Each series has its own cell-range name; for series 1 it is
                                    ' base & "_DATA1_INPUT".
                                    Try
                                        ' With base B this is "B_DATA1_INPUT".
                                        ObjectName14 = existingNames.Item(Line1CleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName14 IsNot Nothing Then
                                        ' A series counts as active when its name exists, even if
                                        ' none of its cells yield an address.
                                        isLine1Active = True
                                        ' ObjectRange4 holds series 1 in this branch; in the
                                        ' stacked branch it first holds a label range.
                                        ObjectRange4 = ObjectName14.RefersToRange
                                        ' Cells are walked row by row, so a series name over
                                        ' C2:C13 gives twelve cells in order from C2 to C13.
                                        For j As Integer = 1 To ObjectRange4.Count
                                            existingRange = ObjectRange4.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                line1AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA2 PT

                                    Line2CleanName = Replace(Line2CommonName, "_PT", "")

                                    Try
                                        ' With base B this is "B_DATA2_INPUT".
                                        ObjectName15 = existingNames.Item(Line2CleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName15 IsNot Nothing Then
                                        ' Series 2 can be active when series 1 is not, because
                                        ' each flag depends only on its own name.
                                        isLine2Active = True
                                        ObjectRange5 = ObjectName15.RefersToRange
                                        For j As Integer = 1 To ObjectRange5.Count
                                            existingRange = ObjectRange5.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                line2AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA3 PT

                                    Line3CleanName = Replace(Line3CommonName, "_PT", "")

                                    Try
                                        ' With base B this is "B_DATA3_INPUT".
                                        ObjectName16 = existingNames.Item(Line3CleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName16 IsNot Nothing Then
                                        isLine3Active = True
                                        ObjectRange6 = ObjectName16.RefersToRange
                                        For j As Integer = 1 To ObjectRange6.Count
                                            existingRange = ObjectRange6.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                line3AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA4 PT

                                    Line4CleanName = Replace(Line4CommonName, "_PT", "")

                                    Try
                                        ' With base B this is "B_DATA4_INPUT".
                                        ObjectName17 = existingNames.Item(Line4CleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName17 IsNot Nothing Then
                                        isLine4Active = True
                                        ObjectRange7 = ObjectName17.RefersToRange
                                        For j As Integer = 1 To ObjectRange7.Count
                                            existingRange = ObjectRange7.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                line4AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA5 PT

                                    Line5CleanName = Replace(Line5CommonName, "_PT", "")

                                    Try
                                        ' With base B this is "B_DATA5_INPUT".
                                        ObjectName18 = existingNames.Item(Line5CleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName18 IsNot Nothing Then
                                        isLine5Active = True
                                        ObjectRange8 = ObjectName18.RefersToRange
                                        For j As Integer = 1 To ObjectRange8.Count
                                            existingRange = ObjectRange8.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                line5AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA6 PT

                                    Line6CleanName = Replace(Line6CommonName, "_PT", "")

                                    Try
                                        ' With base B this is "B_DATA6_INPUT".
                                        ObjectName19 = existingNames.Item(Line6CleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName19 IsNot Nothing Then
                                        isLine6Active = True
                                        ObjectRange9 = ObjectName19.RefersToRange
                                        For j As Integer = 1 To ObjectRange9.Count
                                            existingRange = ObjectRange9.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                line6AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA AXIS

                                    AxisCleanName = ShapeCleanName & "_DATA_AXIS_INPUT"

                                    Try
                                        ' With base B this is "B_DATA_AXIS_INPUT".
                                        ObjectName13 = existingNames.Item(AxisCleanName)
                                    Catch ex As Exception
                                    End Try

                                    ' The input axis name is read whether or not the _DATA_AXIS
                                    ' name exists.
                                    If ObjectName13 IsNot Nothing Then
                                        ObjectRange3 = ObjectName13.RefersToRange
                                        For j As Integer = 1 To ObjectRange3.Count
                                            existingRange = ObjectRange3.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                simpleAdressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' Blanked and then rebuilt; the empty value is never looked
                                    ' up.
                                    AxisCleanName = ""
                                    AxisCleanName = ShapeCleanName & "_DATA_AXIS"

                                    Try
                                        ObjectName13 = Nothing
                                        ' Cleared for the same reason as in the column branch.
                                        ObjectName13 = existingNames.Item(AxisCleanName)
                                    Catch ex As Exception
                                    End Try

                                    ' Here _DATA_AXIS both switches the category panel on and adds
                                    ' its cells to the axis list.
                                    If ObjectName13 IsNot Nothing Then
                                        ' The category panel depends on _DATA_AXIS alone, even
                                        ' when _DATA_AXIS_INPUT already added addresses.
                                        isAxisActive = True
                                        ' _DATA_AXIS cells join the list after the
                                        ' _DATA_AXIS_INPUT cells. The Distinct below removes any
                                        ' repeat of exactly the same text between them.
                                        ObjectRange3 = ObjectName13.RefersToRange
                                        For j As Integer = 1 To ObjectRange3.Count
                                            existingRange = ObjectRange3.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                simpleAdressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' Each series fills at most four boxes, and further groups are
                                    ' not shown.
                                    line1AddressList = line1AddressList.Distinct().ToList()
                                    ' The groups of series 1 fill TxtLine11 to TxtLine14.
                                    Dim line1Groups As List(Of List(Of String)) = GroupAdjacentCells(line1AddressList)
                                    ' A series whose name was missing has an empty list, and its
                                    ' boxes keep their blank text.
                                    Dim line1Count As Integer = line1Groups.Count
                                    If line1Count >= 1 Then
                                        If line1Groups(0).Count > 1 Then
                                            ' A series group running from "Data!$C$2" to "$C$13"
                                            ' shows as "Data!$C$2:$C$13".
                                            TxtLine11.Text = line1Groups(0).First & ":" & line1Groups(0).Last
                                        Else
                                            TxtLine11.Text = line1Groups(0).First
                                        End If
                                    End If
                                    If line1Count >= 2 Then
                                        If line1Groups(1).Count > 1 Then
                                            TxtLine12.Text = line1Groups(1).First & ":" & line1Groups(1).Last
                                        Else
                                            TxtLine12.Text = line1Groups(1).First
                                        End If
                                    End If
                                    If line1Count >= 3 Then
                                        If line1Groups(2).Count > 1 Then
                                            TxtLine13.Text = line1Groups(2).First & ":" & line1Groups(2).Last
                                        Else
                                            TxtLine13.Text = line1Groups(2).First
                                        End If
                                    End If
                                    If line1Count >= 4 Then
                                        If line1Groups(3).Count > 1 Then
                                            TxtLine14.Text = line1Groups(3).First & ":" & line1Groups(3).Last
                                        Else
                                            TxtLine14.Text = line1Groups(3).First
                                        End If
                                    End If

                                    line2AddressList = line2AddressList.Distinct().ToList()
                                    ' The groups of series 2 fill TxtLine21 to TxtLine24.
                                    Dim line2Groups As List(Of List(Of String)) = GroupAdjacentCells(line2AddressList)
                                    Dim line2Count As Integer = line2Groups.Count
                                    If line2Count >= 1 Then
                                        If line2Groups(0).Count > 1 Then
                                            TxtLine21.Text = line2Groups(0).First & ":" & line2Groups(0).Last
                                        Else
                                            TxtLine21.Text = line2Groups(0).First
                                        End If
                                    End If
                                    If line2Count >= 2 Then
                                        If line2Groups(1).Count > 1 Then
                                            TxtLine22.Text = line2Groups(1).First & ":" & line2Groups(1).Last
                                        Else
                                            TxtLine22.Text = line2Groups(1).First
                                        End If
                                    End If
                                    If line2Count >= 3 Then
                                        If line2Groups(2).Count > 1 Then
                                            TxtLine23.Text = line2Groups(2).First & ":" & line2Groups(2).Last
                                        Else
                                            TxtLine23.Text = line2Groups(2).First
                                        End If
                                    End If
                                    If line2Count >= 4 Then
                                        If line2Groups(3).Count > 1 Then
                                            TxtLine24.Text = line2Groups(3).First & ":" & line2Groups(3).Last
                                        Else
                                            TxtLine24.Text = line2Groups(3).First
                                        End If
                                    End If

                                    line3AddressList = line3AddressList.Distinct().ToList()
                                    ' The groups of series 3 fill TxtLine31 to TxtLine34.
                                    Dim line3Groups As List(Of List(Of String)) = GroupAdjacentCells(line3AddressList)
                                    Dim line3Count As Integer = line3Groups.Count
                                    If line3Count >= 1 Then
                                        If line3Groups(0).Count > 1 Then
                                            TxtLine31.Text = line3Groups(0).First & ":" & line3Groups(0).Last
                                        Else
                                            TxtLine31.Text = line3Groups(0).First
                                        End If
                                    End If
                                    If line3Count >= 2 Then
                                        If line3Groups(1).Count > 1 Then
                                            TxtLine32.Text = line3Groups(1).First & ":" & line3Groups(1).Last
                                        Else
                                            TxtLine32.Text = line3Groups(1).First
                                        End If
                                    End If
                                    If line3Count >= 3 Then
                                        If line3Groups(2).Count > 1 Then
                                            TxtLine33.Text = line3Groups(2).First & ":" & line3Groups(2).Last
                                        Else
                                            TxtLine33.Text = line3Groups(2).First
                                        End If
                                    End If
                                    If line3Count >= 4 Then
                                        If line3Groups(3).Count > 1 Then
                                            TxtLine34.Text = line3Groups(3).First & ":" & line3Groups(3).Last
                                        Else
                                            TxtLine34.Text = line3Groups(3).First
                                        End If
                                    End If

                                    line4AddressList = line4AddressList.Distinct().ToList()
                                    ' The groups of series 4 fill TxtLine41 to TxtLine44.
                                    Dim line4Groups As List(Of List(Of String)) = GroupAdjacentCells(line4AddressList)
                                    Dim line4Count As Integer = line4Groups.Count
                                    If line4Count >= 1 Then
                                        If line4Groups(0).Count > 1 Then
                                            TxtLine41.Text = line4Groups(0).First & ":" & line4Groups(0).Last
                                        Else
                                            TxtLine41.Text = line4Groups(0).First
                                        End If
                                    End If
                                    If line4Count >= 2 Then
                                        If line4Groups(1).Count > 1 Then
                                            TxtLine42.Text = line4Groups(1).First & ":" & line4Groups(1).Last
                                        Else
                                            TxtLine42.Text = line4Groups(1).First
                                        End If
                                    End If
                                    If line4Count >= 3 Then
                                        If line4Groups(2).Count > 1 Then
                                            TxtLine43.Text = line4Groups(2).First & ":" & line4Groups(2).Last
                                        Else
                                            TxtLine43.Text = line4Groups(2).First
                                        End If
                                    End If
                                    If line4Count >= 4 Then
                                        If line4Groups(3).Count > 1 Then
                                            TxtLine44.Text = line4Groups(3).First & ":" & line4Groups(3).Last
                                        Else
                                            TxtLine44.Text = line4Groups(3).First
                                        End If
                                    End If

                                    line5AddressList = line5AddressList.Distinct().ToList()
                                    ' The groups of series 5 fill TxtLine51 to TxtLine54.
                                    Dim line5Groups As List(Of List(Of String)) = GroupAdjacentCells(line5AddressList)
                                    Dim line5Count As Integer = line5Groups.Count
                                    If line5Count >= 1 Then
                                        If line5Groups(0).Count > 1 Then
                                            TxtLine51.Text = line5Groups(0).First & ":" & line5Groups(0).Last
                                        Else
                                            TxtLine51.Text = line5Groups(0).First
                                        End If
                                    End If
                                    If line5Count >= 2 Then
                                        If line5Groups(1).Count > 1 Then
                                            TxtLine52.Text = line5Groups(1).First & ":" & line5Groups(1).Last
                                        Else
                                            TxtLine52.Text = line5Groups(1).First
                                        End If
                                    End If
                                    If line5Count >= 3 Then
                                        If line5Groups(2).Count > 1 Then
                                            TxtLine53.Text = line5Groups(2).First & ":" & line5Groups(2).Last
                                        Else
                                            TxtLine53.Text = line5Groups(2).First
                                        End If
                                    End If
                                    If line5Count >= 4 Then
                                        If line5Groups(3).Count > 1 Then
                                            TxtLine54.Text = line5Groups(3).First & ":" & line5Groups(3).Last
                                        Else
                                            TxtLine54.Text = line5Groups(3).First
                                        End If
                                    End If

                                    line6AddressList = line6AddressList.Distinct().ToList()
                                    ' The groups of series 6 fill TxtLine61 to TxtLine64.
                                    Dim line6Groups As List(Of List(Of String)) = GroupAdjacentCells(line6AddressList)
                                    Dim line6Count As Integer = line6Groups.Count
                                    If line6Count >= 1 Then
                                        If line6Groups(0).Count > 1 Then
                                            TxtLine61.Text = line6Groups(0).First & ":" & line6Groups(0).Last
                                        Else
                                            TxtLine61.Text = line6Groups(0).First
                                        End If
                                    End If
                                    If line6Count >= 2 Then
                                        If line6Groups(1).Count > 1 Then
                                            TxtLine62.Text = line6Groups(1).First & ":" & line6Groups(1).Last
                                        Else
                                            TxtLine62.Text = line6Groups(1).First
                                        End If
                                    End If
                                    If line6Count >= 3 Then
                                        If line6Groups(2).Count > 1 Then
                                            TxtLine63.Text = line6Groups(2).First & ":" & line6Groups(2).Last
                                        Else
                                            TxtLine63.Text = line6Groups(2).First
                                        End If
                                    End If
                                    If line6Count >= 4 Then
                                        If line6Groups(3).Count > 1 Then
                                            TxtLine64.Text = line6Groups(3).First & ":" & line6Groups(3).Last
                                        Else
                                            TxtLine64.Text = line6Groups(3).First
                                        End If
                                    End If

                                    simpleAdressList = simpleAdressList.Distinct().ToList()
                                    ' The merged axis list is grouped once, after both axis names
                                    ' have been read.
                                    Dim axisGroups As List(Of List(Of String)) = GroupAdjacentCells(simpleAdressList)
                                    Dim axisCount As Integer = axisGroups.Count
                                    If axisCount >= 1 Then
                                        If axisGroups(0).Count > 1 Then
                                            TxtXaxis1.Text = axisGroups(0).First & ":" & axisGroups(0).Last
                                        Else
                                            TxtXaxis1.Text = axisGroups(0).First
                                        End If
                                    End If
                                    If axisCount >= 2 Then
                                        If axisGroups(1).Count > 1 Then
                                            TxtXaxis2.Text = axisGroups(1).First & ":" & axisGroups(1).Last
                                        Else
                                            TxtXaxis2.Text = axisGroups(1).First
                                        End If
                                    End If
                                    If axisCount >= 3 Then
                                        If axisGroups(2).Count > 1 Then
                                            TxtXaxis3.Text = axisGroups(2).First & ":" & axisGroups(2).Last
                                        Else
                                            TxtXaxis3.Text = axisGroups(2).First
                                        End If
                                    End If
                                    If axisCount >= 4 Then
                                        If axisGroups(3).Count > 1 Then
                                            TxtXaxis4.Text = axisGroups(3).First & ":" & axisGroups(3).Last
                                        Else
                                            TxtXaxis4.Text = axisGroups(3).First
                                        End If
                                    End If

                                    ' LineList gets the numbers of the series whose names exist,
                                    ' in ascending order. With series 1, 2 and 4 present it holds
                                    ' 1, 2, 4. In pivot mode it stays empty.
                                    If isLine1Active = True Then
                                        ' LineList holds series numbers, not box indexes: with
                                        ' series 2 and 5 present it holds 2 and 5.
                                        LineList.Add(1)
                                    End If
                                    If isLine2Active = True Then
                                        LineList.Add(2)
                                    End If
                                    If isLine3Active = True Then
                                        LineList.Add(3)
                                    End If
                                    If isLine4Active = True Then
                                        LineList.Add(4)
                                    End If
                                    If isLine5Active = True Then
                                        LineList.Add(5)
                                    End If
                                    If isLine6Active = True Then
                                        ' Six is the highest number a line chart can add.
                                        LineList.Add(6)
                                    End If

                                    ' LineIndex is set to 1 together with the fresh LineList. The
                                    ' pivot branch does not set it.
                                    LineIndex = 1

                                    ' In cell-range mode the line container panel takes StartPt;
                                    ' no front or back panel is used.
                                    PanelStandardLine.Location = StartPt
                                    PanelStandardLine.Visible = True
                                    ' The first series panel goes 35 px down within its parent
                                    ' control, because Location is relative to the parent.
                                    ' YPosition below is taken from PanelStandardLine alone.
                                    PanelStandardLine1.Location = New Point(0, 35)
                                    ' Only the first series panel is positioned and shown here,
                                    ' whatever series exist, while the boxes of series 2 to 6 are
                                    ' filled all the same.
                                    PanelStandardLine1.Visible = True
                                    ' With StartPt at (0, 40) and a container 200 px high,
                                    ' YPosition becomes 240 whatever series are present.
                                    YPosition = PanelStandardLine.Location.Y + PanelStandardLine.Height

                                    ' The category panel sits directly under the line container.
                                    If isAxisActive = True Then
                                        PanelStandardCategory.Location = New Point(StartPt.X, YPosition)
                                        PanelStandardCategory.Visible = True
                                        YPosition = PanelStandardCategory.Location.Y + PanelStandardCategory.Height
                                    End If

                                    ' With the category panel ending at 300 the button lands at
                                    ' (6, 310).
                                    BtnUpdate.Location = New Point(StartPt.X + 6, YPosition + 10)
                                    BtnUpdate.Visible = True

                            End Select

                        ' Stacked charts have up to eight layers. Their eight label names are
                        ' looked up in both modes, though only the cell-range branch reads them.
                        Case "STACKEDHORSTD", "STACKEDVERSTD"

                            ' Eight separate layer lookups, each in its own Try.
                            Try
                                ' With base B this is "B_DATA_FRONT1_INPUT_PT".
                                ObjectName3 = existingNames.Item(Line1CommonName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName4 = existingNames.Item(Line2CommonName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName5 = existingNames.Item(Line3CommonName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName6 = existingNames.Item(Line4CommonName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName7 = existingNames.Item(Line5CommonName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName8 = existingNames.Item(Line6CommonName)
                            Catch ex As Exception
                            End Try

                            Try
                                ' Layers 7 and 8 exist only for stacked charts and use ObjectName9
                                ' and ObjectName10.
                                ObjectName9 = existingNames.Item(Line7CommonName)
                            Catch ex As Exception
                            End Try

                            Try
                                ' With base B this is "B_DATA_FRONT8_INPUT_PT".
                                ObjectName10 = existingNames.Item(Line8CommonName)
                            Catch ex As Exception
                            End Try

                            ' Label names are used as built, with no "_PT" to drop.
                            Try
                                ' With base B this is "B_DATA_LABEL1". In pivot mode the name is
                                ' found but never read.
                                ObjectName22 = existingNames.Item(Label1CleanName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName23 = existingNames.Item(Label2CleanName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName24 = existingNames.Item(Label3CleanName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName25 = existingNames.Item(Label4CleanName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName26 = existingNames.Item(Label5CleanName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName27 = existingNames.Item(Label6CleanName)
                            Catch ex As Exception
                            End Try

                            Try
                                ObjectName28 = existingNames.Item(Label7CleanName)
                            Catch ex As Exception
                            End Try

                            Try
                                ' With base B this is "B_DATA_LABEL8".
                                ObjectName29 = existingNames.Item(Label8CleanName)
                            Catch ex As Exception
                            End Try

                            ' Table, sheet and flags come from layer 1 only, as for line charts.
                            If ObjectName3 IsNot Nothing Then
                                ' The _PT name of layer 1 must hold all six segments, as series 1
                                ' must for line charts.
                                Dim referenceMatches As MatchCollection = structureReferencePattern.Matches(ObjectName3.RefersTo.ToString())
                                FrontTableName = referenceMatches.Item(0).Groups(1).Value
                                FrontSheetName = referenceMatches.Item(1).Groups(1).Value
                                ' The column of layer 1 comes from position 2.
                                Line1ColumnName = referenceMatches.Item(2).Groups(1).Value
                                FrontGrandTotalName = referenceMatches.Item(3).Groups(1).Value
                                FrontSortName = referenceMatches.Item(4).Groups(1).Value
                                FrontAxisName = referenceMatches.Item(5).Groups(1).Value
                            End If

                            If ObjectName4 IsNot Nothing Then
                                ' Layers 2 to 8 need only three segments each.
                                Line2ColumnName = structureReferencePattern.Matches(ObjectName4.RefersTo.ToString()).Item(2).Groups(1).Value
                            End If

                            If ObjectName5 IsNot Nothing Then
                                Line3ColumnName = structureReferencePattern.Matches(ObjectName5.RefersTo.ToString()).Item(2).Groups(1).Value
                            End If

                            If ObjectName6 IsNot Nothing Then
                                Line4ColumnName = structureReferencePattern.Matches(ObjectName6.RefersTo.ToString()).Item(2).Groups(1).Value
                            End If

                            If ObjectName7 IsNot Nothing Then
                                Line5ColumnName = structureReferencePattern.Matches(ObjectName7.RefersTo.ToString()).Item(2).Groups(1).Value
                            End If

                            If ObjectName8 IsNot Nothing Then
                                Line6ColumnName = structureReferencePattern.Matches(ObjectName8.RefersTo.ToString()).Item(2).Groups(1).Value
                            End If

                            If ObjectName9 IsNot Nothing Then
                                ' The column of layer 7; only stacked charts read a seventh
                                ' column.
                                Line7ColumnName = structureReferencePattern.Matches(ObjectName9.RefersTo.ToString()).Item(2).Groups(1).Value
                            End If

                            If ObjectName10 IsNot Nothing Then
                                Line8ColumnName = structureReferencePattern.Matches(ObjectName10.RefersTo.ToString()).Item(2).Groups(1).Value
                            End If

                            ' Pivot mode starts as soon as any of the eight layers has a column.
                            If Line1ColumnName <> "" Or Line2ColumnName <> "" Or Line3ColumnName <> "" Or Line4ColumnName <> "" Or Line5ColumnName <> "" Or Line6ColumnName <> "" Or Line7ColumnName <> "" Or Line8ColumnName <> "" Then
                                ' Any one of the eight layer columns is enough for pivot mode.
                                isPivot = True
                            End If

                            Select Case isPivot

                                ' Stacked pivot mode. Layer combos take the place of the line
                                ' combos, and layer panels take the place of the line panels.
                                Case True

                                    ' Layer 1 supplies the table and sheet for all eight layers.
                                    If CbxDataPivotName.Items.Contains("[" & FrontTableName & "]" & "[" & FrontSheetName & "]") Then
                                        CbxDataPivotName.Text = "[" & FrontTableName & "]" & "[" & FrontSheetName & "]"
                                    End If

                                    ' Same IsNot Nothing rule as for line series: a found layer
                                    ' name with an empty column still shows its panel.
                                    If Line1ColumnName IsNot Nothing Then
                                        ' The layer flags reuse the isLineN variables; here flag n
                                        ' means layer n.
                                        isLine1Active = True
                                        ' CbxLayerPivotName1 is matched against the column of
                                        ' layer 1 only.
                                        If CbxLayerPivotName1.Items.Contains(Line1ColumnName) Then
                                            CbxLayerPivotName1.Text = Line1ColumnName
                                        End If
                                    End If

                                    If Line2ColumnName IsNot Nothing Then
                                        isLine2Active = True
                                        If CbxLayerPivotName2.Items.Contains(Line2ColumnName) Then
                                            CbxLayerPivotName2.Text = Line2ColumnName
                                        End If
                                    End If

                                    If Line3ColumnName IsNot Nothing Then
                                        isLine3Active = True
                                        If CbxLayerPivotName3.Items.Contains(Line3ColumnName) Then
                                            CbxLayerPivotName3.Text = Line3ColumnName
                                        End If
                                    End If

                                    If Line4ColumnName IsNot Nothing Then
                                        isLine4Active = True
                                        If CbxLayerPivotName4.Items.Contains(Line4ColumnName) Then
                                            CbxLayerPivotName4.Text = Line4ColumnName
                                        End If
                                    End If

                                    If Line5ColumnName IsNot Nothing Then
                                        isLine5Active = True
                                        If CbxLayerPivotName5.Items.Contains(Line5ColumnName) Then
                                            CbxLayerPivotName5.Text = Line5ColumnName
                                        End If
                                    End If

                                    If Line6ColumnName IsNot Nothing Then
                                        isLine6Active = True
                                        If CbxLayerPivotName6.Items.Contains(Line6ColumnName) Then
                                            CbxLayerPivotName6.Text = Line6ColumnName
                                        End If
                                    End If

                                    If Line7ColumnName IsNot Nothing Then
                                        isLine7Active = True
                                        If CbxLayerPivotName7.Items.Contains(Line7ColumnName) Then
                                            CbxLayerPivotName7.Text = Line7ColumnName
                                        End If
                                    End If

                                    ' Layer 8 is the last possible layer.
                                    If Line8ColumnName IsNot Nothing Then
                                        isLine8Active = True
                                        If CbxLayerPivotName8.Items.Contains(Line8ColumnName) Then
                                            CbxLayerPivotName8.Text = Line8ColumnName
                                        End If
                                    End If

                                    ' Same Boolean conversion rule as in the column branch.
                                    CheckGrandTotal.Checked = FrontGrandTotalName
                                    ' The flags come from layer 1, with the same conversion rule
                                    ' as in the other branches.
                                    CheckSmartSort.Checked = FrontSortName
                                    CheckAxisPivot.Checked = FrontAxisName

                                    ' The main panel always comes first.
                                    PanelPivotMain.Location = StartPt
                                    PanelPivotMain.Visible = True
                                    YPosition = PanelPivotMain.Location.Y + PanelPivotMain.Height

                                    ' Layer panels stack in layer order under the main panel.
                                    If isLine1Active = True Then
                                        ' With the main panel ending at 100 and layer panels 30 px
                                        ' high, layers 1, 2 and 4 sit at 100, 130 and 160.
                                        PanelPivotLayer1.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotLayer1.Visible = True
                                        YPosition = PanelPivotLayer1.Location.Y + PanelPivotLayer1.Height
                                    End If

                                    If isLine2Active = True Then
                                        PanelPivotLayer2.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotLayer2.Visible = True
                                        YPosition = PanelPivotLayer2.Location.Y + PanelPivotLayer2.Height
                                    End If

                                    If isLine3Active = True Then
                                        PanelPivotLayer3.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotLayer3.Visible = True
                                        YPosition = PanelPivotLayer3.Location.Y + PanelPivotLayer3.Height
                                    End If

                                    If isLine4Active = True Then
                                        PanelPivotLayer4.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotLayer4.Visible = True
                                        YPosition = PanelPivotLayer4.Location.Y + PanelPivotLayer4.Height
                                    End If

                                    If isLine5Active = True Then
                                        PanelPivotLayer5.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotLayer5.Visible = True
                                        YPosition = PanelPivotLayer5.Location.Y + PanelPivotLayer5.Height
                                    End If

                                    If isLine6Active = True Then
                                        PanelPivotLayer6.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotLayer6.Visible = True
                                        YPosition = PanelPivotLayer6.Location.Y + PanelPivotLayer6.Height
                                    End If

                                    If isLine7Active = True Then
                                        PanelPivotLayer7.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotLayer7.Visible = True
                                        YPosition = PanelPivotLayer7.Location.Y + PanelPivotLayer7.Height
                                    End If

                                    ' The eighth layer panel is the last one before the settings
                                    ' panel.
                                    If isLine8Active = True Then
                                        PanelPivotLayer8.Location = New Point(StartPt.X, YPosition)
                                        PanelPivotLayer8.Visible = True
                                        YPosition = PanelPivotLayer8.Location.Y + PanelPivotLayer8.Height
                                    End If

                                    ' The settings panel follows the last layer panel placed.
                                    PanelPivotSettings.Location = New Point(StartPt.X, YPosition)
                                    PanelPivotSettings.Visible = True
                                    YPosition = PanelPivotSettings.Location.Y + PanelPivotSettings.Height

                                    ' With the settings panel ending at 260 the button lands at Y
                                    ' 270.
                                    BtnUpdate.Location = New Point(StartPt.X + 6, YPosition + 10)
                                    BtnUpdate.Visible = True

                                ' Stacked cell-range mode. Labels are read first, then the layers
                                ' and the axis; after that the boxes are filled, the label
                                ' controls shown and LayerList built.
                                Case False

                                    ' There is one address list per layer and per label. Layer
                                    ' groups fill TxtLayer11 to TxtLayer14 for layer 1, up to
                                    ' TxtLayer81 to TxtLayer84 for layer 8.
                                    Dim layer1AddressList As New List(Of String)
                                    ' One list per layer and one per label keeps every group set
                                    ' separate.
                                    Dim layer2AddressList As New List(Of String)
                                    Dim layer3AddressList As New List(Of String)
                                    Dim layer4AddressList As New List(Of String)
                                    Dim layer5AddressList As New List(Of String)
                                    Dim layer6AddressList As New List(Of String)
                                    Dim layer7AddressList As New List(Of String)
                                    Dim layer8AddressList As New List(Of String)
                                    ' The label lists are filled from the cells one row below each
                                    ' label cell.
                                    Dim label1AddressList As New List(Of String)
                                    Dim label2AddressList As New List(Of String)
                                    Dim label3AddressList As New List(Of String)
                                    Dim label4AddressList As New List(Of String)
                                    Dim label5AddressList As New List(Of String)
                                    Dim label6AddressList As New List(Of String)
                                    Dim label7AddressList As New List(Of String)
                                    Dim label8AddressList As New List(Of String)
                                    ' A label counts as active when its name exists. Its box,
                                    ' buttons and caption are shown near the end of this branch.
                                    Dim isLabel1Active As Boolean = False
                                    ' The label flags are local to this branch and only drive the
                                    ' visibility of the label controls.
                                    Dim isLabel2Active As Boolean = False
                                    Dim isLabel3Active As Boolean = False
                                    Dim isLabel4Active As Boolean = False
                                    Dim isLabel5Active As Boolean = False
                                    Dim isLabel6Active As Boolean = False
                                    Dim isLabel7Active As Boolean = False
                                    Dim isLabel8Active As Boolean = False

                                    'DATA LABELS

                                    If ObjectName22 IsNot Nothing Then
                                        ' The flag is set before the range is read, so a label
                                        ' name whose cells yield no address still shows its box,
                                        ' blank.
                                        isLabel1Active = True
                                        ' ObjectRange4 holds the label 1 range until the reset
                                        ' further down.
                                        ObjectRange4 = ObjectName22.RefersToRange
                                        ' For label 1 over E10:E12 the loop reads E11, E12 and E13
                                        ' after the offset.
                                        For j As Integer = 1 To ObjectRange4.Count
                                            ' Item(j) gives the label cell itself; the next line
                                            ' moves one row down from it.
                                            existingRange = ObjectRange4.Item(j)
                                            ' Each label is read from the cell one row below each
                                            ' cell of its name: for a name on row 10, the formula
                                            ' on row 11 gives the source address. The layer names
                                            ' below are read in place, without this offset.
                                            existingRange = existingRange.Offset(1, 0)
                                            ' The address comes from the formula in the offset
                                            ' cell, not from the label cell itself.
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                label1AddressList.Add(cellMatch.Value)
                                            Next
                                            ' Drops the offset cell before the next label cell is
                                            ' taken.
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' Label 2 uses ObjectRange5 with the same one-row offset.
                                    If ObjectName23 IsNot Nothing Then
                                        isLabel2Active = True
                                        ObjectRange5 = ObjectName23.RefersToRange
                                        For j As Integer = 1 To ObjectRange5.Count
                                            existingRange = ObjectRange5.Item(j)
                                            ' Offset(1, 0) raises for a label cell on the sheet's
                                            ' last row; the outer Catch then logs it.
                                            existingRange = existingRange.Offset(1, 0)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                label2AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' Label 3 uses ObjectRange6 with the same one-row offset.
                                    If ObjectName24 IsNot Nothing Then
                                        isLabel3Active = True
                                        ObjectRange6 = ObjectName24.RefersToRange
                                        For j As Integer = 1 To ObjectRange6.Count
                                            existingRange = ObjectRange6.Item(j)
                                            existingRange = existingRange.Offset(1, 0)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                label3AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' Label 4 uses ObjectRange7 with the same one-row offset.
                                    If ObjectName25 IsNot Nothing Then
                                        isLabel4Active = True
                                        ObjectRange7 = ObjectName25.RefersToRange
                                        For j As Integer = 1 To ObjectRange7.Count
                                            existingRange = ObjectRange7.Item(j)
                                            existingRange = existingRange.Offset(1, 0)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                label4AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' Label 5 uses ObjectRange8 with the same one-row offset.
                                    If ObjectName26 IsNot Nothing Then
                                        isLabel5Active = True
                                        ObjectRange8 = ObjectName26.RefersToRange
                                        For j As Integer = 1 To ObjectRange8.Count
                                            existingRange = ObjectRange8.Item(j)
                                            existingRange = existingRange.Offset(1, 0)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                label5AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' Label 6 uses ObjectRange9 with the same one-row offset.
                                    If ObjectName27 IsNot Nothing Then
                                        isLabel6Active = True
                                        ObjectRange9 = ObjectName27.RefersToRange
                                        For j As Integer = 1 To ObjectRange9.Count
                                            existingRange = ObjectRange9.Item(j)
                                            existingRange = existingRange.Offset(1, 0)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                label6AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' Label 7 uses ObjectRange10 with the same one-row offset.
                                    If ObjectName28 IsNot Nothing Then
                                        isLabel7Active = True
                                        ObjectRange10 = ObjectName28.RefersToRange
                                        For j As Integer = 1 To ObjectRange10.Count
                                            existingRange = ObjectRange10.Item(j)
                                            existingRange = existingRange.Offset(1, 0)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                label7AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' Label 8 uses ObjectRange11 with the same one-row offset.
                                    If ObjectName29 IsNot Nothing Then
                                        isLabel8Active = True
                                        ObjectRange11 = ObjectName29.RefersToRange
                                        For j As Integer = 1 To ObjectRange11.Count
                                            existingRange = ObjectRange11.Item(j)
                                            existingRange = existingRange.Offset(1, 0)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                label8AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' These Range variables are reused for the layer names below,
                                    ' so from here on they hold only layer ranges.
                                    ObjectRange4 = Nothing
                                    ' Cleared in the same way, so a layer that is missing below
                                    ' leaves its slot as Nothing rather than holding a label
                                    ' range.
                                    ObjectRange5 = Nothing
                                    ObjectRange6 = Nothing
                                    ObjectRange7 = Nothing
                                    ObjectRange8 = Nothing
                                    ObjectRange9 = Nothing
                                    ObjectRange10 = Nothing
                                    ObjectRange11 = Nothing

                                    'DATA 1 PT

                                    Line1CleanName = Replace(Line1CommonName, "_PT", "")

                                    ' Layer names use ObjectName14 to 21, separate from the label
                                    ' names held in ObjectName22 to 29.
                                    Try
                                        ' With base B this is "B_DATA_FRONT1_INPUT".
                                        ObjectName14 = existingNames.Item(Line1CleanName)
                                    Catch ex As Exception
                                    End Try

                                    ' Layer 1 is active whenever its clean name exists.
                                    If ObjectName14 IsNot Nothing Then
                                        isLine1Active = True
                                        ' ObjectRange4 now holds the layer 1 range, read in place
                                        ' without an offset.
                                        ObjectRange4 = ObjectName14.RefersToRange
                                        ' A layer over F2:F9 is read as eight cells, F2 to F9.
                                        For j As Integer = 1 To ObjectRange4.Count
                                            existingRange = ObjectRange4.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                layer1AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA 2 PT

                                    Line2CleanName = Replace(Line2CommonName, "_PT", "")

                                    Try
                                        ' With base B this is "B_DATA_FRONT2_INPUT".
                                        ObjectName15 = existingNames.Item(Line2CleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName15 IsNot Nothing Then
                                        isLine2Active = True
                                        ObjectRange5 = ObjectName15.RefersToRange
                                        For j As Integer = 1 To ObjectRange5.Count
                                            existingRange = ObjectRange5.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                layer2AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA 3 PT

                                    Line3CleanName = Replace(Line3CommonName, "_PT", "")

                                    Try
                                        ' With base B this is "B_DATA_FRONT3_INPUT".
                                        ObjectName16 = existingNames.Item(Line3CleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName16 IsNot Nothing Then
                                        isLine3Active = True
                                        ObjectRange6 = ObjectName16.RefersToRange
                                        For j As Integer = 1 To ObjectRange6.Count
                                            existingRange = ObjectRange6.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                layer3AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA 4 PT

                                    Line4CleanName = Replace(Line4CommonName, "_PT", "")

                                    Try
                                        ' With base B this is "B_DATA_FRONT4_INPUT".
                                        ObjectName17 = existingNames.Item(Line4CleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName17 IsNot Nothing Then
                                        isLine4Active = True
                                        ObjectRange7 = ObjectName17.RefersToRange
                                        For j As Integer = 1 To ObjectRange7.Count
                                            existingRange = ObjectRange7.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                layer4AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA 5 PT

                                    Line5CleanName = Replace(Line5CommonName, "_PT", "")

                                    Try
                                        ' With base B this is "B_DATA_FRONT5_INPUT".
                                        ObjectName18 = existingNames.Item(Line5CleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName18 IsNot Nothing Then
                                        isLine5Active = True
                                        ObjectRange8 = ObjectName18.RefersToRange
                                        For j As Integer = 1 To ObjectRange8.Count
                                            existingRange = ObjectRange8.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                layer5AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA 6 PT

                                    Line6CleanName = Replace(Line6CommonName, "_PT", "")

                                    Try
                                        ' With base B this is "B_DATA_FRONT6_INPUT".
                                        ObjectName19 = existingNames.Item(Line6CleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName19 IsNot Nothing Then
                                        isLine6Active = True
                                        ObjectRange9 = ObjectName19.RefersToRange
                                        For j As Integer = 1 To ObjectRange9.Count
                                            existingRange = ObjectRange9.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                layer6AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA 7 PT

                                    Line7CleanName = Replace(Line7CommonName, "_PT", "")

                                    Try
                                        ' With base B this is "B_DATA_FRONT7_INPUT".
                                        ObjectName20 = existingNames.Item(Line7CleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName20 IsNot Nothing Then
                                        isLine7Active = True
                                        ' ObjectRange10 was cleared after the label reads and now
                                        ' holds layer 7.
                                        ObjectRange10 = ObjectName20.RefersToRange
                                        For j As Integer = 1 To ObjectRange10.Count
                                            existingRange = ObjectRange10.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                layer7AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA 8 PT

                                    Line8CleanName = Replace(Line8CommonName, "_PT", "")

                                    Try
                                        ' With base B this is "B_DATA_FRONT8_INPUT".
                                        ObjectName21 = existingNames.Item(Line8CleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName21 IsNot Nothing Then
                                        isLine8Active = True
                                        ObjectRange11 = ObjectName21.RefersToRange
                                        For j As Integer = 1 To ObjectRange11.Count
                                            existingRange = ObjectRange11.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                layer8AddressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    'DATA AXIS PT

                                    AxisCleanName = ShapeCleanName & "_DATA_AXIS_INPUT"

                                    Try
                                        ' With base B this is "B_DATA_AXIS_INPUT".
                                        ObjectName13 = existingNames.Item(AxisCleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName13 IsNot Nothing Then
                                        ObjectRange3 = ObjectName13.RefersToRange
                                        For j As Integer = 1 To ObjectRange3.Count
                                            existingRange = ObjectRange3.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                simpleAdressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    AxisCleanName = ""
                                    ' With base B this is "B_DATA_AXIS".
                                    AxisCleanName = ShapeCleanName & "_DATA_AXIS"

                                    Try
                                        ' Cleared for the same reason as in the column branch.
                                        ObjectName13 = Nothing
                                        ObjectName13 = existingNames.Item(AxisCleanName)
                                    Catch ex As Exception
                                    End Try

                                    If ObjectName13 IsNot Nothing Then
                                        ' As in the line branch, _DATA_AXIS sets the flag and adds
                                        ' its cells.
                                        isAxisActive = True
                                        ObjectRange3 = ObjectName13.RefersToRange
                                        For j As Integer = 1 To ObjectRange3.Count
                                            existingRange = ObjectRange3.Item(j)
                                            cellMatches = cellAddressPattern.Matches(existingRange.Formula)
                                            For Each cellMatch As Match In cellMatches
                                                simpleAdressList.Add(cellMatch.Value)
                                            Next
                                            existingRange = Nothing
                                        Next
                                    End If

                                    ' Each label fills one box only, from its first group.
                                    label1AddressList = label1AddressList.Distinct().ToList()
                                    ' The groups of label 1; only the first one reaches
                                    ' TxtLayerLabel1.
                                    Dim label1Groups As List(Of List(Of String)) = GroupAdjacentCells(label1AddressList)
                                    ' An empty label list gives no group, and the box keeps its
                                    ' blank text.
                                    If label1Groups.Count >= 1 Then
                                        If label1Groups(0).Count > 1 Then
                                            ' A label group running from "Data!$G$2" to "$G$5"
                                            ' shows as "Data!$G$2:$G$5".
                                            TxtLayerLabel1.Text = label1Groups(0).First & ":" & label1Groups(0).Last
                                        Else
                                            TxtLayerLabel1.Text = label1Groups(0).First
                                        End If
                                    End If

                                    label2AddressList = label2AddressList.Distinct().ToList()
                                    ' The groups of label 2; only the first reaches
                                    ' TxtLayerLabel2.
                                    Dim label2Groups As List(Of List(Of String)) = GroupAdjacentCells(label2AddressList)
                                    If label2Groups.Count >= 1 Then
                                        If label2Groups(0).Count > 1 Then
                                            TxtLayerLabel2.Text = label2Groups(0).First & ":" & label2Groups(0).Last
                                        Else
                                            TxtLayerLabel2.Text = label2Groups(0).First
                                        End If
                                    End If

                                    label3AddressList = label3AddressList.Distinct().ToList()
                                    ' The groups of label 3; only the first reaches
                                    ' TxtLayerLabel3.
                                    Dim label3Groups As List(Of List(Of String)) = GroupAdjacentCells(label3AddressList)
                                    If label3Groups.Count >= 1 Then
                                        If label3Groups(0).Count > 1 Then
                                            TxtLayerLabel3.Text = label3Groups(0).First & ":" & label3Groups(0).Last
                                        Else
                                            TxtLayerLabel3.Text = label3Groups(0).First
                                        End If
                                    End If

                                    label4AddressList = label4AddressList.Distinct().ToList()
                                    ' The groups of label 4; only the first reaches
                                    ' TxtLayerLabel4.
                                    Dim label4Groups As List(Of List(Of String)) = GroupAdjacentCells(label4AddressList)
                                    If label4Groups.Count >= 1 Then
                                        If label4Groups(0).Count > 1 Then
                                            TxtLayerLabel4.Text = label4Groups(0).First & ":" & label4Groups(0).Last
                                        Else
                                            TxtLayerLabel4.Text = label4Groups(0).First
                                        End If
                                    End If

                                    label5AddressList = label5AddressList.Distinct().ToList()
                                    ' The groups of label 5; only the first reaches
                                    ' TxtLayerLabel5.
                                    Dim label5Groups As List(Of List(Of String)) = GroupAdjacentCells(label5AddressList)
                                    If label5Groups.Count >= 1 Then
                                        If label5Groups(0).Count > 1 Then
                                            TxtLayerLabel5.Text = label5Groups(0).First & ":" & label5Groups(0).Last
                                        Else
                                            TxtLayerLabel5.Text = label5Groups(0).First
                                        End If
                                    End If

                                    label6AddressList = label6AddressList.Distinct().ToList()
                                    ' The groups of label 6; only the first reaches
                                    ' TxtLayerLabel6.
                                    Dim label6Groups As List(Of List(Of String)) = GroupAdjacentCells(label6AddressList)
                                    If label6Groups.Count >= 1 Then
                                        If label6Groups(0).Count > 1 Then
                                            TxtLayerLabel6.Text = label6Groups(0).First & ":" & label6Groups(0).Last
                                        Else
                                            TxtLayerLabel6.Text = label6Groups(0).First
                                        End If
                                    End If

                                    label7AddressList = label7AddressList.Distinct().ToList()
                                    ' The groups of label 7; only the first reaches
                                    ' TxtLayerLabel7.
                                    Dim label7Groups As List(Of List(Of String)) = GroupAdjacentCells(label7AddressList)
                                    If label7Groups.Count >= 1 Then
                                        If label7Groups(0).Count > 1 Then
                                            TxtLayerLabel7.Text = label7Groups(0).First & ":" & label7Groups(0).Last
                                        Else
                                            TxtLayerLabel7.Text = label7Groups(0).First
                                        End If
                                    End If

                                    label8AddressList = label8AddressList.Distinct().ToList()
                                    ' The groups of label 8; only the first reaches
                                    ' TxtLayerLabel8.
                                    Dim label8Groups As List(Of List(Of String)) = GroupAdjacentCells(label8AddressList)
                                    If label8Groups.Count >= 1 Then
                                        If label8Groups(0).Count > 1 Then
                                            TxtLayerLabel8.Text = label8Groups(0).First & ":" & label8Groups(0).Last
                                        Else
                                            TxtLayerLabel8.Text = label8Groups(0).First
                                        End If
                                    End If

                                    ' Each layer fills at most four boxes, and further groups are
                                    ' not shown.
                                    layer1AddressList = layer1AddressList.Distinct().ToList()
                                    ' The groups of layer 1 fill TxtLayer11 to TxtLayer14.
                                    Dim layer1Groups As List(Of List(Of String)) = GroupAdjacentCells(layer1AddressList)
                                    Dim layer1Count As Integer = layer1Groups.Count
                                    If layer1Count >= 1 Then
                                        If layer1Groups(0).Count > 1 Then
                                            TxtLayer11.Text = layer1Groups(0).First & ":" & layer1Groups(0).Last
                                        Else
                                            TxtLayer11.Text = layer1Groups(0).First
                                        End If
                                    End If
                                    If layer1Count >= 2 Then
                                        If layer1Groups(1).Count > 1 Then
                                            TxtLayer12.Text = layer1Groups(1).First & ":" & layer1Groups(1).Last
                                        Else
                                            TxtLayer12.Text = layer1Groups(1).First
                                        End If
                                    End If
                                    If layer1Count >= 3 Then
                                        If layer1Groups(2).Count > 1 Then
                                            TxtLayer13.Text = layer1Groups(2).First & ":" & layer1Groups(2).Last
                                        Else
                                            TxtLayer13.Text = layer1Groups(2).First
                                        End If
                                    End If
                                    If layer1Count >= 4 Then
                                        If layer1Groups(3).Count > 1 Then
                                            TxtLayer14.Text = layer1Groups(3).First & ":" & layer1Groups(3).Last
                                        Else
                                            TxtLayer14.Text = layer1Groups(3).First
                                        End If
                                    End If

                                    layer2AddressList = layer2AddressList.Distinct().ToList()
                                    ' The groups of layer 2 fill TxtLayer21 to TxtLayer24.
                                    Dim layer2Groups As List(Of List(Of String)) = GroupAdjacentCells(layer2AddressList)
                                    Dim layer2Count As Integer = layer2Groups.Count
                                    If layer2Count >= 1 Then
                                        If layer2Groups(0).Count > 1 Then
                                            TxtLayer21.Text = layer2Groups(0).First & ":" & layer2Groups(0).Last
                                        Else
                                            TxtLayer21.Text = layer2Groups(0).First
                                        End If
                                    End If
                                    If layer2Count >= 2 Then
                                        If layer2Groups(1).Count > 1 Then
                                            TxtLayer22.Text = layer2Groups(1).First & ":" & layer2Groups(1).Last
                                        Else
                                            TxtLayer22.Text = layer2Groups(1).First
                                        End If
                                    End If
                                    If layer2Count >= 3 Then
                                        If layer2Groups(2).Count > 1 Then
                                            TxtLayer23.Text = layer2Groups(2).First & ":" & layer2Groups(2).Last
                                        Else
                                            TxtLayer23.Text = layer2Groups(2).First
                                        End If
                                    End If
                                    If layer2Count >= 4 Then
                                        If layer2Groups(3).Count > 1 Then
                                            TxtLayer24.Text = layer2Groups(3).First & ":" & layer2Groups(3).Last
                                        Else
                                            TxtLayer24.Text = layer2Groups(3).First
                                        End If
                                    End If

                                    layer3AddressList = layer3AddressList.Distinct().ToList()
                                    ' The groups of layer 3 fill TxtLayer31 to TxtLayer34.
                                    Dim layer3Groups As List(Of List(Of String)) = GroupAdjacentCells(layer3AddressList)
                                    Dim layer3Count As Integer = layer3Groups.Count
                                    If layer3Count >= 1 Then
                                        If layer3Groups(0).Count > 1 Then
                                            TxtLayer31.Text = layer3Groups(0).First & ":" & layer3Groups(0).Last
                                        Else
                                            TxtLayer31.Text = layer3Groups(0).First
                                        End If
                                    End If
                                    If layer3Count >= 2 Then
                                        If layer3Groups(1).Count > 1 Then
                                            TxtLayer32.Text = layer3Groups(1).First & ":" & layer3Groups(1).Last
                                        Else
                                            TxtLayer32.Text = layer3Groups(1).First
                                        End If
                                    End If
                                    If layer3Count >= 3 Then
                                        If layer3Groups(2).Count > 1 Then
                                            TxtLayer33.Text = layer3Groups(2).First & ":" & layer3Groups(2).Last
                                        Else
                                            TxtLayer33.Text = layer3Groups(2).First
                                        End If
                                    End If
                                    If layer3Count >= 4 Then
                                        If layer3Groups(3).Count > 1 Then
                                            TxtLayer34.Text = layer3Groups(3).First & ":" & layer3Groups(3).Last
                                        Else
                                            TxtLayer34.Text = layer3Groups(3).First
                                        End If
                                    End If

                                    layer4AddressList = layer4AddressList.Distinct().ToList()
                                    ' The groups of layer 4 fill TxtLayer41 to TxtLayer44.
                                    Dim layer4Groups As List(Of List(Of String)) = GroupAdjacentCells(layer4AddressList)
                                    Dim layer4Count As Integer = layer4Groups.Count
                                    If layer4Count >= 1 Then
                                        If layer4Groups(0).Count > 1 Then
                                            TxtLayer41.Text = layer4Groups(0).First & ":" & layer4Groups(0).Last
                                        Else
                                            TxtLayer41.Text = layer4Groups(0).First
                                        End If
                                    End If
                                    If layer4Count >= 2 Then
                                        If layer4Groups(1).Count > 1 Then
                                            TxtLayer42.Text = layer4Groups(1).First & ":" & layer4Groups(1).Last
                                        Else
                                            TxtLayer42.Text = layer4Groups(1).First
                                        End If
                                    End If
                                    If layer4Count >= 3 Then
                                        If layer4Groups(2).Count > 1 Then
                                            TxtLayer43.Text = layer4Groups(2).First & ":" & layer4Groups(2).Last
                                        Else
                                            TxtLayer43.Text = layer4Groups(2).First
                                        End If
                                    End If
                                    If layer4Count >= 4 Then
                                        If layer4Groups(3).Count > 1 Then
                                            TxtLayer44.Text = layer4Groups(3).First & ":" & layer4Groups(3).Last
                                        Else
                                            TxtLayer44.Text = layer4Groups(3).First
                                        End If
                                    End If

                                    layer5AddressList = layer5AddressList.Distinct().ToList()
                                    ' The groups of layer 5 fill TxtLayer51 to TxtLayer54.
                                    Dim layer5Groups As List(Of List(Of String)) = GroupAdjacentCells(layer5AddressList)
                                    Dim layer5Count As Integer = layer5Groups.Count
                                    If layer5Count >= 1 Then
                                        If layer5Groups(0).Count > 1 Then
                                            TxtLayer51.Text = layer5Groups(0).First & ":" & layer5Groups(0).Last
                                        Else
                                            TxtLayer51.Text = layer5Groups(0).First
                                        End If
                                    End If
                                    If layer5Count >= 2 Then
                                        If layer5Groups(1).Count > 1 Then
                                            TxtLayer52.Text = layer5Groups(1).First & ":" & layer5Groups(1).Last
                                        Else
                                            TxtLayer52.Text = layer5Groups(1).First
                                        End If
                                    End If
                                    If layer5Count >= 3 Then
                                        If layer5Groups(2).Count > 1 Then
                                            TxtLayer53.Text = layer5Groups(2).First & ":" & layer5Groups(2).Last
                                        Else
                                            TxtLayer53.Text = layer5Groups(2).First
                                        End If
                                    End If
                                    If layer5Count >= 4 Then
                                        If layer5Groups(3).Count > 1 Then
                                            TxtLayer54.Text = layer5Groups(3).First & ":" & layer5Groups(3).Last
                                        Else
                                            TxtLayer54.Text = layer5Groups(3).First
                                        End If
                                    End If

                                    layer6AddressList = layer6AddressList.Distinct().ToList()
                                    ' The groups of layer 6 fill TxtLayer61 to TxtLayer64.
                                    Dim layer6Groups As List(Of List(Of String)) = GroupAdjacentCells(layer6AddressList)
                                    Dim layer6Count As Integer = layer6Groups.Count
                                    If layer6Count >= 1 Then
                                        If layer6Groups(0).Count > 1 Then
                                            TxtLayer61.Text = layer6Groups(0).First & ":" & layer6Groups(0).Last
                                        Else
                                            TxtLayer61.Text = layer6Groups(0).First
                                        End If
                                    End If
                                    If layer6Count >= 2 Then
                                        If layer6Groups(1).Count > 1 Then
                                            TxtLayer62.Text = layer6Groups(1).First & ":" & layer6Groups(1).Last
                                        Else
                                            TxtLayer62.Text = layer6Groups(1).First
                                        End If
                                    End If
                                    If layer6Count >= 3 Then
                                        If layer6Groups(2).Count > 1 Then
                                            TxtLayer63.Text = layer6Groups(2).First & ":" & layer6Groups(2).Last
                                        Else
                                            TxtLayer63.Text = layer6Groups(2).First
                                        End If
                                    End If
                                    If layer6Count >= 4 Then
                                        If layer6Groups(3).Count > 1 Then
                                            TxtLayer64.Text = layer6Groups(3).First & ":" & layer6Groups(3).Last
                                        Else
                                            TxtLayer64.Text = layer6Groups(3).First
                                        End If
                                    End If

                                    layer7AddressList = layer7AddressList.Distinct().ToList()
                                    ' The groups of layer 7 fill TxtLayer71 to TxtLayer74.
                                    Dim layer7Groups As List(Of List(Of String)) = GroupAdjacentCells(layer7AddressList)
                                    Dim layer7Count As Integer = layer7Groups.Count
                                    If layer7Count >= 1 Then
                                        If layer7Groups(0).Count > 1 Then
                                            TxtLayer71.Text = layer7Groups(0).First & ":" & layer7Groups(0).Last
                                        Else
                                            TxtLayer71.Text = layer7Groups(0).First
                                        End If
                                    End If
                                    If layer7Count >= 2 Then
                                        If layer7Groups(1).Count > 1 Then
                                            TxtLayer72.Text = layer7Groups(1).First & ":" & layer7Groups(1).Last
                                        Else
                                            TxtLayer72.Text = layer7Groups(1).First
                                        End If
                                    End If
                                    If layer7Count >= 3 Then
                                        If layer7Groups(2).Count > 1 Then
                                            TxtLayer73.Text = layer7Groups(2).First & ":" & layer7Groups(2).Last
                                        Else
                                            TxtLayer73.Text = layer7Groups(2).First
                                        End If
                                    End If
                                    If layer7Count >= 4 Then
                                        If layer7Groups(3).Count > 1 Then
                                            TxtLayer74.Text = layer7Groups(3).First & ":" & layer7Groups(3).Last
                                        Else
                                            TxtLayer74.Text = layer7Groups(3).First
                                        End If
                                    End If

                                    layer8AddressList = layer8AddressList.Distinct().ToList()
                                    ' The groups of layer 8 fill TxtLayer81 to TxtLayer84.
                                    Dim layer8Groups As List(Of List(Of String)) = GroupAdjacentCells(layer8AddressList)
                                    Dim layer8Count As Integer = layer8Groups.Count
                                    If layer8Count >= 1 Then
                                        If layer8Groups(0).Count > 1 Then
                                            TxtLayer81.Text = layer8Groups(0).First & ":" & layer8Groups(0).Last
                                        Else
                                            TxtLayer81.Text = layer8Groups(0).First
                                        End If
                                    End If
                                    If layer8Count >= 2 Then
                                        If layer8Groups(1).Count > 1 Then
                                            TxtLayer82.Text = layer8Groups(1).First & ":" & layer8Groups(1).Last
                                        Else
                                            TxtLayer82.Text = layer8Groups(1).First
                                        End If
                                    End If
                                    If layer8Count >= 3 Then
                                        If layer8Groups(2).Count > 1 Then
                                            TxtLayer83.Text = layer8Groups(2).First & ":" & layer8Groups(2).Last
                                        Else
                                            TxtLayer83.Text = layer8Groups(2).First
                                        End If
                                    End If
                                    If layer8Count >= 4 Then
                                        If layer8Groups(3).Count > 1 Then
                                            TxtLayer84.Text = layer8Groups(3).First & ":" & layer8Groups(3).Last
                                        Else
                                            TxtLayer84.Text = layer8Groups(3).First
                                        End If
                                    End If

                                    ' The axis list merges the _DATA_AXIS_INPUT and _DATA_AXIS
                                    ' addresses, as in the line branch.
                                    simpleAdressList = simpleAdressList.Distinct().ToList()
                                    ' The axis groups are merged from both axis names, as in the
                                    ' line branch.
                                    Dim axisGroups As List(Of List(Of String)) = GroupAdjacentCells(simpleAdressList)
                                    Dim axisCount As Integer = axisGroups.Count
                                    If axisCount >= 1 Then
                                        If axisGroups(0).Count > 1 Then
                                            TxtXaxis1.Text = axisGroups(0).First & ":" & axisGroups(0).Last
                                        Else
                                            TxtXaxis1.Text = axisGroups(0).First
                                        End If
                                    End If
                                    If axisCount >= 2 Then
                                        If axisGroups(1).Count > 1 Then
                                            TxtXaxis2.Text = axisGroups(1).First & ":" & axisGroups(1).Last
                                        Else
                                            TxtXaxis2.Text = axisGroups(1).First
                                        End If
                                    End If
                                    If axisCount >= 3 Then
                                        If axisGroups(2).Count > 1 Then
                                            TxtXaxis3.Text = axisGroups(2).First & ":" & axisGroups(2).Last
                                        Else
                                            TxtXaxis3.Text = axisGroups(2).First
                                        End If
                                    End If
                                    If axisCount >= 4 Then
                                        If axisGroups(3).Count > 1 Then
                                            TxtXaxis4.Text = axisGroups(3).First & ":" & axisGroups(3).Last
                                        Else
                                            TxtXaxis4.Text = axisGroups(3).First
                                        End If
                                    End If

                                    ' Label controls become visible only for labels whose names
                                    ' exist; the rest stay hidden from the reset.
                                    If isLabel1Active = True Then
                                        ' The label controls are shown for a found label name even
                                        ' when no address came out of it.
                                        TxtLayerLabel1.Visible = True
                                        BtnLayerLabelAdd1.Visible = True
                                        BtnLayerLabelCancel1.Visible = True
                                        LblLabel1.Visible = True
                                    End If
                                    If isLabel2Active = True Then
                                        TxtLayerLabel2.Visible = True
                                        BtnLayerLabelAdd2.Visible = True
                                        BtnLayerLabelCancel2.Visible = True
                                        LblLabel2.Visible = True
                                    End If
                                    If isLabel3Active = True Then
                                        TxtLayerLabel3.Visible = True
                                        BtnLayerLabelAdd3.Visible = True
                                        BtnLayerLabelCancel3.Visible = True
                                        LblLabel3.Visible = True
                                    End If
                                    If isLabel4Active = True Then
                                        TxtLayerLabel4.Visible = True
                                        BtnLayerLabelAdd4.Visible = True
                                        BtnLayerLabelCancel4.Visible = True
                                        LblLabel4.Visible = True
                                    End If
                                    If isLabel5Active = True Then
                                        TxtLayerLabel5.Visible = True
                                        BtnLayerLabelAdd5.Visible = True
                                        BtnLayerLabelCancel5.Visible = True
                                        LblLabel5.Visible = True
                                    End If
                                    If isLabel6Active = True Then
                                        TxtLayerLabel6.Visible = True
                                        BtnLayerLabelAdd6.Visible = True
                                        BtnLayerLabelCancel6.Visible = True
                                        LblLabel6.Visible = True
                                    End If
                                    If isLabel7Active = True Then
                                        TxtLayerLabel7.Visible = True
                                        BtnLayerLabelAdd7.Visible = True
                                        BtnLayerLabelCancel7.Visible = True
                                        LblLabel7.Visible = True
                                    End If
                                    If isLabel8Active = True Then
                                        TxtLayerLabel8.Visible = True
                                        BtnLayerLabelAdd8.Visible = True
                                        BtnLayerLabelCancel8.Visible = True
                                        LblLabel8.Visible = True
                                    End If

                                    ' LayerList gets the numbers of the layers whose names exist,
                                    ' in ascending order. It stays empty in pivot mode.
                                    If isLine1Active = True Then
                                        ' LayerList holds layer numbers: with layers 1, 2 and 3
                                        ' present it holds 1, 2 and 3.
                                        LayerList.Add(1)
                                    End If
                                    If isLine2Active = True Then
                                        LayerList.Add(2)
                                    End If
                                    If isLine3Active = True Then
                                        LayerList.Add(3)
                                    End If
                                    If isLine4Active = True Then
                                        LayerList.Add(4)
                                    End If
                                    If isLine5Active = True Then
                                        LayerList.Add(5)
                                    End If
                                    If isLine6Active = True Then
                                        LayerList.Add(6)
                                    End If
                                    If isLine7Active = True Then
                                        LayerList.Add(7)
                                    End If
                                    If isLine8Active = True Then
                                        ' Eight is the highest number a stacked chart can add.
                                        LayerList.Add(8)
                                    End If

                                    ' LineIndex is reset here as well, though the list just filled
                                    ' is LayerList.
                                    LineIndex = 1

                                    ' The stacked container panel takes StartPt.
                                    PanelStandardLayer.Location = StartPt
                                    PanelStandardLayer.Visible = True
                                    ' Same layout as the line panels: the first layer panel sits
                                    ' 35 px down within its parent, and YPosition comes from
                                    ' PanelStandardLayer alone.
                                    PanelStandardLayer1.Location = New Point(0, 35)
                                    ' Only the first layer panel is positioned and shown here,
                                    ' while the boxes of layers 2 to 8 are filled all the same.
                                    PanelStandardLayer1.Visible = True
                                    ' With StartPt at (0, 40) and a container 250 px high,
                                    ' YPosition becomes 290.
                                    YPosition = PanelStandardLayer.Location.Y + PanelStandardLayer.Height

                                    ' The category panel sits directly under the layer container.
                                    If isAxisActive = True Then
                                        PanelStandardCategory.Location = New Point(StartPt.X, YPosition)
                                        PanelStandardCategory.Visible = True
                                        YPosition = PanelStandardCategory.Location.Y + PanelStandardCategory.Height
                                    End If

                                    ' With the category panel ending at 350 the button lands at
                                    ' (6, 360).
                                    BtnUpdate.Location = New Point(StartPt.X + 6, YPosition + 10)
                                    BtnUpdate.Visible = True

                            End Select

                    End Select

                End If

            End If

        Catch ex As Exception
            ' Any error not absorbed by the inner lookups ends here. It is logged and not
            ' rethrown, so the pane keeps whatever was already reset or filled before the failure.
            Log.[Error](ex, "Error while retrievering source range")
        Finally
            ' Every COM object the method may have taken is passed to VELBENO_COM.Release here.
            ' Finally runs on a normal end, on Exit Try and after a logged exception; all these
            ' variables start as Nothing, so an object never reached is passed as Nothing. A new
            ' Excel object variable in this method needs its own line here. Names and ranges come
            ' first, then the selection objects, then the workbook, and Clean runs once after all
            ' of them.
            VELBENO_COM.Release(ObjectName30)
            ' The stacked label names, 22 to 29, come next, before the ranges.
            VELBENO_COM.Release(ObjectName22)
            VELBENO_COM.Release(ObjectName23)
            VELBENO_COM.Release(ObjectName24)
            VELBENO_COM.Release(ObjectName25)
            VELBENO_COM.Release(ObjectName26)
            VELBENO_COM.Release(ObjectName27)
            VELBENO_COM.Release(ObjectName28)
            VELBENO_COM.Release(ObjectName29)
            ' Ranges 11 down to 4 are released before their names, 21 down to 14.
            VELBENO_COM.Release(ObjectRange11)
            VELBENO_COM.Release(ObjectRange10)
            VELBENO_COM.Release(ObjectRange9)
            VELBENO_COM.Release(ObjectRange8)
            VELBENO_COM.Release(ObjectRange7)
            VELBENO_COM.Release(ObjectRange6)
            VELBENO_COM.Release(ObjectRange5)
            VELBENO_COM.Release(ObjectRange4)
            VELBENO_COM.Release(ObjectName21)
            VELBENO_COM.Release(ObjectName20)
            VELBENO_COM.Release(ObjectName19)
            VELBENO_COM.Release(ObjectName18)
            VELBENO_COM.Release(ObjectName17)
            VELBENO_COM.Release(ObjectName16)
            VELBENO_COM.Release(ObjectName15)
            VELBENO_COM.Release(ObjectName14)
            ' The axis range and name come next, then the front and back slots with their ranges.
            VELBENO_COM.Release(ObjectRange3)
            VELBENO_COM.Release(ObjectName13)
            VELBENO_COM.Release(ObjectRange2)
            VELBENO_COM.Release(ObjectName12)
            VELBENO_COM.Release(ObjectRange1)
            VELBENO_COM.Release(ObjectName11)
            ' ObjectName10 down to 1, the _PT names, follow.
            VELBENO_COM.Release(ObjectName10)
            VELBENO_COM.Release(ObjectName9)
            VELBENO_COM.Release(ObjectName8)
            VELBENO_COM.Release(ObjectName7)
            VELBENO_COM.Release(ObjectName6)
            VELBENO_COM.Release(ObjectName5)
            VELBENO_COM.Release(ObjectName4)
            VELBENO_COM.Release(ObjectName3)
            VELBENO_COM.Release(ObjectName2)
            VELBENO_COM.Release(ObjectName1)
            ' The last cell taken inside a loop, which is not Nothing only if a loop stopped
            ' early.
            VELBENO_COM.Release(existingRange)
            ' The Names collection is released after every Name taken from it.
            VELBENO_COM.Release(existingNames)
            ' The selection objects follow in turn: plot area, chart area, the shape, its
            ' collection and the chart.
            VELBENO_COM.Release(selPlotArea)
            VELBENO_COM.Release(selChartArea)
            VELBENO_COM.Release(chartShape)
            VELBENO_COM.Release(chartShapes)
            VELBENO_COM.Release(objChart)
            ' The calc sheet comes next, then the raw selection.
            VELBENO_COM.Release(calcSheet)
            VELBENO_COM.Release(sel)
            ' The workbook is the last object released here; app is not passed to Release.
            VELBENO_COM.Release(wb)
            ' Clean runs once, after every Release call above.
            VELBENO_COM.Clean()
        End Try

        ' Reached after a logged error too, since the Catch above does not rethrow.
        Log.InfoExtended("END", "ExtractData")

    End Sub

#End Region

#End Region

End Class
