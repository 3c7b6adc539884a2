' Watches one named calculation sheet in every open Excel workbook and reacts when its tracked
' values change. Initialize creates the state manager and takes a snapshot of each open workbook,
' and the open and before-close handlers add or drop workbooks. When the target sheet finishes
' calculating, the state manager compares current values with the snapshot. Any changes go to the
' route handlers with events off, a full rebuild is awaited, and the snapshot is retaken.
' Initialize and the event handlers swallow exceptions.
Imports ObroVik.XL
Imports PelreZo.NLog
Imports Excel = Microsoft.Office.Interop.Excel

Public Class RangeMonitorCoordinator
    Private TARGET_SHEET_NAME As String = VELBENO_Language.CalcSheetName
    Private _stateManager As WorkbookRangeStateManager
    Private _isProcessing As Boolean = False
    Private _isInitialized As Boolean = False
    Private _suppressNextCalculate As Boolean = False
    Private _lastRunStamp As DateTime = DateTime.MinValue

    ''' <summary>
    ''' Formats with one decimal, so 3.14 gives "3.1" and an empty value gives "NULL".
    ''' </summary>
    Private Function NullableToText(value As Double?) As String
        If value.HasValue Then
            Return value.Value.ToString("0.0")
        Else
            Return "NULL"
        End If
    End Function

    Public Sub Initialize(app As Excel.Application)
        Try
            ' Later calls do nothing, but if the workbook scan throws, the flag stays False and
            ' the next call starts over with a new manager.
            If _isInitialized Then Exit Sub
            _stateManager = New WorkbookRangeStateManager()
            InitializeOpenWorkbooks(app)
            _isInitialized = True
        Catch ex As Exception
        End Try
    End Sub

    Public Sub InitializeOpenWorkbooks(app As Excel.Application)
        Dim wbs As Excel.Workbooks = Nothing
        Dim wb As Excel.Workbook = Nothing
        Try
            wbs = app.Workbooks
            ' Excel collections are 1-based. The inner Try keeps one failing workbook from
            ' stopping the rest, and Finally releases each COM reference.
            For i As Integer = 1 To wbs.Count
                wb = Nothing
                Try
                    wb = wbs(i)
                    _stateManager.InitializeWorkbookSnapshot(wb, TARGET_SHEET_NAME, VELBENO_Language.CalcSheetFirstRow)
                Catch ex As Exception
                Finally
                    VELBENO_COM.Release(wb)
                End Try
            Next
        Catch ex As Exception
            Throw
        Finally
            VELBENO_COM.Release(wbs)
        End Try
    End Sub

    Public Sub HandleWorkbookOpen(wb As Excel.Workbook)
        Try
            If Not _isInitialized Then Exit Sub
            Me._stateManager.InitializeWorkbookSnapshot(wb, TARGET_SHEET_NAME, VELBENO_Language.CalcSheetFirstRow)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub HandleSheetCalculate(sh As Object)
        Dim app As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim ws As Excel.Worksheet = Nothing
        Dim wb As Excel.Workbook = Nothing
        Try
            If Not _isInitialized Then Exit Sub
            ' ExecuteRoutes recalculates and pumps messages, which could raise this event again,
            ' so this flag blocks re-entry.
            If _isProcessing Then Exit Sub
            If TypeOf sh IsNot Excel.Worksheet Then Exit Sub
            ws = CType(sh, Excel.Worksheet)
            If Not String.Equals(ws.Name, TARGET_SHEET_NAME, StringComparison.Ordinal) Then Exit Sub
            Try
                ' Skips the event while calculation is still pending. If the state can't be read,
                ' processing goes on.
                If app.CalculationState <> Excel.XlCalculationState.xlDone Then Exit Sub
            Catch : End Try
            Dim nowUtc As DateTime = DateTime.UtcNow
            ' Throttle: after a run at t=0, an event at 1.4 s is dropped and one at 2.1 s
            ' proceeds. MinValue lets the first event through.
            If (nowUtc - _lastRunStamp).TotalMilliseconds < 2000 Then Exit Sub
            _lastRunStamp = nowUtc
            _isProcessing = True
            wb = CType(ws.Parent, Excel.Workbook)
            Dim changes As SheetChangeSet = _stateManager.UpdateAndDetectChanges(ws, VELBENO_Language.CalcSheetFirstRow)
            ' Exit Sub inside Try still runs Finally, which clears the flag and releases the
            ' references.
            If Not changes.HasChanges() Then Exit Sub
            ExecuteRoutes(wb, changes)
            ' Retaking the snapshot stops edits made by the routes from being reported as new
            ' changes next time.
            _stateManager.InitializeWorkbookSnapshot(wb, TARGET_SHEET_NAME, VELBENO_Language.CalcSheetFirstRow)
        Catch ex As Exception
        Finally
            _isProcessing = False
            VELBENO_COM.Release(ws)
            VELBENO_COM.Release(wb)
        End Try
    End Sub

    Public Sub HandleWorkbookBeforeClose(wb As Excel.Workbook)
        Try
            If Not _isInitialized Then Exit Sub
            Me._stateManager.RemoveWorkbook(wb)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ExecuteRoutes(wb As Excel.Workbook, changes As SheetChangeSet)
        Dim app As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim prevEnableEvents As Boolean = True
        Try
            ' Kept so that Finally restores the caller's setting, even after a failure.
            prevEnableEvents = app.EnableEvents
            app.EnableEvents = False
            Using New VELBENO_PerformanceBoost(app)
                ' Each change has its own Try, so one failing route doesn't skip the others.
                For Each ch As RouteChangeInfo In changes.Route1Changes
                    Try
                        Route1(wb, ch)
                    Catch rex As Exception
                    End Try
                Next
                For Each ch As RouteChangeInfo In changes.Route2Changes
                    Try
                        Route2(wb, ch)
                    Catch rex As Exception
                    End Try
                Next
                app.CalculateFullRebuild()
                ' Waits for the rebuild to finish, using DoEvents to keep Excel responsive while
                ' it calculates.
                Do Until app.CalculationState = Excel.XlCalculationState.xlDone
                    System.Windows.Forms.Application.DoEvents()
                Loop
            End Using
        Catch ex As Exception
        Finally
            Try : app.EnableEvents = prevEnableEvents : Catch : End Try
        End Try
    End Sub

    Private Sub Route1(wb As Excel.Workbook, change As RouteChangeInfo)
        Dim resize As New ResizeChart()
        ' Value throws if BeforeFN or AfterFN is empty, and ExecuteRoutes catches that. CInt
        ' rounds halves to even, so 2.5 becomes 2.
        resize.cr(wb, change.CustomName, CInt(change.BeforeFN.Value), CInt(change.AfterFN.Value))
    End Sub
    Private Sub Route2(wb As Excel.Workbook, change As RouteChangeInfo)
    End Sub

End Class
