' Reads pivot tables in the active Excel workbook and feeds their rows into the add-in's charts.
' GetPivotTableNames lists tables as "[sheet][table]" strings, and GetPivotDataFields and its OLD
' variant split those strings back apart with the same bracket regex to list a table's value
' columns. ReadPivotData turns one column of a pivot table into DataItem rows with outline levels,
' optionally reorders them with SortData and ends them with a grand-total row.
' AutoUpdateFromPivotData finds the workbook names ending in "_PT" that point at a given pivot
' table and groups them per chart by their first three underscore parts. It then finds the chart
' whose first shape carries that key and passes the field names to the matching
' VELBENO_DataUpdateRefresh routine.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Text.RegularExpressions

''' <summary>
''' Connects the add-in's charts to pivot tables. Every method works on the active workbook and
''' releases its COM objects through VELBENO_COM in Finally.
''' </summary>
Public Class VELBENO_DataConnector
    ''' <summary>
    ''' Shared NLog logger used by the outer Catch blocks of this class. Errors are logged and not
    ''' rethrown, so callers get an empty, partial or Nothing result instead of an exception.
    ''' </summary>
    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()
    ' Represents an item in the tree with its name and level of indentation
    Public Class DataItem
        Public Property Name As String
        ''' <summary>
        ''' Outline depth of the row. ReadPivotData stores IndentLevel + 1, so top-level rows are 1
        ''' and the grand-total row is 0. SortData looks levels up as list positions level - 1.
        ''' </summary>
        Public Property Level As Integer
        ''' <summary>
        ''' Value of the chosen column. ReadPivotData keeps the cell value exactly as Excel returns
        ''' it, while ReadPivotDataOLD converts it to Double.
        ''' </summary>
        Public Property Value As Object
        Public Sub New(ByVal name As String, ByVal level As Integer, ByVal value As Object)
            Me.Name = name
            Me.Level = level
            Me.Value = value
        End Sub
    End Class
    ''' <summary>
    ''' Bookkeeping record for SortData: for one outline level, the list position where the next row
    ''' of that level that SortData moves down must end up.
    ''' </summary>
    Public Class LastIndexItem
        Public Property Level As Integer
        Public Property Index As Integer
        Public Sub New(ByVal level As Integer, ByVal index As Integer)
            Me.Level = level
            Me.Index = index
        End Sub
    End Class
    ''' <summary>
    ''' One parsed "_PT" workbook name: the name itself, plus the sheet, pivot table, field and
    ''' three flags read in that order from the bracketed groups of its RefersTo text.
    ''' </summary>
    Public Class NameUpdateInfo
        Public Property NamedRange As String
        Public Property SheetName As String
        Public Property TableName As String
        Public Property FieldName As String
        Public Property GrandTotal As Boolean
        Public Property SmartSort As Boolean
        Public Property AxisBool As Boolean

        ''' <summary>
        ''' The parameter order follows the bracket groups parsed in AutoUpdateFromPivotData. Groups
        ''' 0 to 5 map to SheetName through AxisBool.
        ''' </summary>
        Public Sub New(NamedRange As String, SheetName As String, Tablename As String, FieldName As String, GrandTotal As Boolean, SmartSort As Boolean, AxisBool As Boolean)
            Me.NamedRange = NamedRange
            Me.SheetName = SheetName
            Me.TableName = Tablename
            Me.FieldName = FieldName
            Me.GrandTotal = GrandTotal
            Me.SmartSort = SmartSort
            Me.AxisBool = AxisBool
        End Sub
    End Class
    ''' <summary>
    ''' Lists the pivot tables of the active workbook as "[SheetName][PivotName]", the format
    ''' GetPivotDataFields later splits apart with its bracket regex. With no active workbook the
    ''' list comes back empty, and on a COM error it comes back partly filled. Only Worksheets are
    ''' walked, so chart sheets are never visited.
    ''' </summary>
    Public Shared Function GetPivotTableNames() As List(Of String)
        'Get the pivot tables and add them to the list of data ranges
        Dim wbXL As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim book As Workbook = Nothing
        Dim sheets As Sheets = Nothing
        Dim activeSheet As Worksheet = Nothing
        Dim pivotTables As PivotTables = Nothing
        Dim pivotTable As PivotTable = Nothing
        ' Filled in sheet order, then in pivot-table order within each sheet.
        Dim dataRanges As New List(Of String)
        Try
            book = wbXL.ActiveWorkbook
            If Not book Is Nothing Then
                sheets = book.Worksheets
                ' Sheets and PivotTables are 1-based COM collections, so the loops run from 1 to
                ' Count.
                For s = 1 To sheets.Count
                    activeSheet = DirectCast(sheets.Item(s), Worksheet)
                    pivotTables = activeSheet.PivotTables
                    For i = 1 To pivotTables.Count
                        pivotTable = pivotTables.Item(i)
                        dataRanges.Add("[" & activeSheet.Name & "]" & "[" & pivotTable.Name & "]")
                        ' Cleared on each pass, so Finally only releases the objects still held
                        ' when an exception stopped the loop.
                        pivotTable = Nothing
                    Next
                    pivotTables = Nothing
                    activeSheet = Nothing
                Next
            End If
        Catch ex As Exception
            Log.Error(ex, "Error getting pivot tables from workbook")
        Finally
            VELBENO_COM.Release(pivotTable)
            VELBENO_COM.Release(pivotTables)
            VELBENO_COM.Release(activeSheet)
            VELBENO_COM.Release(sheets)
            VELBENO_COM.Release(book)
            VELBENO_COM.Clean()
        End Try
        Return dataRanges
    End Function
    ''' <summary>
    ''' Returns the visible header texts of a pivot table's body, which are the value columns a
    ''' chart can bind to. ptName must hold at least two bracketed segments, the sheet and then the
    ''' table, as GetPivotTableNames produces them. With fewer segments, matches(1) throws, the
    ''' error is logged and an empty list is returned.
    ''' </summary>
    Public Shared Function GetPivotDataFields(ByVal ptName As String) As List(Of String)
        Dim wbXL As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim book As Workbook = Nothing
        Dim sheets As Sheets = Nothing
        Dim activeSheet As Worksheet = Nothing
        Dim pivotTables As PivotTables = Nothing
        Dim pivotTable As PivotTable = Nothing
        Dim pivotRng As Range = Nothing
        Dim pivotColumns As Range = Nothing
        Dim pivotFields As New List(Of String)
        Try
            book = wbXL.ActiveWorkbook
            sheets = book.Sheets
            ' The lazy match captures each "[...]" on its own, so "[Sheet1][PivotTable1]" yields
            ' the groups "Sheet1" and "PivotTable1".
            Dim bracketPattern As String = "\[(.*?)\]"
            Dim matches As MatchCollection = Regex.Matches(ptName, bracketPattern)
            Dim sheetName As String = matches(0).Groups(1).Value
            Dim pivotName As String = matches(1).Groups(1).Value
            ' Lookup by name throws when the sheet or the table is missing. The Catch then returns
            ' the list, which is still empty at that point.
            activeSheet = DirectCast(sheets.Item(sheetName), Worksheet)
            pivotTables = activeSheet.PivotTables
            pivotTable = pivotTables.Item(pivotName)
            pivotRng = pivotTable.TableRange1
            pivotColumns = pivotRng.Columns
            ' Column 1 of TableRange1 holds the row labels, so the scan starts at column 2. Row 1
            ' is read as the header row, and blank headers are skipped.
            For i As Integer = 2 To pivotColumns.Count
                Dim addTable As String = ""
                ' Text is the cell's displayed text, so headers are taken as formatted rather than
                ' as their underlying value.
                addTable = DirectCast(pivotRng.Cells(1, i), Range).Text
                If addTable <> "" Then
                    pivotFields.Add(addTable)
                End If
            Next

        Catch ex As Exception
            Log.Error(ex, "Error getting pivot table columns from selected pivot table")
        Finally
            VELBENO_COM.Release(pivotColumns)
            VELBENO_COM.Release(pivotRng)
            VELBENO_COM.Release(pivotTable)
            VELBENO_COM.Release(pivotTables)
            VELBENO_COM.Release(activeSheet)
            VELBENO_COM.Release(sheets)
            VELBENO_COM.Release(book)
            VELBENO_COM.Clean()
        End Try
        Return pivotFields
    End Function
    ''' <summary>
    ''' Alternative to GetPivotDataFields that asks the PivotTable object for its DataFields instead
    ''' of reading header cells. Names from worksheet-range sources are used as they are, and names
    ''' from external sources are cut down to their last bracketed segment by
    ''' PivotTableSourceTranslator. Fields of any other source type are left out of the result.
    ''' </summary>
    Public Shared Function GetPivotDataFieldsOLD(ByVal ptName As String) As List(Of String)
        Dim sourceType As XlPivotTableSourceType
        Dim wbXL As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim book As Workbook = Nothing
        Dim sheets As Sheets = Nothing
        Dim activeSheet As Worksheet = Nothing
        Dim pivotTables As PivotTables = Nothing
        Dim pivotTable As PivotTable = Nothing
        Dim pivotCache As PivotCache = Nothing
        Dim pivotFields As PivotFields = Nothing
        Dim pivotField As PivotField = Nothing
        Dim colNames As New List(Of String)
        Try
            book = wbXL.ActiveWorkbook
            sheets = book.Sheets
            Dim bracketPattern As String = "\[(.*?)\]"
            Dim matches As MatchCollection = Regex.Matches(ptName, bracketPattern)
            Dim sheetName As String = matches(0).Groups(1).Value
            Dim pivotName As String = matches(1).Groups(1).Value
            activeSheet = DirectCast(sheets.Item(sheetName), Worksheet)
            pivotTables = activeSheet.PivotTables
            pivotTable = pivotTables.Item(pivotName)
            pivotCache = pivotTable.PivotCache()
            sourceType = pivotCache.SourceType
            pivotFields = pivotTable.DataFields
            For i = 1 To pivotFields.Count
                pivotField = pivotFields.Item(i)
                If sourceType = XlPivotTableSourceType.xlDatabase Then
                    colNames.Add(pivotField.Name)
                ElseIf sourceType = XlPivotTableSourceType.xlExternal Then
                    colNames.Add(PivotTableSourceTranslator(pivotField.Name))
                End If
                pivotField = Nothing
            Next
        Catch ex As Exception
            Log.Error(ex, "Error getting pivot table columns from selected pivot table")
        Finally
            VELBENO_COM.Release(sourceType)
            VELBENO_COM.Release(pivotField)
            VELBENO_COM.Release(pivotFields)
            VELBENO_COM.Release(pivotCache)
            VELBENO_COM.Release(pivotTable)
            VELBENO_COM.Release(pivotTables)
            VELBENO_COM.Release(activeSheet)
            VELBENO_COM.Release(sheets)
            VELBENO_COM.Release(book)
            VELBENO_COM.Clean()
        End Try
        Return colNames
    End Function
    ''' <summary>
    ''' Refreshes the add-in charts bound to pivot table ptName on sheet shName. It returns at once
    ''' unless some chart has a first shape whose name contains the prefix. Otherwise it collects
    ''' matching "_PT" names, groups them per chart and dispatches on the chart type. Any exception
    ''' is logged and stops the remaining charts from being refreshed, including one from a "_PT"
    ''' name whose RefersTo holds too few bracket groups.
    ''' </summary>
    Public Shared Sub AutoUpdateFromPivotData(ByVal shName As String, ByVal ptName As String)
        'Get names
        Dim wbXL As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim book As Workbook = Nothing
        Dim sheets As Sheets = Nothing
        Dim activeSheet As Worksheet = Nothing
        Dim chartObjects As ChartObjects = Nothing
        Dim chartObject As ChartObject = Nothing
        Dim chart As Chart = Nothing
        Dim shapes As Shapes = Nothing
        Dim shape As Shape = Nothing
        Dim names As Names = Nothing
        Dim name As Name = Nothing
        Dim refToRange As Range = Nothing
        Dim dataValueRange As Range = Nothing
        Dim dataChart As Chart = Nothing
        Dim nm As Name = Nothing
        Dim rng As Range = Nothing
        Try
            book = wbXL.ActiveWorkbook
            names = book.Names
            sheets = book.Worksheets

            Dim boolCheck As Boolean = True 'Flag to be used for checking if any charts exist
            ' boolCheck stays True unless some chart's first shape name contains the prefix. If it
            ' is still True after the scan, there is nothing to refresh.
            For s = 1 To sheets.Count
                activeSheet = DirectCast(sheets.Item(s), Worksheet)
                chartObjects = activeSheet.ChartObjects
                For i = 1 To chartObjects.Count
                    chartObject = chartObjects.Item(i)
                    chart = chartObject.Chart
                    shapes = chart.Shapes
                    ' A chart with no shapes makes Item(1) throw. The inner Catch skips such
                    ' charts instead of aborting the scan.
                    Try
                        shape = shapes.Item(1)
                        ' Only the first shape of each chart is checked.
                        ' FindAndReturnChartObjectFromNamedRange uses the same rule when it looks
                        ' up the chart to refresh.
                        If shape.Name.Contains(VELBENO_Language.Prefix) Then
                            boolCheck = False
                        End If
                    Catch ex As Exception
                        'Do nothing
                    End Try
                    shape = Nothing
                    shapes = Nothing
                    chart = Nothing
                    chartObject = Nothing
                    ' The first hit ends the inner loop, and the matching check after it ends the
                    ' sheet loop.
                    If boolCheck = False Then Exit For
                Next
                chartObjects = Nothing
                activeSheet = Nothing
                If boolCheck = False Then Exit For
            Next
            If boolCheck Then
                Exit Sub
            End If

            Dim namesToUpdate As New List(Of NameUpdateInfo)
            Dim bracketPattern As String = "\[(.*?)\]"
            For i = 1 To names.Count
                name = names.Item(i)
                ' Left and Right return the whole string when it is shorter than the length asked
                ' for, so short names simply fail the comparison.
                If Left(name.Name, VELBENO_Language.Prefix.Length) = VELBENO_Language.Prefix And Right(name.Name, 3) = "_PT" Then
                    ' RefersTo is expected to hold six bracketed groups in order: sheet, pivot
                    ' table, field, then three texts that CBool can convert, stored as GrandTotal,
                    ' SmartSort and AxisBool.
                    Dim matches As MatchCollection = Regex.Matches(name.RefersTo, bracketPattern)
                    ' A name is kept only when its sheet and table equal shName and ptName and its
                    ' field group is not empty, so a "[]" field slot is skipped.
                    If matches(0).Groups(1).Value = shName And matches(1).Groups(1).Value = ptName And matches(2).Groups(1).Value <> "" Then
                        namesToUpdate.Add(New NameUpdateInfo(name.Name, matches(0).Groups(1).Value, matches(1).Groups(1).Value, matches(2).Groups(1).Value, CBool(matches(3).Groups(1).Value), CBool(matches(4).Groups(1).Value), CBool(matches(5).Groups(1).Value)))
                    End If
                End If
                name = Nothing
            Next

            ' Groups the kept names by their first three underscore-separated parts, the same key
            ' GetChartNameFromAnyNamedRange builds, so all input names of one chart end up in one
            ' list. For A_B_LINE_DATA1_INPUT_PT the key is A_B_LINE. Names with fewer than three
            ' parts are dropped.
            Dim groupedPivotDataNames As New Dictionary(Of String, List(Of NameUpdateInfo))
            For Each nameItem As NameUpdateInfo In namesToUpdate
                Dim parts As String() = nameItem.NamedRange.Split("_"c)
                If parts.Length >= 3 Then
                    Dim groupKey As String = String.Join("_", parts.Take(3))
                    If Not groupedPivotDataNames.ContainsKey(groupKey) Then
                        groupedPivotDataNames(groupKey) = New List(Of NameUpdateInfo)()
                    End If
                    groupedPivotDataNames(groupKey).Add(nameItem)
                End If
            Next

            Dim pivotDataValues As New List(Of NameUpdateInfo)

            For Each groupKeyData As KeyValuePair(Of String, List(Of NameUpdateInfo)) In groupedPivotDataNames
                ' Holds the names of the current chart only and is replaced on each pass.
                pivotDataValues = groupKeyData.Value
                If pivotDataValues.Count > 0 Then
                    ' Every name in a group yields the same chart type and chart key, so the first
                    ' one is used. The sheet, table and flags also come from that first entry
                    ' alone.
                    Dim groupKey As String = pivotDataValues(0).NamedRange
                    Dim chartType As String = GetChartTypeFromAnyNamedRange(groupKey)
                    ' Nothing means no chart carries the key, and this group is then skipped
                    ' without an error.
                    dataChart = FindAndReturnChartObjectFromNamedRange(GetChartNameFromAnyNamedRange(groupKey))
                    If dataChart IsNot Nothing Then
                        Dim shtName As String = pivotDataValues(0).SheetName
                        Dim tblName As String = pivotDataValues(0).TableName
                        Dim grandTotal As Boolean = pivotDataValues(0).GrandTotal
                        Dim smartSort As Boolean = pivotDataValues(0).SmartSort
                        Dim axisBool As Boolean = pivotDataValues(0).AxisBool
                        ' Field names collected per role. They are declared inside the loop, so
                        ' each group starts with all of them empty. When two names of a group map
                        ' to the same role, the later one wins.
                        Dim strCol1 As String = ""
                        Dim strCol2 As String = ""
                        Dim strCol3 As String = ""
                        Dim strCol4 As String = ""
                        Dim strCol5 As String = ""
                        Dim strCol6 As String = ""
                        Dim strPos As String = ""
                        Dim strNeg As String = ""
                        Dim strLow As String = ""
                        Dim strHigh As String = ""
                        Dim strHor As String = ""
                        Dim strVer As String = ""
                        ' The chart type is the third underscore part of the name. A type with no
                        ' Case here is silently ignored.
                        Select Case chartType
                            ' Front input names fill strHor and back input names fill strVer. The
                            ' refresh runs when either one was found; its leading arguments are
                            ' passed empty, and the True flag is followed by the pivot sheet,
                            ' table, fields and flags.
                            Case "COLUMN" : 'Front and back
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_FRONT_INPUT_PT") Then
                                        strHor = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_BACK_INPUT_PT") Then
                                        strVer = item.FieldName
                                    End If
                                Next item
                                If strHor <> "" Or strVer <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataCOLUMN(dataChart, "", "", "", "", "", "", "", "", False, "", "", "", "", True, shtName, tblName, strHor, strVer, grandTotal, smartSort, axisBool)
                                End If
                            ' Uses the same front/back mapping as COLUMN and routes it to the bar
                            ' refresh.
                            Case "BAR"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_FRONT_INPUT_PT") Then
                                        strHor = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_BACK_INPUT_PT") Then
                                        strVer = item.FieldName
                                    End If
                                Next item
                                If strHor <> "" Or strVer <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataBAR(dataChart, "", "", "", "", "", "", "", "", False, "", "", "", "", True, shtName, tblName, strHor, strVer, grandTotal, smartSort, axisBool)
                                End If
                            ' Up to six series: the names ending in _DATA1_INPUT_PT to
                            ' _DATA6_INPUT_PT fill strCol1 to strCol6 by substring match. One
                            ' non-empty series is enough to trigger the refresh.
                            Case "LINE"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_DATA1_INPUT_PT") Then
                                        strCol1 = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA2_INPUT_PT") Then
                                        strCol2 = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA3_INPUT_PT") Then
                                        strCol3 = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA4_INPUT_PT") Then
                                        strCol4 = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA5_INPUT_PT") Then
                                        strCol5 = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA6_INPUT_PT") Then
                                        strCol6 = item.FieldName
                                    End If
                                Next item
                                If strCol1 <> "" _
                                    Or strCol2 <> "" _
                                    Or strCol3 <> "" _
                                    Or strCol4 <> "" _
                                    Or strCol5 <> "" _
                                    Or strCol6 <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataLINE(dataChart, False, False, False, False, False, False, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", True, shtName, tblName, strCol1, strCol2, strCol3, strCol4, strCol5, strCol6, grandTotal, smartSort, axisBool)
                                End If
                            ' Uses the same six-series mapping as LINE and passes it to the step
                            ' refresh.
                            Case "STEP"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_DATA1_INPUT_PT") Then
                                        strCol1 = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA2_INPUT_PT") Then
                                        strCol2 = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA3_INPUT_PT") Then
                                        strCol3 = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA4_INPUT_PT") Then
                                        strCol4 = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA5_INPUT_PT") Then
                                        strCol5 = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA6_INPUT_PT") Then
                                        strCol6 = item.FieldName
                                    End If
                                Next item
                                If strCol1 <> "" _
                                    Or strCol2 <> "" _
                                    Or strCol3 <> "" _
                                    Or strCol4 <> "" _
                                    Or strCol5 <> "" _
                                    Or strCol6 <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataSTEP(dataChart, False, False, False, False, False, False, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", True, shtName, tblName, strCol1, strCol2, strCol3, strCol4, strCol5, strCol6, grandTotal, smartSort, axisBool)
                                End If
                            ' Variance charts read a positive and a negative input field, and the
                            ' refresh needs at least one of them.
                            Case "VARIANCEHORABS"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_DATA_POSITIVE_INPUT_PT") Then
                                        strPos = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA_NEGATIVE_INPUT_PT") Then
                                        strNeg = item.FieldName
                                    End If
                                Next item
                                If strPos <> "" Or strNeg <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEHORABS(dataChart, "", "", "", "", "", "", "", "", "", "", "", "", True, shtName, tblName, strPos, strNeg, grandTotal, smartSort, axisBool)
                                End If
                            ' Same positive/negative mapping, passed to the vertical absolute
                            ' variance refresh.
                            Case "VARIANCEVERABS"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_DATA_POSITIVE_INPUT_PT") Then
                                        strPos = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA_NEGATIVE_INPUT_PT") Then
                                        strNeg = item.FieldName
                                    End If
                                Next item
                                If strPos <> "" Or strNeg <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEVERABS(dataChart, "", "", "", "", "", "", "", "", "", "", "", "", True, shtName, tblName, strPos, strNeg, grandTotal, smartSort, axisBool)
                                End If
                            ' Same positive/negative mapping, passed to the horizontal relative
                            ' variance refresh.
                            Case "VARIANCEHORREL"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_DATA_POSITIVE_INPUT_PT") Then
                                        strPos = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA_NEGATIVE_INPUT_PT") Then
                                        strNeg = item.FieldName
                                    End If
                                Next item
                                If strPos <> "" Or strNeg <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEHORREL(dataChart, "", "", "", "", "", "", "", "", "", "", "", "", True, shtName, tblName, strPos, strNeg, grandTotal, smartSort, axisBool)
                                End If
                            ' Same positive/negative mapping, passed to the vertical relative
                            ' variance refresh.
                            Case "VARIANCEVERREL"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_DATA_POSITIVE_INPUT_PT") Then
                                        strPos = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA_NEGATIVE_INPUT_PT") Then
                                        strNeg = item.FieldName
                                    End If
                                Next item
                                If strPos <> "" Or strNeg <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEVERREL(dataChart, "", "", "", "", "", "", "", "", "", "", "", "", True, shtName, tblName, strPos, strNeg, grandTotal, smartSort, axisBool)
                                End If
                            ' Same positive/negative mapping, passed to the zero-based area
                            ' variance refresh.
                            Case "VARIANCEAREAZERO"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_DATA_POSITIVE_INPUT_PT") Then
                                        strPos = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA_NEGATIVE_INPUT_PT") Then
                                        strNeg = item.FieldName
                                    End If
                                Next item
                                If strPos <> "" Or strNeg <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEAREAZERO(dataChart, "", "", "", "", "", "", "", "", "", "", "", "", True, shtName, tblName, strPos, strNeg, grandTotal, smartSort, axisBool)
                                End If
                            ' VARIANCEAREAINPUT is served by RefreshChartDataVARIANCEAREASTANDARD.
                            ' The type key and the method name differ, so renaming either side
                            ' must keep this pairing.
                            Case "VARIANCEAREAINPUT"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_DATA_POSITIVE_INPUT_PT") Then
                                        strPos = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA_NEGATIVE_INPUT_PT") Then
                                        strNeg = item.FieldName
                                    End If
                                Next item
                                If strPos <> "" Or strNeg <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEAREASTANDARD(dataChart, "", "", "", "", "", "", "", "", "", "", "", "", True, shtName, tblName, strPos, strNeg, grandTotal, smartSort, axisBool)
                                End If
                            ' Waterfalls use only the front input, so the refresh runs only when
                            ' that field was found.
                            Case "WATERFALLHOR"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_FRONT_INPUT_PT") Then
                                        strHor = item.FieldName
                                    End If
                                Next item
                                If strHor <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataWATERFALLHORIZONTAL(dataChart, "", "", "", "", "", "", "", "", True, shtName, tblName, strHor, grandTotal, smartSort, axisBool)
                                End If
                            ' Same front-only mapping as WATERFALLHOR, passed to the vertical
                            ' waterfall refresh.
                            Case "WATERFALLVER"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_FRONT_INPUT_PT") Then
                                        strHor = item.FieldName
                                    End If
                                Next item
                                If strHor <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataWATERFALLVERTICAL(dataChart, "", "", "", "", "", "", "", "", True, shtName, tblName, strHor, grandTotal, smartSort, axisBool)
                                End If
                            ' Variance waterfalls read positive and negative inputs, and one of
                            ' the two is enough.
                            Case "VARIANCEWATHOR"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_DATA_POSITIVE_INPUT_PT") Then
                                        strPos = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA_NEGATIVE_INPUT_PT") Then
                                        strNeg = item.FieldName
                                    End If
                                Next item
                                If strPos <> "" Or strNeg <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEWATERFALLHORIZONTAL(dataChart, "", "", "", "", "", "", "", "", "", "", "", "", True, shtName, tblName, strPos, strNeg, grandTotal, smartSort, axisBool)
                                End If
                            ' Same positive/negative mapping as VARIANCEWATHOR, passed to the
                            ' vertical variant.
                            Case "VARIANCEWATVER"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_DATA_POSITIVE_INPUT_PT") Then
                                        strPos = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA_NEGATIVE_INPUT_PT") Then
                                        strNeg = item.FieldName
                                    End If
                                Next item
                                If strPos <> "" Or strNeg <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataVARIANCEWATERFALLVERTICAL(dataChart, "", "", "", "", "", "", "", "", "", "", "", "", True, shtName, tblName, strPos, strNeg, grandTotal, smartSort, axisBool)
                                End If
                            ' Football charts take a low and a high input field, and either one
                            ' suffices for a refresh.
                            Case "FOOTHOR"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_DATA_LOW_INPUT_PT") Then
                                        strLow = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA_HIGH_INPUT_PT") Then
                                        strHigh = item.FieldName
                                    End If
                                Next item
                                If strLow <> "" Or strHigh <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataFOOTBALLHORIZONTAL(dataChart, "", "", "", "", "", "", "", "", "", "", "", "", True, shtName, tblName, strLow, strHigh, grandTotal, smartSort, axisBool)
                                End If
                            ' Same low/high mapping as FOOTHOR, passed to the vertical variant.
                            Case "FOOTVER"
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_DATA_LOW_INPUT_PT") Then
                                        strLow = item.FieldName
                                    End If
                                    If item.NamedRange.Contains("_DATA_HIGH_INPUT_PT") Then
                                        strHigh = item.FieldName
                                    End If
                                Next item
                                If strLow <> "" Or strHigh <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataFOOTBALLVERTICAL(dataChart, "", "", "", "", "", "", "", "", "", "", "", "", True, shtName, tblName, strLow, strHigh, grandTotal, smartSort, axisBool)
                                End If
                            ' Tornado charts also read a companion name, built by replacing
                            ' _FRONT_INPUT_PT with _TOP_PIVOT in the front input's name. The cell
                            ' value of that name decides whether the field names are passed as
                            ' lhName and rhName.
                            Case "TORNADO"
                                Dim topNMIN As String
                                For Each item As NameUpdateInfo In pivotDataValues
                                    If item.NamedRange.Contains("_FRONT_INPUT_PT") Then
                                        strHor = item.FieldName
                                        topNMIN = Replace(item.NamedRange, "_FRONT_INPUT_PT", "_TOP_PIVOT")
                                    End If
                                    If item.NamedRange.Contains("_BACK_INPUT_PT") Then
                                        strVer = item.FieldName
                                    End If
                                Next item
                                ' selectedFilter stays 0 when the companion name is missing,
                                ' because names.Item throws and the error is ignored. Otherwise it
                                ' takes the value of the referred cell, converted to Integer.
                                Dim selectedFilter As Integer = 0
                                nm = Nothing
                                Try
                                    nm = names.Item(topNMIN)
                                Catch ex As Exception
                                    'Do nothing
                                End Try
                                If nm IsNot Nothing Then
                                    rng = nm.RefersToRange
                                    selectedFilter = rng.Value
                                End If
                                Dim lhName As String
                                Dim rhName As String
                                ' Only a value of 1 passes the two field names on; 0 and 2 pass
                                ' empty strings. Example: a _TOP_PIVOT cell holding 1 with fields
                                ' Sales and Cost gives lhName Sales and rhName Cost.
                                If selectedFilter = 0 Then
                                    lhName = ""
                                    rhName = ""
                                ElseIf selectedFilter = 1 Then
                                    lhName = strHor
                                    rhName = strVer
                                ElseIf selectedFilter = 2 Then
                                    lhName = ""
                                    rhName = ""
                                End If
                                If strHor <> "" Or strVer <> "" Then
                                    VELBENO_DataUpdateRefresh.RefreshChartDataTORNADO(dataChart, "", "", "", "", "", "", "", "", "", "", "", "", lhName, rhName, True, shtName, tblName, strHor, strVer, grandTotal, smartSort, axisBool)
                                End If
                        End Select
                    End If
                End If
            Next

        Catch ex As Exception
            Log.Error(ex, "Error while auto update of data from pivot table")
        Finally
            VELBENO_COM.Release(rng)
            VELBENO_COM.Release(nm)
            VELBENO_COM.Release(dataChart)
            VELBENO_COM.Release(dataValueRange)
            VELBENO_COM.Release(refToRange)
            VELBENO_COM.Release(name)
            VELBENO_COM.Release(names)
            VELBENO_COM.Release(shape)
            VELBENO_COM.Release(shapes)
            VELBENO_COM.Release(chart)
            VELBENO_COM.Release(chartObject)
            VELBENO_COM.Release(chartObjects)
            VELBENO_COM.Release(activeSheet)
            VELBENO_COM.Release(sheets)
            VELBENO_COM.Release(book)
            VELBENO_COM.Clean()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the third underscore-separated part of a name, for example COLUMN from
    ''' A_B_COLUMN_FRONT_INPUT_PT. A name with fewer than three parts comes back unchanged, and it
    ''' then only reaches a Case if it equals a type key itself.
    ''' </summary>
    Private Shared Function GetChartTypeFromAnyNamedRange(input As String) As String
        Dim parts As String() = input.Split("_")
        If parts.Length < 3 Then
            Return input
        End If
        Return parts(2)
    End Function
    ''' <summary>
    ''' Returns the first three underscore parts joined again, for example A_B_COLUMN from
    ''' A_B_COLUMN_FRONT_INPUT_PT, which is the key searched for in chart shape names. Shorter names
    ''' are returned unchanged.
    ''' </summary>
    Private Shared Function GetChartNameFromAnyNamedRange(input As String) As String
        Dim parts As String() = input.Split("_")
        If parts.Length < 3 Then
            Return input
        End If
        Return String.Join("_", parts.Take(3))
    End Function
    ''' <summary>
    ''' Searches the chart objects of every worksheet for one whose first shape name contains
    ''' PrefixCht and, once that prefix is swapped for Prefix, also contains NamedRange. The first
    ''' match in sheet and chart order is returned as a live reference that the caller then holds.
    ''' Nothing means that no chart matched or that an error was logged.
    ''' </summary>
    Private Shared Function FindAndReturnChartObjectFromNamedRange(NamedRange As String) As Microsoft.Office.Interop.Excel.Chart
        Dim wbXL As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim book As Workbook = Nothing
        Dim sheets As Sheets = Nothing
        Dim activeSheet As Worksheet = Nothing
        Dim shapes As Shapes = Nothing
        Dim shape As Shape = Nothing
        Dim chart As Microsoft.Office.Interop.Excel.Chart = Nothing
        Dim chartObjects As ChartObjects = Nothing
        Dim chartObj As ChartObject = Nothing
        Dim tChart As Microsoft.Office.Interop.Excel.Chart = Nothing
        Try
            Dim name As String = ""
            Dim boolCheck As Boolean = False
            book = wbXL.ActiveWorkbook
            sheets = book.Worksheets
            For s = 1 To sheets.Count
                activeSheet = DirectCast(sheets.Item(s), Worksheet)
                chartObjects = activeSheet.ChartObjects
                For i = 1 To chartObjects.Count
                    chartObj = chartObjects.Item(i)
                    chart = chartObj.Chart
                    shapes = chart.Shapes
                    Try
                        ' Charts without shapes throw here and are passed over by the inner Catch.
                        shape = shapes.Item(1)
                        name = shape.Name
                        If shape.Name.Contains(VELBENO_Language.PrefixCht) Then
                            ' Swapping PrefixCht for Prefix puts the shape name in the same form
                            ' as the workbook names, so the key built from a named range can be
                            ' found inside it.
                            name = Replace(name, VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
                            If name.Contains(NamedRange) Then
                                ' tChart keeps the reference while chart is cleared below, so
                                ' Finally does not release the chart being returned.
                                tChart = chart
                                boolCheck = True
                            End If
                        End If
                    Catch ex As Exception
                        'Do nothing
                    End Try
                    shape = Nothing
                    shapes = Nothing
                    chart = Nothing
                    chartObj = Nothing
                    ' Exit Try leaves both loops at once and goes straight to Finally, so the
                    ' search stops at the first matching chart.
                    If boolCheck Then Exit Try
                Next
                activeSheet = Nothing
            Next
        Catch ex As Exception
            Log.Error(ex, "Error during selecting all VELBENO charts on activesheet.")
        Finally
            VELBENO_COM.Release(chartObj)
            VELBENO_COM.Release(chartObjects)
            VELBENO_COM.Release(chart)
            VELBENO_COM.Release(shape)
            VELBENO_COM.Release(shapes)
            VELBENO_COM.Release(activeSheet)
            VELBENO_COM.Release(sheets)
            VELBENO_COM.Release(book)
            VELBENO_COM.Clean()
        End Try
        Return tChart
    End Function
    ''' <summary>
    ''' Reads one value column of a pivot table into DataItem rows by walking TableRange1 cell by
    ''' cell. Each row after the header gives the label in column 1, a level of IndentLevel + 1 and
    ''' the value in the matched column. Returns Nothing if an error occurs before the rows are
    ''' sorted.
    ''' </summary>
    Public Shared Function ReadPivotData(ByVal shName As String, ByVal ptName As String, ByVal colName As String, ByVal boolGrandTotal As Boolean, ByVal boolSmartSort As Boolean) As List(Of DataItem)
        'Get data
        Dim sortedData As List(Of DataItem) = Nothing
        Dim wbXL As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim book As Workbook = Nothing
        Dim sheets As Sheets = Nothing
        Dim activeSheet As Worksheet = Nothing
        Dim pivotTables As PivotTables = Nothing
        Dim pivotTable As PivotTable = Nothing
        Dim cell As Range = Nothing
        Dim tableRng As Range = Nothing
        Dim tableRows As Range = Nothing
        Dim tableColumns As Range = Nothing
        Try
            ' Initialize objects
            book = wbXL.ActiveWorkbook
            sheets = book.Sheets
            ' The sheet and the pivot table are looked up by name, and a missing one throws, which
            ' leads to a Nothing result.
            activeSheet = sheets.Item(shName)
            pivotTables = activeSheet.PivotTables
            pivotTable = pivotTables.Item(ptName)
            Dim dataList As New List(Of DataItem)
            Dim grandList As New List(Of DataItem)
            ' colOffset is the distance from column 1 to the matched column. Example: a header
            ' "Sum of Sales" in column 3 gives colOffset 2. With no matching header it stays 0,
            ' and the row labels themselves are read as the values.
            Dim colOffset As Integer = 0
            tableRng = pivotTable.TableRange1
            tableRows = tableRng.Rows
            tableColumns = tableRng.Columns
            For c As Integer = 1 To tableColumns.Count
                ' The header comparison ignores case, so "sum of sales" finds "Sum of Sales". The
                ' first matching column wins.
                If String.Equals(CStr(DirectCast(tableRng.Cells(1, c), Range).Text), colName, StringComparison.OrdinalIgnoreCase) Then
                    colOffset = c - 1
                    Exit For
                End If
            Next
            ' Row 1 is the header, so data starts at row 2. When the table shows column grand
            ' totals, the last row is taken as the grand total at level 0 and kept apart so that
            ' sorting cannot move it.
            For r As Integer = 2 To tableRows.Count
                cell = DirectCast(tableRng.Cells(r, 1), Range)
                If r = tableRows.Count And pivotTable.ColumnGrand Then
                    grandList.Add(New DataItem(CStr(cell.Value), 0, cell.Offset(0, colOffset).Value))
                Else
                    dataList.Add(New DataItem(CStr(cell.Value), CInt(cell.IndentLevel + 1), cell.Offset(0, colOffset).Value))
                End If
                cell = Nothing
            Next

            'Sort data here
            If boolSmartSort Then
                ' SortData reorders dataList in place and returns that same list.
                sortedData = SortData(dataList)
            Else
                sortedData = dataList
            End If

            'Check if there is a grand total to include
            If boolGrandTotal And pivotTable.ColumnGrand Then
                ' Appended after any sorting, so the grand total stays the last row. A table with
                ' only a header row leaves grandList empty, and the error is then logged while the
                ' sorted rows are still returned.
                sortedData.Add(grandList(0))
            End If
        Catch ex As Exception
            Log.Error(ex, "Error while retrieving data from PivotTable")
        Finally
            VELBENO_COM.Release(tableRng)
            VELBENO_COM.Release(tableRows)
            VELBENO_COM.Release(tableColumns)
            VELBENO_COM.Release(cell)
            VELBENO_COM.Release(pivotTable)
            VELBENO_COM.Release(pivotTables)
            VELBENO_COM.Release(activeSheet)
            VELBENO_COM.Release(sheets)
            VELBENO_COM.Release(book)
            VELBENO_COM.Clean()
        End Try

        Return sortedData
    End Function
    ''' <summary>
    ''' Alternative reader that builds rows from the PivotTable object model. It collects the pivot
    ''' items of the row fields and matches them against the RowRange cells to get names and levels.
    ''' It then pairs those, in order, with the cells of the data field named colName. If listPivot
    ''' has fewer entries than the data field has cells, Item(d - 1) throws and the error is logged.
    ''' </summary>
    Public Shared Function ReadPivotDataOLD(ByVal shName As String, ByVal ptName As String, ByVal colName As String, ByVal boolGrandTotal As Boolean, ByVal boolSmartSort As Boolean) As List(Of DataItem)
        'Get data
        Dim sourceType As XlPivotTableSourceType
        Dim sortedData As List(Of DataItem) = Nothing
        Dim rowIndex As Integer
        Dim lookInTable As String = Nothing
        Dim lookInTableIndex As Integer = Nothing
        Dim wbXL As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim book As Workbook = Nothing
        Dim sheets As Sheets = Nothing
        Dim activeSheet As Worksheet = Nothing
        Dim pivotTables As PivotTables = Nothing
        Dim pivotTable As PivotTable = Nothing
        Dim pivotCache As PivotCache = Nothing
        Dim pivotFields As PivotFields = Nothing
        Dim pivotField As PivotField = Nothing
        Dim model As Microsoft.Office.Interop.Excel.Model = Nothing
        Dim modelTables As ModelTables = Nothing
        Dim pivotFieldRows As PivotField = Nothing
        Dim pivotItems As PivotItems = Nothing
        Dim pivotItem As PivotItem = Nothing
        Dim pivotRows As Range = Nothing
        Dim dataRng As Range = Nothing
        Dim dataField As PivotField = Nothing
        Dim datafields As PivotFields = Nothing
        Dim dataRange As Range = Nothing
        Dim grandRng As Range = Nothing
        Dim grandRows As Range = Nothing
        Dim grandRow As Range = Nothing
        Dim grandColumns As Range = Nothing
        Try
            ' Initialize objects
            book = wbXL.ActiveWorkbook
            sheets = book.Sheets
            activeSheet = sheets.Item(shName)
            pivotTables = activeSheet.PivotTables
            pivotTable = pivotTables.Item(ptName)
            pivotCache = pivotTable.PivotCache()
            ' The source type decides below whether names are used as they are or trimmed by
            ' PivotTableSourceTranslator.
            sourceType = pivotCache.SourceType

            'Load row dimensions
            Dim pivotColumnNames As New List(Of String)
            pivotFields = pivotTable.RowFields
            Dim altName As String = ""
            ' For OLAP caches, rowIndex becomes the number of data model tables. For other caches
            ' it stays 0, so the per-source-type branch below is taken.
            If pivotCache.OLAP Then
                model = book.Model
                modelTables = model.ModelTables
                rowIndex = modelTables.Count
            End If

            ' With two or more model tables, each row field is named by the last bracketed segment
            ' of Name, SourceName and SourceCaption joined with " / ", as extracted by
            ' PivotTableSourceTranslator.
            If rowIndex >= 2 Then
                For i As Integer = 1 To pivotFields.Count
                    pivotField = pivotFields.Item(i)
                    altName = PivotTableSourceTranslator(pivotField.Name & " / " & pivotField.SourceName & " / " & pivotField.SourceCaption)
                    pivotColumnNames.Add(altName)
                    altName = ""
                    pivotField = Nothing
                Next
            Else
                ' Otherwise names follow the source type: range sources keep Name, external
                ' sources are reduced to their last bracketed segment, and any other type adds an
                ' empty string.
                For i As Integer = 1 To pivotFields.Count
                    pivotField = pivotFields.Item(i)
                    If sourceType = XlPivotTableSourceType.xlDatabase Then
                        altName = pivotField.Name
                    ElseIf sourceType = XlPivotTableSourceType.xlExternal Then
                        altName = PivotTableSourceTranslator(pivotField.Name)
                    End If
                    pivotColumnNames.Add(altName)
                    altName = ""
                    pivotField = Nothing
                Next
            End If

            ' Lists every pivot item of every row field, tagged with its field's position as the
            ' outline level (the first row field is 1) and a zero placeholder value.
            ' pivotColumnNames only supplies the count here, and the items are read from
            ' pivotFields again.
            Dim itemList As New List(Of (String, Integer, Double))
            For i As Integer = 1 To pivotColumnNames.Count
                pivotFieldRows = pivotFields.Item(i)
                pivotItems = pivotFieldRows.PivotItems
                For j As Integer = 1 To pivotItems.Count
                    pivotItem = pivotItems.Item(j)
                    If sourceType = XlPivotTableSourceType.xlDatabase Then
                        altName = pivotItem.Name
                    ElseIf sourceType = XlPivotTableSourceType.xlExternal Then
                        altName = PivotTableSourceTranslator(pivotItem.Name)
                    End If
                    itemList.Add((altName, i, 0))
                    altName = ""
                    pivotItem = Nothing
                Next
                pivotItems = Nothing
                pivotFieldRows = Nothing
            Next

            Dim listPivot As New List(Of DataItem)
            pivotRows = pivotTable.RowRange
            ' Each RowRange cell whose value equals an item name becomes a listPivot entry. Cells
            ' that match no item, such as the header, are skipped, and a name found under several
            ' fields adds one entry per match.
            For h As Integer = 1 To pivotRows.Count
                dataRng = pivotRows.Item(h)
                For len As Integer = 0 To itemList.Count - 1
                    If itemList(len).Item1 = dataRng.Value Then
                        listPivot.Add(New DataItem(dataRng.Value, itemList(len).Item2, itemList(len).Item3))
                    End If
                Next
                dataRng = Nothing
            Next

            Dim dataList As New List(Of DataItem)
            datafields = pivotTable.DataFields
            ' Only the data field whose translated name equals colName contributes. Its DataRange
            ' cells are paired with listPivot entries by position d - 1 and converted with CDbl.
            For m As Integer = 1 To datafields.Count
                dataField = datafields.Item(m)
                If sourceType = XlPivotTableSourceType.xlDatabase Then
                    altName = dataField.Name
                ElseIf sourceType = XlPivotTableSourceType.xlExternal Then
                    altName = PivotTableSourceTranslator(dataField.Name)
                End If
                If altName = colName Then
                    dataRange = dataField.DataRange
                    For d As Integer = 1 To dataRange.Count
                        dataRng = dataRange.Item(d)
                        dataList.Add(New DataItem(listPivot.Item(d - 1).Name, listPivot.Item(d - 1).Level, CDbl(dataRng.Value)))
                        dataRng = Nothing
                    Next
                    dataRange = Nothing
                End If
                altName = ""
                dataField = Nothing
            Next

            'Sort data here
            If boolSmartSort Then
                sortedData = SortData(dataList)
            Else
                sortedData = dataList
            End If

            'Check if there is a grand total to include
            If boolGrandTotal Then
                ' lookInTable becomes colName once some data field's translated name matches it.
                ' The header column with that text gives lookInTableIndex, and if several headers
                ' are equal the last one wins. The value in that column's last row becomes a
                ' level-0 row named GrandTotalName.
                If pivotTable.ColumnGrand Then
                    grandRng = pivotTable.TableRange1
                    For j As Integer = 1 To datafields.Count
                        dataField = datafields.Item(j)
                        If sourceType = XlPivotTableSourceType.xlDatabase Then
                            altName = dataField.Name
                        ElseIf sourceType = XlPivotTableSourceType.xlExternal Then
                            altName = PivotTableSourceTranslator(dataField.Name)
                        End If
                        If altName = colName Then
                            lookInTable = altName
                        End If
                        dataField = Nothing
                    Next
                    grandRows = grandRng.Rows
                    ' grandRows(1) is the header row of TableRange1, and its cells are searched
                    ' for the column title.
                    grandRow = grandRows(1)
                    grandColumns = grandRow.Columns
                    For k As Integer = 1 To grandColumns.Count
                        dataRng = grandColumns.Item(k)
                        If dataRng.Value = lookInTable Then
                            lookInTableIndex = k
                        End If
                        dataRng = Nothing
                    Next
                    ' grandRows.Count addresses the last row, which is where the grand total sits
                    ' when ColumnGrand is on.
                    Dim data As Double = CDbl(grandRng.Item(grandRows.Count, lookInTableIndex).Value)
                    sortedData.Add(New DataItem(pivotTable.GrandTotalName, 0, data))
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error while retrieving data from PivotTable")
        Finally
            VELBENO_COM.Release(grandColumns)
            VELBENO_COM.Release(grandRow)
            VELBENO_COM.Release(grandRows)
            VELBENO_COM.Release(grandRng)
            VELBENO_COM.Release(dataRange)
            VELBENO_COM.Release(datafields)
            VELBENO_COM.Release(dataField)
            VELBENO_COM.Release(dataRng)
            VELBENO_COM.Release(pivotRows)
            VELBENO_COM.Release(pivotItem)
            VELBENO_COM.Release(pivotItems)
            VELBENO_COM.Release(model)
            VELBENO_COM.Release(modelTables)
            VELBENO_COM.Release(pivotFieldRows)
            VELBENO_COM.Release(pivotField)
            VELBENO_COM.Release(pivotFields)
            VELBENO_COM.Release(sourceType)
            VELBENO_COM.Release(pivotCache)
            VELBENO_COM.Release(pivotTable)
            VELBENO_COM.Release(pivotTables)
            VELBENO_COM.Release(activeSheet)
            VELBENO_COM.Release(sheets)
            VELBENO_COM.Release(book)
            VELBENO_COM.Clean()
        End Try

        Return sortedData
    End Function

    ''' <summary>
    ''' Moves each parent row below its child rows by walking the list backwards and carrying each
    ''' parent down with adjacent swaps. Levels are used as list positions (level - 1), so the
    ''' distinct levels must run 1, 2, 3 without gaps. The list is changed in place and returned.
    ''' Example: A(1), a1(2), a2(2), B(1), b1(2) becomes a1, a2, A, b1, B.
    ''' </summary>
    Private Shared Function SortData(ByVal data As List(Of DataItem)) As List(Of DataItem)
        'List to hold the last index that reflects a level best format
        Dim lii As New List(Of LastIndexItem)
        Dim dataListOfValues As New List(Of Integer)
        For Each item In data
            dataListOfValues.Add(item.Level)
        Next
        ' Distinct levels in ascending order, with one LastIndexItem per level that starts at the
        ' last list position. lii(k) belongs to level k + 1 only when the levels start at 1.
        Dim ordered = dataListOfValues.Distinct().OrderBy(Function(x) x).ToList()

        For Each entry In ordered
            lii.Add(New LastIndexItem(entry, data.Count - 1))
        Next

        ' previousLevel starts at 1, as if a top-level row followed the last item.
        Dim previousLevel As Integer = 1
        Dim level As Integer = 0
        ' Loop through the items list from the end to the beginning
        For i = data.Count - 1 To 0 Step -1
            level = data(i).Level 'Handin new value
            'If current entry is level 1 and new entry is anything else, then update parent
            If Not level = 1 And level > previousLevel Then
                lii.Item(level - 2).Index = i
            End If
            ' A shallower row has its children just below it. Adjacent swaps carry it from i to
            ' the stored target and shift the children up by one. The next row of this level then
            ' targets i - 1, so in the example B moves from 3 to 4 and A later stops at 2.
            If level < previousLevel Then 'Higher hand-in old - lower we are climbing up again.
                For j = i To lii(level - 1).Index - 1
                    SwapItems(data, j, j + 1)
                Next
                lii.Item(level - 1).Index = i - 1
            End If
            'If new entry remains level 1, Update list item to reflect position
            If level = 1 And previousLevel = 1 Then
                lii.Item(level - 1).Index = i - 1
            End If
            previousLevel = level
        Next
        Return data
    End Function
    ''' <summary>
    ''' Exchanges two entries in place. An index outside 0 to Count - 1 raises an exception that is
    ''' caught and logged here, which leaves the list unchanged and lets SortData carry on.
    ''' </summary>
    Private Shared Sub SwapItems(ByVal list As List(Of DataItem), ByVal index1 As Integer, ByVal index2 As Integer)
        Try
            If index1 < 0 OrElse index1 >= list.Count OrElse index2 < 0 OrElse index2 >= list.Count Then
                Throw New ArgumentOutOfRangeException("Indices are out of range.")
            End If
            Dim temp As DataItem = list(index1)
            list(index1) = list(index2)
            list(index2) = temp
        Catch ex As Exception
            Log.Error(ex, "Error in SwapItems pivot procedure")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the text inside the last bracket pair of Input, for example "Sales" from
    ''' "[Table1].[Region].[Sales]"; the lookahead requires that no "[" follows the match. Input
    ''' without brackets gives an empty string, because a failed match has an empty group.
    ''' </summary>
    Private Shared Function PivotTableSourceTranslator(ByVal Input As String) As String
        Dim pattern As String = "\[([^\]]+)\](?=[^\[]*$)" 'Selects the last element between a set of square brackets
        Dim match As Match = Regex.Match(Input, pattern)
        Return match.Groups(1).Value
    End Function

End Class
