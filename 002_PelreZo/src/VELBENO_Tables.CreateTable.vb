Imports System.Collections.Specialized
Imports Microsoft.Office.Interop

Partial Public Class VELBENO_Tables

    ''' <summary>
    ''' Builds the table the table creator (FrmTableCreatorWIZ, FrmTableCreator) describes, with
    ''' its top-left cell at Dest, in the table style of the active chart style (the TableActive
    ''' settings FrmTable edits).
    ''' Columns, left to right: the category column (CategoryLabels; right of the data when
    ''' catLabels is False) and its gap (CategoryColGap); ColsScenario1-4 columns for the scenarios
    ''' lstScenarios(0-3), with a gap between data columns (ColsGap); a gap before the variances
    ''' (VarianceGapData); one absolute (AddVarianceAbsolute) and one relative
    ''' (AddVarianceRelative) column per variance "A vs B" of lstVariances, gaps between the
    ''' variances of a group (VarianceGapInner) and between the groups (VarianceGapOuter). A
    ''' second data set (SecondDataSet) repeats all of them to the right, after a gap
    ''' (SecondDataSetGap).
    ''' Rows, top to bottom: the header row and its gap (HeadersGap); rowsBlock1 ... rows for each
    ''' of the rowSections sections, each followed by its total (SectionTotals) and a gap
    ''' (SectionGap); a gap (GrandTotalGap) and the grand total (GrandTotal).
    ''' Totals add up their column; numerical variances are formulas over the last column of the
    ''' two scenarios, placeholders stay empty. The Sample flags fill in category names, scenario
    ''' headers, sample numbers and variance headers.
    ''' </summary>
    Public Shared Sub CreateTable(ByVal Dest As String,
            ByVal lstScenarios As List(Of String),
            ByVal lstVariances As List(Of String),
            ByVal HeadersGap As Boolean,
            ByVal ColsScenario1 As Decimal,
            ByVal ColsScenario2 As Decimal,
            ByVal ColsScenario3 As Decimal,
            ByVal ColsScenario4 As Decimal,
            ByVal rowsBlock1 As Double,
            ByVal rowsBlock2 As Double,
            ByVal rowsBlock3 As Double,
            ByVal rowsBlock4 As Double,
            ByVal rowsBlock5 As Double,
            ByVal rowsBlock6 As Double,
            ByVal rowsBlock7 As Double,
            ByVal rowsBlock8 As Double,
            ByVal rowsBlock9 As Double,
            ByVal rowsBlock10 As Double,
            ByVal ColsGap As Boolean,
            ByVal CategoryColGap As Boolean,
            ByVal CategoryLabels As Boolean,
            ByVal catLabels As Boolean,
            ByVal rowSections As Integer,
            ByVal SectionGap As Boolean,
            ByVal SectionTotals As Boolean,
            ByVal GrandTotal As Boolean,
            ByVal GrandTotalGap As Boolean,
            ByVal AddVarianceAbsolute As Boolean,
            ByVal VarianceAbsoluteNumerical As Boolean,
            ByVal VarianceAbsolutePlaceholder As Boolean,
            ByVal AddVarianceRelative As Boolean,
            ByVal VarianceRelativeNumerical As Boolean,
            ByVal VarianceRelativePlaceholder As Boolean,
            ByVal VarianceGapInner As Boolean,
            ByVal VarianceGapOuter As Boolean,
            ByVal VarianceGapData As Boolean,
            ByVal SecondDataSet As Boolean,
            ByVal SecondDataSetGap As Boolean,
            ByVal SampleCategory As Boolean,
            ByVal SampleHeader As Boolean,
            ByVal SampleNumerical As Boolean,
            ByVal SampleHeaderVar As Boolean)

        ' Builds a sample table on the Excel sheet in four passes over one shared layout. First it
        ' builds lists of TableColumn and TableRow descriptors and gives each one its absolute
        ' sheet column or row. Next it sizes the columns and rows. It then writes values, formulas
        ' and formats cell by cell, and finally draws borders over vertical runs of cells that
        ' share a style key. StyleKey links each cell to the TableActive setting names, and
        ' Setting returns Nothing for names that do not exist, so missing settings are skipped
        ' rather than raising errors. Every Excel range is released through VELBENO_COM, and any
        ' exception is logged and ends the build.
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim destRange As Excel.Range = Nothing
        Dim ws As Excel.Worksheet = Nothing
        Dim cell As Excel.Range = Nothing
        Try
            destRange = xlApp.Range(Dest)
            ws = destRange.Worksheet
            ' The anchor cell's row and column are the origin for every position assigned below.
            Dim row0 As Integer = destRange.Row
            Dim col0 As Integer = destRange.Column

            ' ---- columns of one data set
            Dim colsOf() As Integer = {CInt(ColsScenario1), CInt(ColsScenario2), CInt(ColsScenario3), CInt(ColsScenario4)}
            Dim dataCols As New List(Of TableColumn)
            Dim first As Boolean = True
            For s As Integer = 1 To 4
                For k As Integer = 1 To colsOf(s - 1)
                    ' The gap goes before every data column except the first, both between sub
                    ' columns of one scenario and between scenarios. For example, counts 2 and 1
                    ' with ColsGap give DATA1.1, GAP, DATA1.2, GAP, DATA2.1.
                    If ColsGap AndAlso Not first Then dataCols.Add(New TableColumn("GAP"))
                    dataCols.Add(New TableColumn("DATA", s, k))
                    first = False
                Next
            Next
            Dim varCols As New List(Of TableColumn)
            Dim varCount As Integer = If(lstVariances Is Nothing, 0, lstVariances.Count)
            ' Without variances, or with both variance kinds off, no variance or variance gap
            ' columns are added at all.
            If varCount > 0 And (AddVarianceAbsolute Or AddVarianceRelative) Then
                If VarianceGapData Then varCols.Add(New TableColumn("VARDATAGAP"))
                If AddVarianceAbsolute Then
                    For v As Integer = 1 To varCount
                        If VarianceGapInner And v > 1 Then varCols.Add(New TableColumn("VARGAP"))
                        varCols.Add(New TableColumn("ABS", v))
                    Next
                End If
                ' The gap between the absolute and relative groups appears only when both groups
                ' exist.
                If AddVarianceAbsolute And AddVarianceRelative And VarianceGapOuter Then varCols.Add(New TableColumn("ABSRELGAP"))
                If AddVarianceRelative Then
                    For v As Integer = 1 To varCount
                        If VarianceGapInner And v > 1 Then varCols.Add(New TableColumn("VARGAP"))
                        varCols.Add(New TableColumn("REL", v))
                    Next
                End If
            End If
            Dim oneSet As New List(Of TableColumn)
            ' catLabels chooses the side: True puts the category column and its gap first, and
            ' False puts the gap and category column after the variances.
            If CategoryLabels And catLabels Then
                oneSet.Add(New TableColumn("CAT"))
                If CategoryColGap Then oneSet.Add(New TableColumn("CATGAP"))
            End If
            oneSet.AddRange(dataCols)
            oneSet.AddRange(varCols)
            If CategoryLabels And Not catLabels Then
                If CategoryColGap Then oneSet.Add(New TableColumn("CATGAP"))
                oneSet.Add(New TableColumn("CAT"))
            End If
            ' The first data set is the layout itself; the second data set is appended as copies
            ' so that both share Kind and Index.
            Dim columns As New List(Of TableColumn)(oneSet)
            If SecondDataSet Then
                If SecondDataSetGap Then columns.Add(New TableColumn("SETGAP"))
                Dim setStart As Integer = columns.Count
                For Each c As TableColumn In oneSet
                    ' DataSet 2 lets VarianceColumns pick scenario columns from this copy only, so
                    ' the second set's variances refer to its own data.
                    columns.Add(New TableColumn(c.Kind, c.Index, c.SubIndex) With {.DataSet = 2})
                Next
            End If
            ' Columns are consecutive from col0 with no skips, so a list position plus col0 is the
            ' sheet column.
            For i As Integer = 0 To columns.Count - 1
                columns(i).Column = col0 + i
            Next

            ' ---- rows
            Dim blocks() As Double = {rowsBlock1, rowsBlock2, rowsBlock3, rowsBlock4, rowsBlock5, rowsBlock6, rowsBlock7, rowsBlock8, rowsBlock9, rowsBlock10}
            Dim rows As New List(Of TableRow)
            rows.Add(New TableRow("HEADER"))
            If HeadersGap Then rows.Add(New TableRow("HEADERGAP"))
            Dim categoryNo As Integer = 0
            For sec As Integer = 1 To Math.Min(rowSections, 10)
                For r As Integer = 1 To CInt(blocks(sec - 1))
                    ' categoryNo keeps counting across sections, so with blocks of 3 and 2 the
                    ' second section holds categories 4 and 5.
                    categoryNo += 1
                    rows.Add(New TableRow("DATA", sec, categoryNo))
                Next
                If SectionTotals Then rows.Add(New TableRow("TOTAL", sec))
                If SectionGap Then rows.Add(New TableRow("SECTIONGAP", sec))
            Next
            If GrandTotalGap Then rows.Add(New TableRow("GRANDTOTALGAP"))
            If GrandTotal Then rows.Add(New TableRow("GRANDTOTAL"))
            ' With blocks 3 and 2, totals, section gaps and a grand total at row0 = 1, the rows
            ' are: header 1, data 2-4, total 5, gap 6, data 7-8, total 9, gap 10, grand total 11.
            For i As Integer = 0 To rows.Count - 1
                rows(i).Row = row0 + i
            Next

            ' ---- widths and heights
            For Each c As TableColumn In columns
                ' The setting name comes from the column kind. If the setting is missing, the
                ' column keeps its current width.
                Dim width As Object = Setting("TableActive" & WidthSetting(c, VarianceAbsoluteNumerical, VarianceRelativeNumerical))
                If width IsNot Nothing Then
                    cell = ws.Cells(row0, c.Column)
                    ' EntireColumn changes the whole sheet column, which includes cells above and
                    ' below the table.
                    cell.EntireColumn.ColumnWidth = width
                    VELBENO_COM.Release(cell)
                End If
            Next
            For Each r As TableRow In rows
                ' Data rows fall to RowStandardHeight through the Case Else of HeightSetting.
                Dim height As Object = Setting("TableActive" & HeightSetting(r.Kind))
                If height IsNot Nothing Then
                    cell = ws.Cells(r.Row, col0)
                    cell.EntireRow.RowHeight = height
                    VELBENO_COM.Release(cell)
                End If
            Next

            ' ---- contents and formats, cell by cell
            Dim rnd As New Random()
            For Each r As TableRow In rows
                For Each c As TableColumn In columns
                    ' Gap rows and gap columns get an empty key, so they receive no content format
                    ' and no borders.
                    Dim cellKey As String = StyleKey(r.Kind, c.Kind, c.Index)
                    cell = ws.Cells(r.Row, c.Column)
                    Select Case r.Kind
                        Case "HEADER"
                            Select Case c.Kind
                                Case "DATA"
                                    ' A scenario index beyond the supplied names leaves the header
                                    ' empty. A scenario that spans several columns numbers them,
                                    ' for example "Actual 1" and "Actual 2".
                                    If SampleHeader AndAlso c.Index <= lstScenarios.Count Then
                                        cell.Value = lstScenarios(c.Index - 1) & If(colsOf(c.Index - 1) > 1, " " & c.SubIndex, "")
                                    End If
                                Case "ABS"
                                    ' ABS and REL columns exist only when lstVariances has
                                    ' entries, so Index - 1 stays within the list.
                                    If SampleHeaderVar Then cell.Value = "Δ " & lstVariances(c.Index - 1)
                                Case "REL"
                                    If SampleHeaderVar Then cell.Value = "Δ% " & lstVariances(c.Index - 1)
                            End Select
                        Case "DATA"
                            Select Case c.Kind
                                Case "CAT"
                                    If SampleCategory Then cell.Value = "Category " & r.Index
                                Case "DATA"
                                    If SampleNumerical Then cell.Value = rnd.Next(50, 1000)
                            End Select
                        Case "TOTAL", "GRANDTOTAL"
                            Select Case c.Kind
                                Case "CAT"
                                    ' A section total is labelled with its section number; a grand
                                    ' total row has no section number.
                                    If SampleCategory Then cell.Value = If(r.Kind = "TOTAL", "Total " & r.Section, "Grand total")
                                Case "DATA"
                                    ' An empty formula string, which TotalFormula returns when
                                    ' there is nothing to add, leaves the cell empty.
                                    cell.Formula = TotalFormula(ws, rows, r, c.Column, SectionTotals)
                            End Select
                    End Select

                    ' Variances of data and total rows: formulas over the last column of each
                    ' scenario of "A vs B" in the same data set.
                    If (r.Kind = "DATA" Or r.Kind = "TOTAL" Or r.Kind = "GRANDTOTAL") And (c.Kind = "ABS" Or c.Kind = "REL") Then
                        ' Placeholder variance columns, where the numerical flag is off, keep
                        ' their header but get no body formula.
                        Dim numerical As Boolean = If(c.Kind = "ABS", VarianceAbsoluteNumerical, VarianceRelativeNumerical)
                        If numerical Then
                            Dim colA As Integer = 0, colB As Integer = 0
                            VarianceColumns(lstVariances(c.Index - 1), lstScenarios, columns, c.DataSet, colA, colB)
                            ' A variance whose scenario names are not in lstScenarios leaves both
                            ' indexes at 0, and its cells stay empty.
                            If colA > 0 And colB > 0 Then
                                Dim a As String = CellAddress(ws, r.Row, colA), b As String = CellAddress(ws, r.Row, colB)
                                If c.Kind = "ABS" Then
                                    cell.Formula = "=" & a & "-" & b
                                Else
                                    ' Dividing by ABS(B) keeps the sign of the change. For
                                    ' example, A = -80 and B = -100 give 20/100 = 0.2, and B = 0
                                    ' gives an empty text result instead of a division error.
                                    cell.Formula = "=IF(" & b & "=0,""""," & "(" & a & "-" & b & ")/ABS(" & b & "))"
                                End If
                            End If
                        End If
                    End If

                    If cellKey <> "" Then FormatCell(cell, cellKey, c.Kind)
                    ' Each cell is released as soon as it is finished, so the loop holds only one
                    ' range at a time.
                    VELBENO_COM.Release(cell)
                Next
            Next

            ' Borders, per style block: the header row, each section's rows, each total row.
            For Each c As TableColumn In columns
                ' runStart marks the first row of the current run of same-styled cells in this
                ' column.
                Dim runStart As Integer = 0
                For i As Integer = 0 To rows.Count - 1
                    Dim key As String = StyleKey(rows(i).Kind, c.Kind, c.Index)
                    Dim nextKey As String = If(i + 1 < rows.Count, StyleKey(rows(i + 1).Kind, c.Kind, c.Index), "")
                    ' A run continues only while both the key and the row kind repeat. Data rows
                    ' of two sections therefore join one block when no total or gap row separates
                    ' them.
                    Dim sameBlock As Boolean = (i + 1 < rows.Count) AndAlso nextKey = key AndAlso rows(i + 1).Kind = rows(i).Kind
                    If Not sameBlock Then
                        If key <> "" Then
                            Dim block As Excel.Range = ws.Range(ws.Cells(rows(runStart).Row, c.Column), ws.Cells(rows(i).Row, c.Column))
                            FormatBorders(block, key)
                            VELBENO_COM.Release(block)
                        End If
                        ' Gap rows end a run and are not bordered; the next run starts after them.
                        runStart = i + 1
                    End If
                Next
            Next

        Catch ex As Exception
            ' A failure stops the build at that point, and cells already written stay on the
            ' sheet.
            Log.Error(ex, "Error while creating the table (inside sub)")
        Finally
            ' The last cell can still be held here when an exception left the loop early.
            VELBENO_COM.Release(cell)
            VELBENO_COM.Release(ws)
            VELBENO_COM.Release(destRange)
        End Try
    End Sub

    ''' <summary>One column of the table: its kind, scenario or variance index, sub column.</summary>
    Private Class TableColumn
        ''' <summary>
        ''' Kind is one of CAT, CATGAP, DATA, GAP, VARDATAGAP, ABS, REL, VARGAP, ABSRELGAP or
        ''' SETGAP. Index is the scenario number for DATA or the variance number for ABS and REL.
        ''' </summary>
        Public Kind As String
        Public Index As Integer
        Public SubIndex As Integer
        ''' <summary>
        ''' This is 2 only for the copies made for the second data set.
        ''' </summary>
        Public DataSet As Integer = 1
        ''' <summary>
        ''' The absolute sheet column, assigned after the whole layout is known.
        ''' </summary>
        Public Column As Integer
        Public Sub New(ByVal kind As String, Optional ByVal index As Integer = 0, Optional ByVal subIndex As Integer = 0)
            Me.Kind = kind : Me.Index = index : Me.SubIndex = subIndex
        End Sub
    End Class

    ''' <summary>One row of the table: its kind, section (or category number for data rows).</summary>
    Private Class TableRow
        ''' <summary>
        ''' Kind is one of HEADER, HEADERGAP, DATA, TOTAL, SECTIONGAP, GRANDTOTALGAP or GRANDTOTAL.
        ''' Section is 0 for the header and grand total rows.
        ''' </summary>
        Public Kind As String
        Public Section As Integer
        ''' <summary>
        ''' The running category number across all sections, used for the sample labels.
        ''' </summary>
        Public Index As Integer
        Public Row As Integer
        Public Sub New(ByVal kind As String, Optional ByVal section As Integer = 0, Optional ByVal index As Integer = 0)
            Me.Kind = kind : Me.Section = section : Me.Index = index
        End Sub
    End Class

    ''' <summary>A setting by name, or Nothing when there is none of that name.</summary>
    Private Shared Function Setting(ByVal name As String) As Object
        ' Checking the property collection first avoids the exception the settings indexer raises
        ' for unknown names.
        If My.Settings.Properties(name) Is Nothing Then Return Nothing
        Return My.Settings(name)
    End Function

    ''' <summary>
    ''' The style area of a cell, as FrmTable names its settings: Header/HeaderGap &amp; key for the
    ''' header rows, key (Category, Data1-4, DataABS, DataREL) for data rows, key &amp; Total or
    ''' GrandTotal for totals; "" for gap rows and gap columns.
    ''' </summary>
    Private Shared Function StyleKey(ByVal rowKind As String, ByVal colKind As String, ByVal index As Integer) As String
        Dim colKey As String
        Select Case colKind
            Case "CAT" : colKey = "Category"
            ' The index is clamped to 1-4, matching the four per-scenario style areas Data1 to
            ' Data4.
            Case "DATA" : colKey = CStr(Math.Min(Math.Max(index, 1), 4))
            Case "ABS" : colKey = "ABS"
            Case "REL" : colKey = "REL"
            Case Else : Return ""
        End Select
        ' Body rows prefix the scenario and variance keys with Data, giving Data2 or DataABS,
        ' while the category column stays Category.
        Dim bodyKey As String = If(colKey = "Category", "Category", "Data" & colKey)
        Select Case rowKind
            Case "HEADER" : Return "Header" & colKey
            Case "HEADERGAP" : Return "HeaderGap" & colKey
            Case "DATA" : Return bodyKey
            ' For example, a section total in scenario 2 reads settings ending in Data2Total, and
            ' a grand total reads Data2GrandTotal.
            Case "TOTAL" : Return bodyKey & "Total"
            Case "GRANDTOTAL" : Return bodyKey & "GrandTotal"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Returns the setting name without its TableActive prefix, which the caller adds.
    ''' </summary>
    Private Shared Function WidthSetting(ByVal c As TableColumn, ByVal absNumerical As Boolean, ByVal relNumerical As Boolean) As String
        Select Case c.Kind
            Case "CAT" : Return "ColCategoriesWidth"
            Case "CATGAP" : Return "ColCategoriesDataGapWidth"
            Case "GAP" : Return "ColStandardGapWidth"
            Case "VARDATAGAP" : Return "ColVarDataGapWidth"
            Case "VARGAP" : Return "ColVarVarGapWidth"
            Case "ABSRELGAP" : Return "ColVarAbsRelGapWidth"
            Case "SETGAP" : Return "ColDataSectionsGapWidth"
            ' Placeholder variance columns use the standard width, not the numerical variance
            ' width.
            Case "ABS" : Return If(absNumerical, "ColVarAbsNumericalWidth", "ColStandardWidth")
            Case "REL" : Return If(relNumerical, "ColVarRelNumericalWidth", "ColStandardWidth")
            Case Else : Return "ColStandardWidth"
        End Select
    End Function

    ''' <summary>
    ''' Section gap rows share the height setting named for the gap after totals.
    ''' </summary>
    Private Shared Function HeightSetting(ByVal rowKind As String) As String
        Select Case rowKind
            Case "HEADER" : Return "RowHeaderHeight"
            Case "HEADERGAP" : Return "RowHeaderGapHeight"
            Case "TOTAL" : Return "RowTotalHeight"
            Case "SECTIONGAP" : Return "RowTotalGapHeight"
            Case "GRANDTOTAL" : Return "RowGrandTotalHeight"
            Case "GRANDTOTALGAP" : Return "RowGrandTotalGapHeight"
            Case Else : Return "RowStandardHeight"
        End Select
    End Function

    Private Shared Function CellAddress(ByVal ws As Excel.Worksheet, ByVal row As Integer, ByVal column As Integer) As String
        Dim c As Excel.Range = ws.Cells(row, column)
        ' Address(False, False) gives a relative address such as "B3", without dollar signs.
        Dim address As String = c.Address(False, False)
        VELBENO_COM.Release(c)
        Return address
    End Function

    ''' <summary>
    ''' A section total adds the data rows of its section; the grand total adds the section
    ''' totals when there are any, else every data row.
    ''' </summary>
    Private Shared Function TotalFormula(ByVal ws As Excel.Worksheet, ByVal rows As List(Of TableRow), ByVal total As TableRow, ByVal column As Integer, ByVal sectionTotals As Boolean) As String
        Dim parts As New List(Of String)
        For Each r As TableRow In rows
            If total.Kind = "TOTAL" Then
                ' A section total gathers only data rows of its own section, not other totals.
                If r.Kind = "DATA" AndAlso r.Section = total.Section Then parts.Add(CellAddress(ws, r.Row, column))
            ElseIf sectionTotals Then
                ' With section totals present, the grand total adds those totals and not the data
                ' rows, so nothing is counted twice.
                If r.Kind = "TOTAL" Then parts.Add(CellAddress(ws, r.Row, column))
            ElseIf r.Kind = "DATA" Then
                parts.Add(CellAddress(ws, r.Row, column))
            End If
        Next
        If parts.Count = 0 Then Return ""
        ' Adjacent cells go in as one range: B3:B7 rather than B3,B4,...
        Dim firstCell As String = parts(0), lastCell As String = parts(parts.Count - 1)
        ' The list form is kept for grand totals over section totals, since those rows are always
        ' separated by data rows. For example, =SUM(B5,B9).
        Dim contiguous As Boolean = (total.Kind = "TOTAL") Or (Not sectionTotals)
        ' The range form is used only when every data row the total covers lies in one unbroken
        ' run. For example, rows 2-4 give =SUM(B2:B4).
        If contiguous AndAlso parts.Count = rows.FindAll(Function(x) x.Kind = "DATA" AndAlso (total.Kind <> "TOTAL" OrElse x.Section = total.Section)).Count AndAlso AllAdjacent(rows, total) Then
            Return "=SUM(" & firstCell & ":" & lastCell & ")"
        End If
        Return "=SUM(" & String.Join(",", parts) & ")"
    End Function

    ''' <summary>True when the data rows a total adds lie in one block without gap or total rows.</summary>
    Private Shared Function AllAdjacent(ByVal rows As List(Of TableRow), ByVal total As TableRow) As Boolean
        ' This collects the sheet row numbers of the data rows the total covers: those of its
        ' section for a section total, or all data rows otherwise.
        Dim dataRows As List(Of Integer) = rows.FindAll(Function(x) x.Kind = "DATA" AndAlso (total.Kind <> "TOTAL" OrElse x.Section = total.Section)).ConvertAll(Function(x) x.Row)
        Return SplitAdjacentNumbers(dataRows).Count <= 1
    End Function

    ''' <summary>The last columns of scenarios A and B of a variance "A vs B" in that data set.</summary>
    Private Shared Sub VarianceColumns(ByVal variance As String, ByVal lstScenarios As List(Of String), ByVal columns As List(Of TableColumn), ByVal dataSet As Integer, ByRef colA As Integer, ByRef colB As Integer)
        ' The variance text must hold exactly one " vs " separator. For example, "Actual vs
        ' Budget" gives the parts Actual and Budget, and any other shape leaves both columns at 0.
        Dim parts() As String = variance.Split(New String() {" vs "}, StringSplitOptions.None)
        If parts.Length <> 2 Then Exit Sub
        ' IndexOf gives -1 for an unknown name, so the index becomes 0. No DATA column has index
        ' 0, so that column result stays 0.
        Dim sA As Integer = lstScenarios.IndexOf(parts(0)) + 1
        Dim sB As Integer = lstScenarios.IndexOf(parts(1)) + 1
        For Each c As TableColumn In columns
            If c.Kind = "DATA" AndAlso c.DataSet = dataSet Then
                ' Columns are visited left to right and later matches overwrite earlier ones, so
                ' the last column of each scenario wins.
                If c.Index = sA Then colA = c.Column
                If c.Index = sB Then colB = c.Column
            End If
        Next
    End Sub

    ''' <summary>Fill, font, alignment and number format of one cell from its style area.</summary>
    Private Shared Sub FormatCell(ByVal cell As Excel.Range, ByVal key As String, ByVal colKind As String)
        Dim value As Object
        Try
            value = Setting("TableActiveFillColor" & key)
            If value IsNot Nothing Then
                ' RGB packs the colour as red + green×256 + blue×65536, which is the form Excel's
                ' Color property takes.
                Dim fill As Color = CType(value, Color)
                ' A missing pattern setting falls back to pattern id 0.
                Dim pattern As Integer = CInt(If(Setting("TableActiveFillPattern" & key), 0))
                cell.Interior.Pattern = FillPatternTranslator(pattern)
                cell.Interior.Color = RGB(fill.R, fill.G, fill.B)
            End If
            value = Setting("TableActiveFontStyle" & key)
            If value IsNot Nothing Then
                ' The font's properties are copied one by one onto the Excel font, because Excel
                ' cannot take a System.Drawing.Font directly.
                Dim f As System.Drawing.Font = CType(value, System.Drawing.Font)
                cell.Font.Name = f.Name
                cell.Font.Size = f.Size
                cell.Font.Bold = f.Bold
                cell.Font.Italic = f.Italic
                cell.Font.Underline = If(f.Underline, Excel.XlUnderlineStyle.xlUnderlineStyleSingle, Excel.XlUnderlineStyle.xlUnderlineStyleNone)
                cell.Font.Strikethrough = f.Strikeout
            End If
            value = Setting("TableActiveFontColor" & key)
            If value IsNot Nothing Then
                Dim fc As Color = CType(value, Color)
                cell.Font.Color = RGB(fc.R, fc.G, fc.B)
            End If
            value = Setting("TableActiveFontAlignmentHor" & key)
            If value IsNot Nothing Then cell.HorizontalAlignment = HorizontalAlignTranslator(CInt(value))
            value = Setting("TableActiveFontAlignmentVer" & key)
            If value IsNot Nothing Then cell.VerticalAlignment = VerticalAlignTranslator(CInt(value))
            value = Setting("TableActiveNumberFormat" & key)
            If value IsNot Nothing Then
                ' The companion INT setting holds the format id, and -1 is passed when it is
                ' missing. The string value goes along as well.
                Dim formatId As Integer = CInt(If(Setting("TableActiveNumberFormat" & key & "INT"), -1))
                ' Variance columns use their own translator; all other columns use the general
                ' number formats.
                If colKind = "ABS" Or colKind = "REL" Then
                    cell.NumberFormat = VARNumberFormatTranslator(formatId, CStr(value))
                Else
                    cell.NumberFormat = NumberFormatTranslator(formatId, CStr(value))
                End If
            End If
        Catch ex As Exception
            ' A failing style item is logged, and the remaining items for this cell are skipped.
            Log.Error(ex, "Table cell format " & key)
        End Try
    End Sub

    ''' <summary>
    ''' The borders of a style block: positions 0 left, 1 right, 2 top, 3 bottom, 4 between the
    ''' rows, each on or off with its own line style and colour.
    ''' </summary>
    Private Shared Sub FormatBorders(ByVal block As Excel.Range, ByVal key As String)
        ' Border positions are stored as "True" and "False" strings. A missing list means the
        ' block gets no borders.
        Dim positions As StringCollection = TryCast(Setting("TableActiveBorderPosition" & key), StringCollection)
        If positions Is Nothing Then Exit Sub
        Dim styles As StringCollection = TryCast(Setting("TableActiveBorderLineStyle" & key), StringCollection)
        Dim colors As StringCollection = TryCast(Setting("TableActiveBorderColor" & key), StringCollection)
        Dim edges() As Excel.XlBordersIndex = {Excel.XlBordersIndex.xlEdgeLeft, Excel.XlBordersIndex.xlEdgeRight, Excel.XlBordersIndex.xlEdgeTop,
                                               Excel.XlBordersIndex.xlEdgeBottom, Excel.XlBordersIndex.xlInsideHorizontal}
        ' Lists shorter than five entries switch on only the positions they contain.
        For p As Integer = 0 To Math.Min(positions.Count, edges.Length) - 1
            Try
                If Not CBool(positions(p)) Then Continue For
                ' A single-row block has no inner horizontal line to draw.
                If p = 4 And CInt(block.Rows.Count) < 2 Then Continue For
                ' Missing line styles default to style id 1 and missing colours to black. Val
                ' reads the stored number from the string.
                Dim styleId As Integer = If(styles IsNot Nothing AndAlso p < styles.Count, CInt(Val(styles(p))), 1)
                Dim lineColor As Color = If(colors IsNot Nothing AndAlso p < colors.Count, ColorTranslator.FromHtml(colors(p)), Color.Black)
                Dim border As Excel.Border = block.Borders(edges(p))
                border.LineStyle = BorderStyleTranslator(styleId)
                border.Weight = BorderWeightTranslator(styleId)
                border.Color = RGB(lineColor.R, lineColor.G, lineColor.B)
                VELBENO_COM.Release(border)
            Catch ex As Exception
                ' A failing position is logged, and the other positions are still drawn.
                Log.Error(ex, "Table border " & key & " " & p)
            End Try
        Next
    End Sub

End Class
