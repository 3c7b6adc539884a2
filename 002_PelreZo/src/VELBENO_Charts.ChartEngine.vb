Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Drawing

''' <summary>
''' The common part of the chart builders: the engine block every chart keeps on the calc sheet,
''' the data columns it holds, the workbook names that point at them, and the chart object with
''' the named rectangle by which all later jobs recognise an add-in chart. The column layouts
''' are the ones the refresh routines of VELBENO_DataUpdateRefresh read and re-point, so a chart
''' built here can be refreshed, rescaled, resized and labelled like any other.
''' </summary>
Partial Public Class VELBENO_Charts

#Region "Engine block"

    ''' <summary>
    ''' One chart's block on the calc sheet. Row StartRow holds the start marker, rows StartRow + 1
    ''' to StartRow + Rows the data, row StartRow + Rows + 1 the end marker. The workbook name
    ''' PrefixCht_N_TYPE spans the marker column from start to end marker, and the refresh routines
    ''' take the number of data rows from its length minus 2. Every data name is
    ''' Prefix_N_TYPE &amp; suffix.
    ''' </summary>
    Friend Class ChartBlock
        Public App As Excel.Application
        Public Book As Excel.Workbook
        Public Sheet As Excel.Worksheet
        Public CalcSheet As Excel.Worksheet
        Public Names As Excel.Names
        Public NameNum As Long
        Public TypeCode As String
        Public StartRow As Long
        Public Rows As Integer

        ''' <summary>Prefix_N_TYPE: the start of every data name of this chart.</summary>
        Public ReadOnly Property DataPrefix As String
            Get
                Return VELBENO_Language.Prefix & "_" & NameNum & "_" & TypeCode
            End Get
        End Property

        ''' <summary>PrefixCht_N_TYPE: the block name, and the shape name up to its "#".</summary>
        Public ReadOnly Property ChartName As String
            Get
                Return VELBENO_Language.PrefixCht & "_" & NameNum & "_" & TypeCode
            End Get
        End Property

        Public ReadOnly Property EndRow As Long
            Get
                Return StartRow + Rows + 1
            End Get
        End Property

        ''' <summary>
        ''' Opens a new block of the given number of data rows below everything already on the
        ''' calc sheet of the active workbook. The calc sheet must exist
        ''' (VELBENO_CalculationSheet.Create), or Worksheets throws.
        ''' </summary>
        Public Shared Function Open(ByVal typeCode As String, ByVal dataRows As Integer) As ChartBlock
            Dim b As New ChartBlock
            Dim marker As Excel.Range = Nothing
            Dim sheetCells As Excel.Range = Nothing
            Dim lastCell As Excel.Range = Nothing
            b.App = AddinModule.CurrentInstance.ExcelApp
            b.Book = b.App.ActiveWorkbook
            b.Sheet = b.Book.ActiveSheet
            b.CalcSheet = b.Book.Worksheets(VELBENO_Language.CalcSheetName)
            b.Names = b.Book.Names
            b.TypeCode = typeCode
            b.Rows = Math.Max(dataRows, 1)
            b.NameNum = VELBENO_ChartsMisc.GenerateName(VELBENO_Language.Prefix)
            ' Control name, as the other builders add it.
            b.Names.Add(VELBENO_Language.General_code_name, "A1", VELBENO_Language.CalcSheetNamesVisible)
            ' BEG first, so Find always has a used cell to return.
            marker = b.CalcSheet.Range(Col(0) & VELBENO_Language.CalcSheetFirstRow)
            marker.Value = "BEG"
            sheetCells = b.CalcSheet.Cells
            lastCell = sheetCells.Find("*", , , , XlSearchOrder.xlByRows, XlSearchDirection.xlPrevious)
            b.StartRow = Math.Max(lastCell.Row + 1, VELBENO_Language.CalcSheetFirstRow + 1)
            b.CalcSheet.Range(Col(0) & b.StartRow).Value = b.DataPrefix & "_BEG"
            b.CalcSheet.Range(Col(0) & b.EndRow).Value = b.DataPrefix & "_END"
            b.Names.Add(b.ChartName, b.CalcSheet.Range(Col(0) & b.StartRow & ":" & Col(0) & b.EndRow), VELBENO_Language.CalcSheetNamesVisible)
            VELBENO_COM.Release(lastCell) : VELBENO_COM.Release(sheetCells) : VELBENO_COM.Release(marker)
            Return b
        End Function

        ''' <summary>
        ''' Finds the block of an existing add-in chart from the name of its first inner shape
        ''' ("PrefixCht_N_TYPE#..."), for the refresh routines. Returns Nothing for a chart that is
        ''' not an add-in chart or whose block name is gone.
        ''' </summary>
        Public Shared Function FromChart(ByVal chart As Excel.Chart) As ChartBlock
            Dim shapes As Excel.Shapes = Nothing
            Dim shape As Excel.Shape = Nothing
            Dim blockName As Excel.Name = Nothing
            Dim blockRange As Excel.Range = Nothing
            Try
                shapes = chart.Shapes
                shape = shapes.Item(1)
                Dim shapeName As String = shape.Name
                If Left(shapeName, VELBENO_Language.PrefixCht.Length) <> VELBENO_Language.PrefixCht Then Return Nothing
                Dim hashPos As Integer = shapeName.IndexOf("#")
                Dim firstUs As Integer = shapeName.IndexOf("_")
                Dim secondUs As Integer = shapeName.IndexOf("_", firstUs + 1)
                Dim b As New ChartBlock
                b.App = AddinModule.CurrentInstance.ExcelApp
                b.Book = b.App.ActiveWorkbook
                b.Sheet = b.Book.ActiveSheet
                b.CalcSheet = b.Book.Worksheets(VELBENO_Language.CalcSheetName)
                b.Names = b.Book.Names
                b.NameNum = CLng(shapeName.Substring(firstUs + 1, secondUs - firstUs - 1))
                b.TypeCode = shapeName.Substring(secondUs + 1, hashPos - secondUs - 1)
                blockName = b.Names.Item(Left(shapeName, hashPos))
                blockRange = blockName.RefersToRange
                b.StartRow = blockRange.Row
                b.Rows = blockRange.Count - 2
                Return b
            Catch ex As Exception
                Log.Error(ex, "Chart block not found.")
                Return Nothing
            Finally
                VELBENO_COM.Release(blockRange) : VELBENO_COM.Release(blockName)
                VELBENO_COM.Release(shape) : VELBENO_COM.Release(shapes)
            End Try
        End Function

        ''' <summary>
        ''' Makes the block hold dataRows data rows: rows are inserted above the end marker (so the
        ''' block name grows with them), or surplus data rows are cleared, as the COLUMN refresh
        ''' does.
        ''' </summary>
        Public Sub Resize(ByVal dataRows As Integer)
            dataRows = Math.Max(dataRows, 1)
            Dim endCell As Excel.Range = CalcSheet.Range(Col(0) & EndRow)
            If dataRows > Rows Then
                For i As Integer = dataRows - Rows To 1 Step -1
                    endCell.EntireRow.Insert()
                Next
            Else
                For i As Integer = Rows - dataRows To 1 Step -1
                    endCell.Offset(-i, 0).EntireRow.Clear()
                Next
            End If
            VELBENO_COM.Release(endCell)
            If dataRows > Rows Then
                ' The inserted rows pushed the end marker down; the block keeps its start.
                Rows = dataRows
            End If
            Dim blockName As Excel.Name = Names.Item(ChartName)
            blockName.RefersTo = CalcSheet.Range(Col(0) & StartRow & ":" & Col(0) & EndRow)
            VELBENO_COM.Release(blockName)
        End Sub

        ''' <summary>Column letters of the calc column CalcSheetFirstColumn + offset.</summary>
        Public Shared Function Col(ByVal offset As Integer) As String
            Return VELBENO_ChartsMisc.GetExcelColumnName(CInt(VELBENO_Language.CalcSheetFirstColumn + offset))
        End Function

        ''' <summary>The cell of data row dataRow (1-based; 0 is the start-marker row).</summary>
        Public Function Cell(ByVal offset As Integer, ByVal dataRow As Integer) As Excel.Range
            Return CalcSheet.Range(Col(offset) & (StartRow + dataRow))
        End Function

        ''' <summary>A1 address (absolute) of a calc cell, for formulas on the calc sheet.</summary>
        Public Function Addr(ByVal offset As Integer, ByVal dataRow As Integer) As String
            Return "$" & Col(offset) & "$" & (StartRow + dataRow)
        End Function

        ''' <summary>Data rows 1 to count of one calc column (at least one row).</summary>
        Public Function ColumnRange(ByVal offset As Integer, ByVal count As Integer) As Excel.Range
            Return CalcSheet.Range(Col(offset) & (StartRow + 1) & ":" & Col(offset) & (StartRow + Math.Max(count, 1)))
        End Function

        ''' <summary>Points the data name DataPrefix &amp; suffix at rows 1 to count of a column.</summary>
        Public Function SetColumnName(ByVal suffix As String, ByVal offset As Integer, ByVal count As Integer) As Excel.Name
            Return SetName(Names, DataPrefix & suffix, ColumnRange(offset, count))
        End Function

        ''' <summary>Points the data name DataPrefix &amp; suffix at one cell of a column.</summary>
        Public Function SetCellName(ByVal suffix As String, ByVal offset As Integer, ByVal dataRow As Integer) As Excel.Name
            Return SetName(Names, DataPrefix & suffix, Cell(offset, dataRow))
        End Function

        ''' <summary>True when the data name DataPrefix &amp; suffix exists.</summary>
        Public Function HasName(ByVal suffix As String) As Boolean
            Dim nm As Excel.Name = Nothing
            Try
                nm = Names.Item(DataPrefix & suffix)
                Return nm IsNot Nothing
            Catch
                Return False
            Finally
                VELBENO_COM.Release(nm)
            End Try
        End Function

        ''' <summary>
        ''' The reference a series takes for Values or XValues: the data name qualified by the
        ''' chart's sheet, as BulletVertical names it, given as a formula ("='Sheet1'!Name") so
        ''' the series follows the name when a refresh re-points it.
        ''' </summary>
        Public Function SeriesRef(ByVal suffix As String) As String
            Return "='" & Sheet.Name.Replace("'", "''") & "'!" & DataPrefix & suffix
        End Function

        Public Sub Release()
            VELBENO_COM.Release(Names) : VELBENO_COM.Release(CalcSheet)
            VELBENO_COM.Release(Sheet) : VELBENO_COM.Release(Book)
        End Sub
    End Class

    ''' <summary>
    ''' Re-points an existing workbook name, or adds it when it does not exist yet. The builders
    ''' and the refresh routines write the same names through this.
    ''' </summary>
    Friend Shared Function SetName(ByVal xlNames As Excel.Names, ByVal fullName As String, ByVal refersTo As Object) As Excel.Name
        Dim nm As Excel.Name = Nothing
        Try
            nm = xlNames.Item(fullName)
        Catch
            nm = Nothing
        End Try
        If nm Is Nothing Then
            nm = xlNames.Add(fullName, refersTo, VELBENO_Language.CalcSheetNamesVisible)
        Else
            nm.RefersTo = refersTo
        End If
        Return nm
    End Function

    ''' <summary>
    ''' The pivot setting text a _PT name keeps: "[sheet][pivot][field][grand total][smart
    ''' sort][axis]". TaskPaneChartChangeSource and VELBENO_DataConnector.AutoUpdateFromPivotData
    ''' read it back by bracket position; a range chart keeps an empty field.
    ''' </summary>
    Friend Shared Function PivotSettingText(ByVal ptSheet As String, ByVal ptName As String, ByVal field As String, ByVal grandTotal As Boolean, ByVal smartSort As Boolean, ByVal axisBool As Boolean) As String
        Return "[" & ptSheet & "][" & ptName & "][" & field & "][" & grandTotal.ToString & "][" & smartSort.ToString & "][" & axisBool.ToString & "]"
    End Function

