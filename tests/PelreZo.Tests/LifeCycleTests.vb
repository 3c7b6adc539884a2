Imports ObroVik.MSO
Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' The add-in's life cycle under the stand-in Excel connected as OfficeHost connects it,
''' its worksheet functions through formulas and the jobs the application
''' events start, raised as OfficeHost raises them.
''' </summary>
Public Class LifeCycleTests

    Private Shared ReadOnly DllFolder As String = IO.Path.GetDirectoryName(GetType(AddinModule).Assembly.Location)

    ''' <summary>Start, a failing handler (OnError) and shutdown run through, and nothing is logged as an error.</summary>
    <Fact>
    Public Sub StartErrorHookAndShutdownRunThroughWithoutErrors()
        Dim mark = MarkLog()
        Dim errors As New List(Of Exception)
        Using t As New Started()
            AddHandler t.Addin.OnError, Sub(e) errors.Add(e.Exception)
            AddHandler t.Events.WorkbookOpen, Sub(s, wb) Throw New InvalidOperationException("a handler fails")
            t.Events.RaiseWorkbookOpen(t.Book)
            t.Addin.BeginShutdown()
        End Using
        Assert.True(errors.Count = 1 AndAlso errors(0).Message = "a handler fails", String.Join(ControlChars.Lf, errors))
        Dim log = LogSince(mark)
        For Each ended In {"AddinModule_OnRibbonBeforeCreate|END", "AddinModule_OnRibbonLoaded|END", "AddinModule_AddinStartupComplete|END",
                           "TaskPanesManagerChart_ADXInitialize|END", "AddinModule_OnError|END", "AddinModule_AddinBeginShutdown|BEG"}
            Assert.Contains(ended, log)
        Next
        Assert.DoesNotContain("|ERROR|", log)
    End Sub

    ''' <summary>In a clean profile: the first start writes the settings file and copies the personal libraries; the next start finds both.</summary>
    <Fact>
    Public Sub FirstStartCreatesSettingsAndLibrariesAndTheNextFindsThem()
        Dim settings = AddinSettings
        Dim libraries = IO.Path.Combine(DllFolder, "Library")
        Dim started = DateTime.Now.AddSeconds(-1)
        settings("LibraryExcelPersonalName") = Guid.NewGuid().ToString() ' marks this program's file (the start writes the user name over it)
        settings.Save()
        Dim settingsFile = FindSettingsFile(CStr(settings("LibraryExcelPersonalName")))
        IO.File.Delete(settingsFile)
        If IO.Directory.Exists(libraries) Then IO.Directory.Delete(libraries, True)
        settings.Reload()
        Assert.False(CBool(settings("SettingsFileExists")))

        Dim mark = MarkLog()
        Using New Started()
        End Using
        Dim excelLibrary = IO.Path.Combine(libraries, "Personal.ExcelLibrary")
        Assert.True(IO.File.Exists(excelLibrary))
        Assert.True(IO.File.Exists(IO.Path.Combine(libraries, "Personal.PowerPointLibrary")))
        Assert.Equal(excelLibrary, CStr(settings("LibraryExcelPersonalPath")))
        Assert.True(IO.File.Exists(settingsFile) AndAlso IO.File.GetLastWriteTime(settingsFile) >= started, "no settings file written")
        Assert.DoesNotContain("|ERROR|", LogSince(mark))

        ' The next start (a new process reads the settings file) finds the flag and leaves the library alone.
        Dim stamp = New DateTime(2020, 1, 1)
        IO.File.SetLastWriteTime(excelLibrary, stamp)
        settings.Reload()
        Assert.True(CBool(settings("SettingsFileExists")))
        mark = MarkLog()
        Using New Started()
        End Using
        Dim log = LogSince(mark)
        Assert.DoesNotContain("No user settings file", log)
        Assert.DoesNotContain("|ERROR|", log)
        Assert.Equal(stamp, IO.File.GetLastWriteTime(excelLibrary))
    End Sub

    ''' <summary>Each CommandBarsUpdate reads the active style's chart sizes into the cache the builders use.</summary>
    <Fact>
    Public Sub CommandBarsUpdateRefreshesTheStyleSizeCache()
        Dim settings = AddinSettings
        Dim size = settings("StyleActiveChartSize"), height = settings("StyleActiveChartHeightWidth")
        Try
            Using t As New Started()
                settings("StyleActiveChartSize") = 15.0
                settings("StyleActiveChartHeightWidth") = 0.75
                t.Events.RaiseCommandBarsUpdate()
                Assert.Equal({15.0, 18.0, 0.75}, {VELBENO_Language.ChtSizeFront, Math.Round(VELBENO_Language.ChtSizeBack, 9), VELBENO_Language.ChtHeight})
            End Using
        Finally
            settings("StyleActiveChartSize") = size
            settings("StyleActiveChartHeightWidth") = height
        End Try
    End Sub

    ''' <summary>
    ''' After an add-in chart is deleted, the next CommandBarsUpdate removes its names and
    ''' engine rows; when the last one goes, the engine sheet and every add-in name go too.
    ''' </summary>
    <Fact>
    Public Sub DeletedChartsLoseTheirNamesAndTheLastOneTheEngineSheet()
        Using t As New Started()
            For r = 1 To 3
                t.Sheet.Cells(r, 1).Value = "M" & r
                t.Sheet.Cells(r, 2).Value = r * 10
            Next
            t.Events.RaiseCommandBarsUpdate() ' the host's first update: no charts yet
            Dim first = ColumnChart(t.Sheet, "A1:A3", "B1:B3", "D2")
            Dim second = ColumnChart(t.Sheet, "A1:A3", "B1:B3", "D20")
            t.Events.RaiseCommandBarsUpdate()
            Dim firstNames = BlockNames(t.Book, first), secondNames = BlockNames(t.Book, second)
            Assert.NotEmpty(firstNames)

            t.Sheet.Shapes.Item(CType(first.Parent, Excel.ChartObject).Name).Delete()
            t.Events.RaiseCommandBarsUpdate()
            Assert.Empty(BlockNames(t.Book, first))
            Assert.Equal(secondNames, BlockNames(t.Book, second))
            Assert.Equal({10.0, 20.0, 30.0}, Numbers(CType(second.SeriesCollection(), Excel.SeriesCollection).Item(1).Values))

            t.Sheet.Shapes.Item(CType(second.Parent, Excel.ChartObject).Name).Delete()
            t.Events.RaiseCommandBarsUpdate()
            Assert.DoesNotContain(VELBENO_Language.CalcSheetName, t.Book.Worksheets.Cast(Of Excel.Worksheet)().Select(Function(w) w.Name))
            Assert.Empty(t.Book.Names.Cast(Of Excel.Name)().Where(Function(n) n.Name.StartsWith(VELBENO_Language.Prefix)))
        End Using
    End Sub

    ''' <summary>A renamed pivot table is found on WorkbookActivate and the chart names that read it follow.</summary>
    <Fact>
    Public Sub RenamedPivotIsFollowedByTheChartNamesOnWorkbookActivate()
        Using t As New Started(PivotBook())
            ' as OfficeHost passes the application's event on; switching back to the book raises it
            AddHandler t.App.WorkbookActivate, Sub(wb) t.Events.RaiseWorkbookActivate(wb)
            Dim chart = PivotColumnChart(t)
            Dim other As Excel.Workbook = t.App.Workbooks.Add()
            t.Book.Activate() ' the pivot tables are noted
            Dim input As Excel.Name = t.Book.Names.Item(BlockNames(t.Book, chart).Single(Function(n) n.EndsWith("_DATA_FRONT_INPUT_PT")))
            Assert.Contains("[PT1]", CStr(input.RefersTo))

            CType(CType(t.Book.Worksheets("Pivot"), Excel.Worksheet).PivotTables("PT1"), Excel.PivotTable).Name = "Sales"
            other.Activate()
            t.Book.Activate()
            Assert.Contains("[Pivot][Sales][Sum of Sales]", CStr(input.RefersTo))
        End Using
    End Sub

    ''' <summary>A deleted pivot table (another one left) leaves the chart names that read it as they were on WorkbookActivate.</summary>
    <Fact>
    Public Sub DeletedPivotLeavesTheChartNamesAsTheyWere()
        Using t As New Started(PivotBook(True))
            AddHandler t.App.WorkbookActivate, Sub(wb) t.Events.RaiseWorkbookActivate(wb)
            Dim chart = PivotColumnChart(t)
            Dim other As Excel.Workbook = t.App.Workbooks.Add()
            t.Book.Activate() ' the pivot tables are noted
            Dim input As Excel.Name = t.Book.Names.Item(BlockNames(t.Book, chart).Single(Function(n) n.EndsWith("_DATA_FRONT_INPUT_PT")))
            Dim before = CStr(input.RefersTo)

            CType(t.Book.Worksheets("Pivot"), Excel.Worksheet).Delete() ' PT1 goes, PT2 stays
            other.Activate()
            t.Book.Activate()
            Assert.Equal(before, CStr(input.RefersTo))
        End Using
    End Sub

    ''' <summary>When its pivot table is refreshed, a chart made from it reads the new values.</summary>
    <Fact>
    Public Sub PivotUpdateRefreshesTheChartMadeFromIt()
        Using t As New Started(PivotBook())
            ' as OfficeHost passes the application's event on
            AddHandler t.App.SheetPivotTableUpdate, Sub(sh, pt) t.Events.RaiseSheetPivotTableUpdate(sh, pt)
            Dim chart = PivotColumnChart(t)
            Dim series As Excel.Series = CType(chart.SeriesCollection(), Excel.SeriesCollection).Item(1)
            Assert.Equal({10.0, 20.0, 30.0}, Numbers(series.Values))

            CType(t.Book.Worksheets("Data"), Excel.Worksheet).Range("B2").Value = 15 ' a source value changed, then the user's refresh
            CType(CType(t.Book.Worksheets("Pivot"), Excel.Worksheet).PivotTables("PT1"), Excel.PivotTable).RefreshTable()
            Assert.Equal({15.0, 20.0, 30.0}, Numbers(series.Values))
        End Using
    End Sub

    Private Shared Function ColumnChart(sheet As Excel.Worksheet, axis As String, front As String, dest As String) As Excel.Chart
        Dim addr = Function(a As String) "'" & sheet.Name & "'!" & sheet.Range(a).Address()
        VELBENO_CalculationSheet.Create() ' as the wizard does before it builds
        VELBENO_Charts.Column(addr(dest), addr(front), 0, "", "", "", "", "", "", "", 0, 0, 0, 0, 0, 0, 0, addr(axis), "", "", "", False, "", "", "", "", False, False, False)
        Dim charts As Excel.ChartObjects = sheet.ChartObjects()
        Return CType(charts.Item(charts.Count), Excel.ChartObject).Chart
    End Function

    ''' <summary>A column chart made from the pivot table PT1 on sheet Pivot (field "Sum of Sales"), placed on sheet Data.</summary>
    Private Shared Function PivotColumnChart(t As Started) As Excel.Chart
        Dim data As Excel.Worksheet = t.Book.Worksheets("Data")
        t.Events.RaiseCommandBarsUpdate() ' the host's update after the last command: the style sizes
        VELBENO_CalculationSheet.Create()
        VELBENO_Charts.Column("'Data'!$E$2", "", 0, "", "", "", "", "", "", "", 0, 0, 0, 0, 0, 0, 0, "", "", "", "", True, "Pivot", "PT1", "Sum of Sales", "", False, False, True)
        Dim charts As Excel.ChartObjects = data.ChartObjects()
        Assert.Equal(1, charts.Count)
        Return CType(charts.Item(1), Excel.ChartObject).Chart
    End Function

    ''' <summary>The workbook names of an add-in chart: those starting with its block (PelreZo_N_COLUMN_...).</summary>
    Private Shared Function BlockNames(book As Excel.Workbook, chart As Excel.Chart) As List(Of String)
        Dim shapeName As String = chart.Shapes.Item(1).Name
        Dim block = shapeName.Substring(0, shapeName.IndexOf("#")).Replace(VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
        Return book.Names.Cast(Of Excel.Name)().Select(Function(n) n.Name).Where(Function(n) n.StartsWith(block & "_")).OrderBy(Function(n) n).ToList()
    End Function

    ''' <summary>A series' values as numbers (by index: LINQ over Excel's 1-based arrays crashes Mono).</summary>
    Private Shared Function Numbers(values As Object) As Double()
        Dim a = CType(values, Array)
        Dim res As New List(Of Double)
        For i = a.GetLowerBound(0) To a.GetUpperBound(0)
            res.Add(CDbl(a.GetValue(i)))
        Next
        Return res.ToArray()
    End Function

    ''' <summary>A book with a Data sheet and, on sheet Pivot, the pivot table PT1 (Month by Sum of Sales) with the cells Excel shows for it;
    ''' with second, also PT2 on sheet Pivot2.</summary>
    Private Shared Function PivotBook(Optional second As Boolean = False) As String
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".xlsx")
        Using wb As New ClosedXML.Excel.XLWorkbook()
            Dim data = wb.AddWorksheet("Data")
            Dim pivot = wb.AddWorksheet("Pivot")
            data.Cell(1, 1).Value = "Month"
            data.Cell(1, 2).Value = "Sales"
            pivot.Cell(3, 1).Value = "Row Labels"
            pivot.Cell(3, 2).Value = "Sum of Sales"
            For i = 1 To 3
                data.Cell(i + 1, 1).Value = MonthName(i, True)
                data.Cell(i + 1, 2).Value = i * 10.0
                pivot.Cell(i + 3, 1).Value = MonthName(i, True)
                pivot.Cell(i + 3, 2).Value = i * 10.0
            Next
            pivot.Cell(7, 1).Value = "Grand Total"
            pivot.Cell(7, 2).Value = 60.0
            Dim pt = pivot.PivotTables.Add("PT1", pivot.Cell(3, 1), data.Range("A1:B4"))
            pt.RowLabels.Add("Month")
            pt.Values.Add("Sales", "Sum of Sales")
            If second Then
                Dim pt2 = wb.AddWorksheet("Pivot2").PivotTables.Add("PT2", wb.Worksheet("Pivot2").Cell(3, 1), data.Range("A1:B4"))
                pt2.RowLabels.Add("Month")
                pt2.Values.Add("Sales", "Sum of Sales")
            End If
            wb.SaveAs(file)
        End Using
        Return file
    End Function

    ''' <summary>The user settings file (Mono: under LocalApplicationData) that holds this text.</summary>
    Private Shared Function FindSettingsFile(text As String) As String
        Dim root = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        Return IO.Directory.GetFiles(root, "user.config", IO.SearchOption.AllDirectories).Single(Function(f) IO.File.ReadAllText(f).Contains(text))
    End Function

    ''' <summary>Writes a mark into the add-in's log (reopening it if a shutdown closed it); LogSince reads what followed.</summary>
    Private Shared Function MarkLog() As String
        ' As a program start has it, whatever an earlier test's shutdown did to NLog.
        NLog.LogManager.Configuration = New NLog.Config.XmlLoggingConfiguration(IO.Path.Combine(DllFolder, "NLog.config"))
        Dim mark = "mark " & Guid.NewGuid().ToString()
        NLog.LogManager.GetLogger("LifeCycleTests").Info(mark)
        Return mark
    End Function

    Private Shared Function LogSince(mark As String) As String
        If NLog.LogManager.Configuration Is Nothing Then NLog.LogManager.Configuration = New NLog.Config.XmlLoggingConfiguration(IO.Path.Combine(DllFolder, "NLog.config"))
        NLog.LogManager.Flush()
        Dim file = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "PelreZo", "Logs", "ApplicationLogs.log")
        Using reader As New IO.StreamReader(New IO.FileStream(file, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
            Dim text = reader.ReadToEnd()
            Return text.Substring(text.IndexOf(mark))
        End Using
    End Function

    <Theory>
    <InlineData("PelreZo_GetRangeSizeInPixels")>
    <InlineData("PelreZo_GetRangeHeightInPixels")>
    <InlineData("PelreZo_GetRangeWidthInPixels")>
    Public Sub WorksheetFunctionGivesTheRangeSizeInPixels(functionName As String)
        Using ui As New UiThreadContext(), closer As New ModalCloser()
            ' OfficeHost loads the add-in's XLL into the stand-in's functions as Excel does.
            Dim host As New OfficeHost.AddinHost("excel")
            AddinModule.isWorking = True
            host.Connect()
            Assert.True(Started.Pump(Function() Not AddinModule.isWorking, 30), "the startup licence check never ended")
            AddinModule.isWorking = True
            Dim sheet As Excel.Worksheet = host.ExcelApp.Workbooks.Add().ActiveSheet
            sheet.Range("A1:B2").ColumnWidth = 20
            sheet.Range("A1:B2").RowHeight = 30
            sheet.Range("D1").Formula = "=" & functionName & "(A1:B2)"
            sheet.Range("D2").Formula = "=" & functionName & "(A1:B2,RAND())&""!"""

            Dim dpi As Single
            Using g = Drawing.Graphics.FromHwnd(IntPtr.Zero)
                dpi = g.DpiX
            End Using
            Dim area As Excel.Range = sheet.Range("A1:B2")
            Dim w = CInt(area.Width * dpi / 72), h = CInt(area.Height * dpi / 72)
            Dim expected As Object = If(functionName.Contains("Size"), CObj(w & "x" & h), CObj(CDbl(If(functionName.Contains("Height"), h, w))))
            Assert.Equal(expected, sheet.Range("D1").Value)
            Assert.Equal(CStr(expected) & "!", sheet.Range("D2").Value)
            ' A range on another sheet is measured on its own sheet, not on the active one.
            Dim other As Excel.Worksheet = CType(sheet.Parent, Excel.Workbook).Worksheets.Add()
            other.Range("D1").Formula = "=" & functionName & "('" & sheet.Name & "'!A1:B2)"
            Assert.Equal(expected, other.Range("D1").Value)
            ' No range to measure: #REF!, not text.
            sheet.Range("D3").Formula = "=" & functionName & "(5)"
            Assert.Equal(-2146826265, sheet.Range("D3").Value) ' #REF!

            AddinModule.isWorking = False ' unlicensed: #N/A
            Assert.Equal(-2146826246, sheet.Range("D1").Value) ' #N/A
        End Using
    End Sub

    ''' <summary>The add-in connected to a new stand-in Excel with one workbook, as OfficeHost starts it.</summary>
    Private NotInheritable Class Started
        Implements IDisposable

        Public ReadOnly App As New Excel.Application()
        Public ReadOnly Book As Excel.Workbook
        Public ReadOnly Sheet As Excel.Worksheet
        Public ReadOnly Addin As New AddinModule()
        Public ReadOnly Events As ADXExcelAppEvents
        Private ReadOnly ui As New UiThreadContext()
        Private ReadOnly closer As New ModalCloser()

        Public Sub New(Optional file As String = Nothing)
            Book = If(file Is Nothing, App.Workbooks.Add(), App.Workbooks.Open(file))
            Sheet = Book.ActiveSheet
            AddinModule.isWorking = True ' as if licensed: the startup check's refusal clears it
            Addin.ConnectToHost(App, ADXOfficeHostApp.ohaExcel)
            Addin.RibbonBeforeCreate("Microsoft.Excel.Workbook")
            Addin.RibbonLoaded()
            Addin.StartupComplete()
            Events = Addin.GetContainer().Components.OfType(Of ADXExcelAppEvents)().Single()
            ' the startup licence check refuses (DisableFeatures); then the test lifts the licence itself
            Assert.True(Pump(Function() Not AddinModule.isWorking, 30), "the startup licence check never ended")
            AddinModule.isWorking = True
        End Sub

        Public Shared Function Pump(done As Func(Of Boolean), seconds As Integer) As Boolean
            Dim watch = Diagnostics.Stopwatch.StartNew()
            While Not done()
                If watch.Elapsed.TotalSeconds > seconds Then Return False
                System.Windows.Forms.Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
            Return True
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            AddinModule.isWorking = False
            closer.Dispose()
            ui.Dispose()
        End Sub
    End Class

End Class