#End Region

#Region "Source data"

    ''' <summary>
    ''' Sheet-qualified absolute links ("'Sheet 1'!$B$2") to every cell of the given addresses, in
    ''' order: the cells of the first address, then those of the second, and so on. Empty
    ''' addresses are skipped. Cells are counted as Range.Count counts them.
    ''' </summary>
    Friend Shared Function CellLinks(ByVal ParamArray addresses() As String) As List(Of String)
        Dim app As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim links As New List(Of String)
        Dim rng As Excel.Range = Nothing
        Dim rngCells As Excel.Range = Nothing
        Dim cell As Excel.Range = Nothing
        Dim ws As Excel.Worksheet = Nothing
        Try
            For Each address As String In addresses
                If address Is Nothing OrElse address = "" Then Continue For
                rng = app.Range(address)
                rngCells = rng.Cells
                For i As Integer = 1 To rngCells.Count
                    cell = rng(i)
                    ws = cell.Worksheet
                    links.Add("'" & ws.Name.Replace("'", "''") & "'!" & cell.Address(1, 1, XlReferenceStyle.xlA1))
                    VELBENO_COM.Release(ws) : VELBENO_COM.Release(cell)
                Next
                VELBENO_COM.Release(rngCells) : VELBENO_COM.Release(rng)
            Next
        Finally
            VELBENO_COM.Release(ws) : VELBENO_COM.Release(cell)
            VELBENO_COM.Release(rngCells) : VELBENO_COM.Release(rng)
        End Try
        Return links
    End Function

    ''' <summary>
    ''' One series of source data: either cell links (range mode, written as formulas) or pivot
    ''' values with their item names (pivot mode, written as constants).
    ''' </summary>
    Friend Class SourceData
        Public Links As New List(Of String)
        Public Values As New List(Of Object)
        Public ItemNames As New List(Of Object)
        Public IsPivot As Boolean

        Public ReadOnly Property Count As Integer
            Get
                Return If(IsPivot, Values.Count, Links.Count)
            End Get
        End Property

        Public Shared Function FromRanges(ByVal ParamArray addresses() As String) As SourceData
            Dim s As New SourceData
            s.Links = CellLinks(addresses)
            Return s
        End Function

        Public Shared Function FromPivot(ByVal ptSheet As String, ByVal ptName As String, ByVal field As String, ByVal grandTotal As Boolean, ByVal smartSort As Boolean) As SourceData
            Dim s As New SourceData
            s.IsPivot = True
            If field Is Nothing OrElse field = "" Then Return s
            Dim items As List(Of VELBENO_DataConnector.DataItem) = VELBENO_DataConnector.ReadPivotData(ptSheet, ptName, field, grandTotal, smartSort)
            If items Is Nothing Then Return s
            For Each item As VELBENO_DataConnector.DataItem In items
                s.Values.Add(item.Value)
                s.ItemNames.Add(item.Name)
            Next
            Return s
        End Function

        ''' <summary>The category texts of pivot data, as a source of its own.</summary>
        Public Function AxisFromItems() As SourceData
            Dim s As New SourceData
            s.IsPivot = True
            s.Values.AddRange(ItemNames)
            Return s
        End Function
    End Class

    ''' <summary>
    ''' Writes a numeric input column: a source link becomes =IF(OR(ISBLANK(x),ISTEXT(x)),"",x), so
    ''' blank and text cells give "" rather than 0; a pivot value is written as it is. Returns
    ''' the number of rows written.
    ''' </summary>
    Friend Shared Function WriteInputColumn(ByVal b As ChartBlock, ByVal offset As Integer, ByVal src As SourceData) As Integer
        Dim cell As Excel.Range = Nothing
        For row As Integer = 1 To src.Count
            cell = b.Cell(offset, row)
            If src.IsPivot Then
                cell.Value = src.Values(row - 1)
            Else
                Dim lnk As String = src.Links(row - 1)
                cell.Formula = "=IF(OR(ISBLANK(" & lnk & "),ISTEXT(" & lnk & ")),""""," & lnk & ")"
            End If
            VELBENO_COM.Release(cell)
        Next
        Return src.Count
    End Function

    ''' <summary>
    ''' Writes an axis input column: a blank source shows a single space instead of 0, any other
    ''' value passes through.
    ''' </summary>
    Friend Shared Function WriteAxisInputColumn(ByVal b As ChartBlock, ByVal offset As Integer, ByVal src As SourceData) As Integer
        Dim cell As Excel.Range = Nothing
        For row As Integer = 1 To src.Count
            cell = b.Cell(offset, row)
            If src.IsPivot Then
                cell.Value = src.Values(row - 1)
            Else
                Dim lnk As String = src.Links(row - 1)
                cell.Formula = "=IF(ISBLANK(" & lnk & "),"" ""," & lnk & ")"
            End If
            VELBENO_COM.Release(cell)
        Next
        Return src.Count
    End Function

    ''' <summary>Writes one formula per data row; the caller gives the formula of row r.</summary>
    Friend Shared Sub WriteFormulaColumn(ByVal b As ChartBlock, ByVal offset As Integer, ByVal count As Integer, ByVal formulaOfRow As Func(Of Integer, String))
        Dim cell As Excel.Range = Nothing
        For row As Integer = 1 To count
            cell = b.Cell(offset, row)
            cell.Formula = formulaOfRow(row)
            VELBENO_COM.Release(cell)
        Next
    End Sub

    ''' <summary>Writes one constant per data row.</summary>
    Friend Shared Sub WriteValueColumn(ByVal b As ChartBlock, ByVal offset As Integer, ByVal count As Integer, ByVal valueOfRow As Func(Of Integer, Object))
        Dim cell As Excel.Range = Nothing
        For row As Integer = 1 To count
            cell = b.Cell(offset, row)
            cell.Value = valueOfRow(row)
            VELBENO_COM.Release(cell)
        Next
    End Sub

    ''' <summary>
    ''' The label-value formula of the refresh routines: the value v of a row shows when it has
    ''' the wanted sign (zero counts as positive) and the label switch picks it (1 every value, 2
    ''' the minimum, 3 the maximum, 4 minimum or maximum, 5 odd points, 6 the first, 7 the last, 8
    ''' first or last, 9 none); otherwise #N/A, which draws no label.
    ''' </summary>
    Friend Shared Function LabelValueFormula(ByVal v As String, ByVal switchCell As String, ByVal column As String, ByVal running As String, ByVal positive As Boolean) As String
        Dim test As String = If(positive, ">=0", "<0")
        Return "=IF(" & v & test & ",IF(" & v & "="""",NA(),CHOOSE(" & switchCell & "," & v & "," &
            "IF(" & v & "=MIN(" & column & ")," & v & ",NA())," &
            "IF(" & v & "=MAX(" & column & ")," & v & ",NA())," &
            "IF(OR(" & v & "=MAX(" & column & ")," & v & "=MIN(" & column & "))," & v & ",NA())," &
            "IF(ISODD(COUNT(" & running & "))," & v & ",NA())," &
            "IF(COUNT(" & running & ")=1," & v & ",NA())," &
            "IF(COUNT(" & running & ")=COUNT(" & column & ")," & v & ",NA())," &
            "IF(OR(COUNT(" & running & ")=1,COUNT(" & running & ")=COUNT(" & column & "))," & v & ",NA()),NA())),NA())"
    End Function

    ''' <summary>
    ''' Writes the positive and negative label columns of one value column (rows 1 to count),
    ''' driven by the switch cell in the first data row of switchOffset, and names them.
    ''' </summary>
    Friend Shared Sub WriteLabelColumns(ByVal b As ChartBlock, ByVal valueOffset As Integer, ByVal count As Integer, ByVal switchOffset As Integer, ByVal plusOffset As Integer, ByVal minusOffset As Integer, ByVal plusSuffix As String, ByVal minusSuffix As String)
        Dim column As String = b.Addr(valueOffset, 1) & ":" & b.Addr(valueOffset, Math.Max(count, 1))
        Dim sw As String = b.Addr(switchOffset, 1)
        WriteFormulaColumn(b, plusOffset, count, Function(r) LabelValueFormula(b.Addr(valueOffset, r), sw, column, b.Addr(valueOffset, 1) & ":" & b.Addr(valueOffset, r), True))
        WriteFormulaColumn(b, minusOffset, count, Function(r) LabelValueFormula(b.Addr(valueOffset, r), sw, column, b.Addr(valueOffset, 1) & ":" & b.Addr(valueOffset, r), False))
        VELBENO_COM.Release(b.SetColumnName(plusSuffix, plusOffset, count))
        VELBENO_COM.Release(b.SetColumnName(minusSuffix, minusOffset, count))
    End Sub

    ''' <summary>
    ''' Writes the scale cells: _DATA_SCALE_MIN and _DATA_SCALE_MAX hold the smallest (at most 0)
    ''' and largest (at least 0) value of the given value columns; the _EDIT cells are left empty
    ''' for the scale jobs, which write a fixed minimum or maximum there.
    ''' </summary>
    Friend Shared Sub WriteScaleCells(ByVal b As ChartBlock, ByVal firstOffset As Integer, ByVal valueColumns As List(Of String))
        Dim joined As String = String.Join(",", valueColumns)
        Dim cell As Excel.Range = b.Cell(firstOffset, 1)
        cell.Formula = "=MIN(0," & joined & ")"
        VELBENO_COM.Release(cell)
        cell = b.Cell(firstOffset + 1, 1)
        cell.Formula = "=MAX(0," & joined & ")"
        VELBENO_COM.Release(cell)
        VELBENO_COM.Release(b.SetCellName("_DATA_SCALE_MIN", firstOffset, 1))
        VELBENO_COM.Release(b.SetCellName("_DATA_SCALE_MAX", firstOffset + 1, 1))
        If Not b.HasName("_DATA_SCALE_MIN_EDIT") Then VELBENO_COM.Release(b.SetCellName("_DATA_SCALE_MIN_EDIT", firstOffset + 2, 1))
        If Not b.HasName("_DATA_SCALE_MAX_EDIT") Then VELBENO_COM.Release(b.SetCellName("_DATA_SCALE_MAX_EDIT", firstOffset + 3, 1))
    End Sub

#End Region

#Region "Chart object"

    ''' <summary>
    ''' Adds the chart object at the destination cell of the active sheet and gives its chart the
    ''' invisible 1 × 1 rectangle named PrefixCht_N_TYPE#flag: the first inner shape, whose name
    ''' every later job parses for the chart type and its block. The series Excel puts in a new
    ''' chart are removed, title and legend switched off, hidden calc cells still plotted.
    ''' </summary>
    Friend Shared Function AddBlockChart(ByVal b As ChartBlock, ByVal dest As String, ByVal shapeFlag As String, ByVal width As Double, ByVal height As Double, ByVal chartType As XlChartType) As Excel.Chart
        Dim destRange As Excel.Range = Nothing
        Dim chartObjects As Excel.ChartObjects = Nothing
        Dim chartObject As Excel.ChartObject = Nothing
        Dim chartShapes As Excel.Shapes = Nothing
        Dim trig As Excel.Shape = Nothing
        Dim seriesCol As Excel.SeriesCollection = Nothing
        Dim ser As Excel.Series = Nothing
        Dim ch As Excel.Chart
        Try
            destRange = b.App.Range(dest)
            chartObjects = b.Sheet.ChartObjects
            chartObject = chartObjects.Add(destRange.Left, destRange.Top, width, height)
            chartObject.Placement = XlPlacement.xlFreeFloating
            chartObject.Name = b.ChartName & "#" & shapeFlag
            ch = chartObject.Chart
            ch.ChartType = chartType
            chartShapes = ch.Shapes
            trig = chartShapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 1, 1, 1, 1)
            trig.Fill.Visible = MsoTriState.msoFalse
            trig.Line.Visible = MsoTriState.msoFalse
            trig.Name = b.ChartName & "#" & shapeFlag
            ch.PlotVisibleOnly = False
            seriesCol = ch.SeriesCollection
            For i As Integer = seriesCol.Count To 1 Step -1
                ser = seriesCol.Item(i)
                ser.Delete()
                VELBENO_COM.Release(ser)
            Next
            If ch.HasTitle Then ch.HasTitle = False
            If ch.HasLegend Then ch.HasLegend = False
            Return ch
        Finally
            VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
            VELBENO_COM.Release(trig) : VELBENO_COM.Release(chartShapes)
            VELBENO_COM.Release(chartObject) : VELBENO_COM.Release(chartObjects)
            VELBENO_COM.Release(destRange)
        End Try
    End Function

    ''' <summary>
    ''' Adds the series named "Axis": a black scatter line at 0 from 0.5 to n + 0.5, the baseline
    ''' whose X values the refresh routines stretch to the new category count. For vertical
    ''' charts (vertical = True) the line runs along the value-axis zero, with the positions in
    ''' Values.
    ''' </summary>
    Friend Shared Sub AddAxisSeries(ByVal ch As Excel.Chart, ByVal n As Integer, ByVal vertical As Boolean)
        Dim seriesCol As Excel.SeriesCollection = ch.SeriesCollection
        Dim ser As Excel.Series = seriesCol.NewSeries
        Dim pos(1) As Double
        pos(0) = 0.5
        pos(1) = n + 0.5
        Dim zero(1) As Double
        ser.Name = "Axis"
        ser.ChartType = XlChartType.xlXYScatterLinesNoMarkers
        If vertical Then
            ser.XValues = zero
            ser.Values = pos
        Else
            ser.XValues = pos
            ser.Values = zero
        End If
        ser.MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
        With ser.Format.Line
            .Visible = MsoTriState.msoTrue
            .ForeColor.RGB = RGB(0, 0, 0)
            .Weight = 2
            .DashStyle = MsoLineDashStyle.msoLineSolid
            .Style = MsoLineStyle.msoLineSingle
        End With
        ser.AxisGroup = XlAxisGroup.xlPrimary
        VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
    End Sub

    ''' <summary>
    ''' Adds an invisible label carrier series: its points sit at the label positions and its
    ''' data labels show the label values, in the data-label font of the active style. #N/A
    ''' values draw no point and so no label. Labels left or right of their point belong to a
    ''' horizontal chart, whose label values are the X values: they show the category name, which
    ''' for an XY point is its X value.
    ''' </summary>
    Friend Shared Sub AddLabelSeries(ByVal ch As Excel.Chart, ByVal name As String, ByVal xRef As String, ByVal yRef As String, ByVal position As XlDataLabelPosition)
        Dim seriesCol As Excel.SeriesCollection = ch.SeriesCollection
        Dim ser As Excel.Series = seriesCol.NewSeries
        Dim labels As Excel.DataLabels = Nothing
        Try
            ser.Name = name
            ser.ChartType = XlChartType.xlXYScatter
            ser.XValues = xRef
            ser.Values = yRef
            ser.MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
            ser.Format.Line.Visible = MsoTriState.msoFalse
            ser.AxisGroup = XlAxisGroup.xlPrimary
            ser.HasDataLabels = True
            labels = ser.DataLabels
            labels.ShowValue = position <> XlDataLabelPosition.xlLabelPositionLeft AndAlso position <> XlDataLabelPosition.xlLabelPositionRight
            labels.ShowCategoryName = Not labels.ShowValue
            labels.Position = position
            With labels.Font
                .Name = My.Settings.StyleActiveFontDLabelsFont.Name
                .Size = My.Settings.StyleActiveFontDLabelsFont.Size
                .Bold = My.Settings.StyleActiveFontDLabelsFont.Bold
                .Italic = My.Settings.StyleActiveFontDLabelsFont.Italic
                .Color = RGB(My.Settings.StyleActiveFontDLabelsColor.R, My.Settings.StyleActiveFontDLabelsColor.G, My.Settings.StyleActiveFontDLabelsColor.B)
            End With
        Catch ex As Exception
            ' A label series that cannot be formatted still carries its values.
            Log.Warn(ex, "Label series formatting")
        Finally
            VELBENO_COM.Release(labels) : VELBENO_COM.Release(ser) : VELBENO_COM.Release(seriesCol)
        End Try
    End Sub

    ''' <summary>
    ''' Fills a column or bar series in the scenario style fmt (0 to 3, in the order the wizards
    ''' list the scenarios): fill pattern 0 solid, 1 white inside a coloured outline, any other the
    ''' translated pattern over white, as BulletVertical formats its bands.
    ''' </summary>
    Friend Shared Sub FormatColumnSeries(ByVal ser As Excel.Series, ByVal fmt As Integer, Optional ByVal styleOf As ColumnStyleOf = Nothing)
        FormatColumn(ser.Format, fmt, If(styleOf, AddressOf ColumnStyle))
    End Sub

    ''' <summary>
    ''' Gives a series' or a point's format the outline and fill of style fmt of a column style
    ''' family: pattern 0 solid, 1 white inside the border, any other the translated pattern over white.
    ''' </summary>
    Friend Shared Sub FormatColumn(ByVal format As Excel.ChartFormat, ByVal fmt As Integer, ByVal styleOf As ColumnStyleOf)
        Dim fill As Color, line As Color, pattern As Integer, lineSize As Double, linePattern As Integer, lineStyle As Integer
        styleOf(fmt, fill, line, pattern, lineSize, linePattern, lineStyle)
        With format
            .Line.Visible = MsoTriState.msoTrue
            .Line.ForeColor.RGB = RGB(line.R, line.G, line.B)
            .Line.Weight = CSng(lineSize)
            .Line.DashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(linePattern)
            .Line.Style = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(lineStyle)
            Select Case pattern
                Case 0
                    .Fill.Solid()
                    .Fill.ForeColor.RGB = RGB(fill.R, fill.G, fill.B)
                Case 1
                    .Fill.Solid()
                    .Fill.ForeColor.RGB = RGB(255, 255, 255)
                Case Else
                    .Fill.Patterned(VELBENO_ChartsMisc.VELBENO_ChartFormats.PatternTranslatorColumns(pattern))
                    .Fill.BackColor.RGB = RGB(255, 255, 255)
                    .Fill.ForeColor.RGB = RGB(fill.R, fill.G, fill.B)
            End Select
        End With
    End Sub

    ''' <summary>A family of column styles (ColumnStyle, StackedStyle): the fill, outline and pattern of style fmt.</summary>
    Friend Delegate Sub ColumnStyleOf(ByVal fmt As Integer, ByRef fill As Color, ByRef line As Color, ByRef pattern As Integer, ByRef lineSize As Double, ByRef linePattern As Integer, ByRef lineStyle As Integer)

    ''' <summary>The stacked layer style fmt (0 to 7; anything else counts as 0), the stacked charts' column styles.</summary>
    Friend Shared Sub StackedStyle(ByVal fmt As Integer, ByRef fill As Color, ByRef line As Color, ByRef pattern As Integer, ByRef lineSize As Double, ByRef linePattern As Integer, ByRef lineStyle As Integer)
        Dim n As Integer = If(fmt >= 1 AndAlso fmt <= 7, fmt + 1, 1)
        fill = CType(My.Settings("StyleActiveStackedFillColor" & n), Color) : line = CType(My.Settings("StyleActiveStackedBorderColor" & n), Color)
        pattern = CInt(My.Settings("StyleActiveStackedFillPattern" & n)) : lineSize = CDbl(My.Settings("StyleActiveStackedBorderWeight" & n))
        linePattern = CInt(My.Settings("StyleActiveStackedBorderPattern" & n)) : lineStyle = CInt(My.Settings("StyleActiveStackedBorderStyle" & n))
    End Sub

    ''' <summary>The column style of scenario fmt (0 to 3; anything else counts as 0).</summary>
    Friend Shared Sub ColumnStyle(ByVal fmt As Integer, ByRef fill As Color, ByRef line As Color, ByRef pattern As Integer, ByRef lineSize As Double, ByRef linePattern As Integer, ByRef lineStyle As Integer)
        Select Case fmt
            Case 1
                fill = My.Settings.StyleActiveColumnFillColor2 : line = My.Settings.StyleActiveColumnLineColor2 : pattern = My.Settings.StyleActiveColumnFillPattern2
                lineSize = My.Settings.StyleActiveColumnLineSize2 : linePattern = My.Settings.StyleActiveColumnLinePattern2 : lineStyle = My.Settings.StyleActiveColumnLineStyle2
            Case 2
                fill = My.Settings.StyleActiveColumnFillColor3 : line = My.Settings.StyleActiveColumnLineColor3 : pattern = My.Settings.StyleActiveColumnFillPattern3
                lineSize = My.Settings.StyleActiveColumnLineSize3 : linePattern = My.Settings.StyleActiveColumnLinePattern3 : lineStyle = My.Settings.StyleActiveColumnLineStyle3
            Case 3
                fill = My.Settings.StyleActiveColumnFillColor4 : line = My.Settings.StyleActiveColumnLineColor4 : pattern = My.Settings.StyleActiveColumnFillPattern4
                lineSize = My.Settings.StyleActiveColumnLineSize4 : linePattern = My.Settings.StyleActiveColumnLinePattern4 : lineStyle = My.Settings.StyleActiveColumnLineStyle4
            Case Else
                fill = My.Settings.StyleActiveColumnFillColor1 : line = My.Settings.StyleActiveColumnLineColor1 : pattern = My.Settings.StyleActiveColumnFillPattern1
                lineSize = My.Settings.StyleActiveColumnLineSize1 : linePattern = My.Settings.StyleActiveColumnLinePattern1 : lineStyle = My.Settings.StyleActiveColumnLineStyle1
        End Select
    End Sub

    ''' <summary>
    ''' Draws a line series in the line style of scenario fmt, with markers in the marker style of
    ''' scenario markerFmt when markers are on.
    ''' </summary>
    Friend Shared Sub FormatLineSeries(ByVal ser As Excel.Series, ByVal fmt As Integer, ByVal markers As Boolean, ByVal markerFmt As Integer)
        FormatLine(ser.Format, fmt)
        If Not markers Then
            ser.MarkerStyle = XlMarkerStyle.xlMarkerStyleNone
            Exit Sub
        End If
        Dim mColor As Color, mStyle As Integer
        MarkerStyleOf(markerFmt, mColor, mStyle)
        ser.MarkerStyle = MarkerStyleCode(mStyle)
        ser.Format.Fill.Solid()
        ser.Format.Fill.ForeColor.RGB = RGB(mColor.R, mColor.G, mColor.B)
    End Sub

    ''' <summary>Gives a series' or a point's line the line style of scenario fmt.</summary>
    Friend Shared Sub FormatLine(ByVal format As Excel.ChartFormat, ByVal fmt As Integer)
        Dim color As Color, size As Double, pattern As Integer, style As Integer
        LineStyleOf(fmt, color, size, pattern, style)
        With format.Line
            .Visible = MsoTriState.msoTrue
            .ForeColor.RGB = RGB(color.R, color.G, color.B)
            .Weight = CSng(size)
            .DashStyle = VELBENO_ChartsMisc.VELBENO_ChartFormats.LinePatternTranslator(pattern)
            .Style = VELBENO_ChartsMisc.VELBENO_ChartFormats.LineStyleTranslator(style)
        End With
    End Sub

    ''' <summary>The line colour, weight, dash pattern and line style of scenario fmt (0 to 3) in the active style.</summary>
    Friend Shared Sub LineStyleOf(ByVal fmt As Integer, ByRef color As Color, ByRef size As Double, ByRef pattern As Integer, ByRef style As Integer)
        Select Case fmt
            Case 1
                color = My.Settings.StyleActiveLineColor2 : size = My.Settings.StyleActiveLineSize2 : pattern = My.Settings.StyleActiveLinePattern2 : style = My.Settings.StyleActiveLineStyle2
            Case 2
                color = My.Settings.StyleActiveLineColor3 : size = My.Settings.StyleActiveLineSize3 : pattern = My.Settings.StyleActiveLinePattern3 : style = My.Settings.StyleActiveLineStyle3
            Case 3
                color = My.Settings.StyleActiveLineColor4 : size = My.Settings.StyleActiveLineSize4 : pattern = My.Settings.StyleActiveLinePattern4 : style = My.Settings.StyleActiveLineStyle4
            Case Else
                color = My.Settings.StyleActiveLineColor1 : size = My.Settings.StyleActiveLineSize1 : pattern = My.Settings.StyleActiveLinePattern1 : style = My.Settings.StyleActiveLineStyle1
        End Select
    End Sub

    ''' <summary>
    ''' Hides gridlines, value axis line and ticks, plot and chart area fills; the category axis
    ''' shows its labels low in the axis-label font of the style, or is removed when the chart has
    ''' no axis data.
    ''' </summary>
    Friend Shared Sub FinishChart(ByVal ch As Excel.Chart, ByVal hasAxis As Boolean, ByVal width As Double)
        Dim valueAxis As Excel.Axis = Nothing
        Dim catAxis As Excel.Axis = Nothing
        Dim plot As Excel.PlotArea = Nothing
        Dim area As Excel.ChartArea = Nothing
        Try
            If ch.HasLegend Then ch.HasLegend = False
            If ch.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlPrimary) = True Then
                valueAxis = ch.Axes(XlAxisType.xlValue, XlAxisGroup.xlPrimary)
                valueAxis.HasMajorGridlines = False
                valueAxis.HasMinorGridlines = False
                valueAxis.MajorTickMark = XlTickMark.xlTickMarkNone
                valueAxis.MinorTickMark = XlTickMark.xlTickMarkNone
                valueAxis.TickLabelPosition = XlTickLabelPosition.xlTickLabelPositionNone
                valueAxis.Format.Line.Visible = MsoTriState.msoFalse
            End If
            If ch.HasAxis(XlAxisType.xlCategory, XlAxisGroup.xlPrimary) = True Then
                catAxis = ch.Axes(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)
                If hasAxis Then
                    catAxis.Format.Line.Visible = MsoTriState.msoFalse
                    catAxis.MajorTickMark = XlTickMark.xlTickMarkNone
                    catAxis.TickLabelPosition = XlTickLabelPosition.xlTickLabelPositionLow
                    With catAxis.TickLabels.Font
                        .Name = My.Settings.StyleActiveFontALabelsFont.Name
                        .Size = My.Settings.StyleActiveFontALabelsFont.Size
                        .Bold = My.Settings.StyleActiveFontALabelsFont.Bold
                        .Italic = My.Settings.StyleActiveFontALabelsFont.Italic
                        .Color = RGB(My.Settings.StyleActiveFontALabelsColor.R, My.Settings.StyleActiveFontALabelsColor.G, My.Settings.StyleActiveFontALabelsColor.B)
                    End With
                Else
                    catAxis.Delete()
                End If
            End If
            plot = ch.PlotArea
            area = ch.ChartArea
            plot.Format.Fill.Visible = MsoTriState.msoFalse
            plot.Format.Line.Visible = MsoTriState.msoFalse
            area.Format.Fill.Visible = MsoTriState.msoFalse
            area.Format.Line.Visible = MsoTriState.msoFalse
            area.Width = width
        Catch ex As Exception
            ' Cosmetic steps only; the chart and its data stay.
            Log.Warn(ex, "Chart finishing")
        Finally
            VELBENO_COM.Release(area) : VELBENO_COM.Release(plot)
            VELBENO_COM.Release(catAxis) : VELBENO_COM.Release(valueAxis)
        End Try
    End Sub

    ''' <summary>
    ''' The clean-up of a failed creation, as the bullet builders do it: message, then the chart
    ''' object goes; cells and names already written stay.
    ''' </summary>
    Friend Shared Sub CreationFailed(ByVal ex As Exception, ByVal ch As Excel.Chart, ByVal what As String)
        Dim chartObject As Excel.ChartObject = Nothing
        Log.Error(ex, "Error during " & what & " chart creation (inside sub)")
        Try
            MsgBox(VELBENO_Language.MsgChartCreationError, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            If ch IsNot Nothing Then
                chartObject = ch.Parent
                chartObject.Delete()
            End If
        Catch innerEx As Exception
            Log.Error(innerEx, "Inner error while deleting " & what & " chart after a failed creation.")
        Finally
            VELBENO_COM.Release(chartObject)
        End Try
    End Sub

#End Region

End Class
