' Stands in for the Office host program (Excel or PowerPoint): its part in loading and connecting a COM add-in.
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports ObroVik.MSO
Imports Excel = Microsoft.Office.Interop.Excel
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

''' <summary>
''' What Office does for a COM add-in: it creates the application, creates the add-in's module from its
''' ProgId, connects it (initialize, ribbon build, ribbon loaded, startup complete), passes the application's
''' events on to the module's event components, and shuts it down. The window (HostForm) and the tests use it.
''' </summary>
Public Class AddinHost
    Public Const AddinProgId As String = "PelreZo.AddinModule"

    Public ReadOnly HostType As ADXOfficeHostApp
    Public ReadOnly Application As Object
    Public ReadOnly [Module] As ADXAddinModule
    Public ReadOnly ExcelEvents As ADXExcelAppEvents
    Public ReadOnly PowerPointEvents As ADXPowerPointAppEvents
    Public ReadOnly XllModule As ADXXLLModule
    Private WithEvents XlApp As Excel.Application
    Private WithEvents PpApp As PowerPoint.Application

    ''' <param name="hostName">excel or powerpoint</param>
    ''' <param name="addinPath">PelreZo.dll; by default the one beside this program</param>
    Public Sub New(hostName As String, Optional addinPath As String = Nothing)
        Select Case hostName.ToLowerInvariant()
            Case "excel"
                HostType = ADXOfficeHostApp.ohaExcel
                XlApp = New Excel.Application()
                Application = XlApp
            Case "powerpoint"
                HostType = ADXOfficeHostApp.ohaPowerPoint
                PpApp = New PowerPoint.Application()
                Application = PpApp
            Case Else
                Throw New ArgumentException("The host is excel or powerpoint, not " & hostName)
        End Select
        If String.IsNullOrEmpty(addinPath) Then addinPath = Path.Combine(Path.GetDirectoryName(GetType(AddinHost).Assembly.Location), "PelreZo.dll")
        Dim asm = Assembly.LoadFrom(Path.GetFullPath(addinPath))
        [Module] = CType(Activator.CreateInstance(FindClassByProgId(asm, AddinProgId)), ADXAddinModule)
        If XlApp IsNot Nothing Then XllModule = LoadXll(asm)
        ExcelEvents = Components(Of ADXExcelAppEvents)().FirstOrDefault()
        PowerPointEvents = Components(Of ADXPowerPointAppEvents)().FirstOrDefault()
    End Sub

    ''' <summary>
    ''' Excel loading the add-in's XLL: the module's class is created and each function it describes joins
    ''' Excel's (the stand-in's UserFunctions); a reference argument reaches the function as an ADXExcelRef,
    ''' an ADXExcelError result returns as Excel's error value.
    ''' </summary>
    Private Function LoadXll(asm As Assembly) As ADXXLLModule
        Dim t = asm.GetTypes().FirstOrDefault(Function(x) GetType(ADXXLLModule).IsAssignableFrom(x) AndAlso Not x.IsAbstract)
        If t Is Nothing Then Return Nothing
        Dim xll = CType(Activator.CreateInstance(t), ADXXLLModule)
        For Each d In xll.GetFunctionDescriptors()
            Dim name = d.FunctionName
            XlApp.UserFunctions.Add(name, Function(args)
                                              Dim v = xll.CallFunction(name, args.Select(Function(a) If(TypeOf a Is Excel.Range, ToXllRef(CType(a, Excel.Range)), a)).ToArray())
                                              Return If(TypeOf v Is ADXExcelError, CObj(&H800A0000 + CInt(v)), v)
                                          End Function)
        Next
        Return xll
    End Function

    Private Shared Function ToXllRef(r As Excel.Range) As ADXExcelRef
        Return New ADXExcelRef(r.Row - 1, r.Row + r.Rows.Count - 2, r.Column - 1, r.Column + r.Columns.Count - 2, r.Worksheet)
    End Function

    ''' <summary>The class registered under the ProgId, as COM would find it.</summary>
    Private Shared Function FindClassByProgId(asm As Assembly, progId As String) As Type
        Dim types As Type()
        Try
            types = asm.GetTypes()
        Catch ex As ReflectionTypeLoadException
            types = ex.Types.Where(Function(t) t IsNot Nothing).ToArray()
        End Try
        For Each t In types
            Dim a = CType(Attribute.GetCustomAttribute(t, GetType(ProgIdAttribute)), ProgIdAttribute)
            If a IsNot Nothing AndAlso a.Value = progId Then Return t
        Next
        Throw New TypeLoadException("No class with ProgId " & progId & " in " & asm.Location)
    End Function

    Public ReadOnly Property ExcelApp As Excel.Application
        Get
            Return XlApp
        End Get
    End Property

    Public ReadOnly Property PowerPointApp As PowerPoint.Application
        Get
            Return PpApp
        End Get
    End Property

    Public ReadOnly Property ProgId As String
        Get
            Return If(XlApp IsNot Nothing, "Excel.Application", "PowerPoint.Application")
        End Get
    End Property

    ''' <summary>The ribbon Office asks the add-in for: a workbook's or a presentation's.</summary>
    Public ReadOnly Property RibbonId As String
        Get
            Return If(XlApp IsNot Nothing, "Microsoft.Excel.Workbook", "Microsoft.PowerPoint.Presentation")
        End Get
    End Property

    Public ReadOnly Property RibbonFlag As ADXRibbons
        Get
            Return If(XlApp IsNot Nothing, ADXRibbons.msrExcelWorkbook, ADXRibbons.msrPowerPointPresentation)
        End Get
    End Property

    Public Function Components(Of T)() As List(Of T)
        Return [Module].GetContainer().Components.OfType(Of T)().ToList()
    End Function

    ''' <summary>The tabs the module holds for this host's ribbon.</summary>
    Public Function RibbonTabs() As List(Of ADXRibbonTab)
        Return Components(Of ADXRibbonTab)().Where(Function(t) (t.Ribbons And RibbonFlag) <> 0).ToList()
    End Function

    Public Function ContextMenus(menuName As String) As List(Of ADXRibbonContextMenu)
        Return Components(Of ADXRibbonContextMenu)().Where(Function(m) (m.Ribbons And RibbonFlag) <> 0 AndAlso m.AppliesTo(menuName)).ToList()
    End Function

    ''' <summary>Office's start of the add-in, in Office's order.</summary>
    Public Sub Connect()
        ' Mono has no running object table: the running application is listed under its ProgId instead.
        AppDomain.CurrentDomain.SetData(ProgId, Application)
        [Module].ConnectToHost(Application, HostType)
        [Module].RibbonBeforeCreate(RibbonId)
        [Module].RibbonLoaded()
        [Module].StartupComplete()
    End Sub

    ''' <summary>A new document as Office opens one at start, or the file given.</summary>
    Public Sub OpenDocument(file As String)
        If XlApp IsNot Nothing Then
            If String.IsNullOrEmpty(file) Then XlApp.Workbooks.Add() Else XlApp.Workbooks.Open(Path.GetFullPath(file))
        ElseIf String.IsNullOrEmpty(file) Then
            PpApp.Presentations.Add().Slides.Add(1, PowerPoint.PpSlideLayout.ppLayoutBlank)
        Else
            PpApp.Presentations.Open(Path.GetFullPath(file))
        End If
    End Sub

    ''' <summary>Office refreshes its command bars after each command and selection.</summary>
    Public Sub CommandBarsUpdate()
        If ExcelEvents IsNot Nothing AndAlso XlApp IsNot Nothing Then ExcelEvents.RaiseCommandBarsUpdate()
        If PowerPointEvents IsNot Nothing AndAlso PpApp IsNot Nothing Then PowerPointEvents.RaiseCommandBarsUpdate()
    End Sub

    ''' <summary>Closes Excel's workbooks (each may be kept open by WorkbookBeforeClose); True when all closed.</summary>
    Public Function CloseDocuments() As Boolean
        If XlApp Is Nothing Then Return True
        For i = XlApp.Workbooks.Count To 1 Step -1
            Dim n = XlApp.Workbooks.Count
            XlApp.Workbooks.Item(i).Close(False)
            If XlApp.Workbooks.Count = n Then Return False
        Next
        Return True
    End Function

    Public Sub Shutdown()
        [Module].BeginShutdown()
        AppDomain.CurrentDomain.SetData(ProgId, Nothing)
    End Sub

    ' The application's events, passed on to the add-in's event components.
    Private Sub XlApp_WorkbookOpen(Wb As Object) Handles XlApp.WorkbookOpen
        If ExcelEvents IsNot Nothing Then ExcelEvents.RaiseWorkbookOpen(Wb)
    End Sub
    Private Sub XlApp_WorkbookActivate(Wb As Object) Handles XlApp.WorkbookActivate
        If ExcelEvents IsNot Nothing Then ExcelEvents.RaiseWorkbookActivate(Wb)
    End Sub
    Private Sub XlApp_WorkbookBeforeClose(Wb As Object, ByRef Cancel As Boolean) Handles XlApp.WorkbookBeforeClose
        If ExcelEvents IsNot Nothing Then Cancel = ExcelEvents.RaiseWorkbookBeforeClose(Wb, Cancel)
    End Sub
    Private Sub XlApp_WorkbookBeforeSave(Wb As Object, SaveAsUI As Boolean, ByRef Cancel As Boolean) Handles XlApp.WorkbookBeforeSave
        If ExcelEvents IsNot Nothing Then Cancel = ExcelEvents.RaiseWorkbookBeforeSave(Wb, SaveAsUI, Cancel)
    End Sub
    Private Sub XlApp_WorkbookAfterSave(Wb As Object, Success As Boolean) Handles XlApp.WorkbookAfterSave
        If ExcelEvents IsNot Nothing Then ExcelEvents.RaiseWorkbookAfterSave(Wb, Success)
    End Sub
    Private Sub XlApp_SheetActivate(Sh As Object) Handles XlApp.SheetActivate
        If ExcelEvents IsNot Nothing Then ExcelEvents.RaiseSheetActivate(Sh)
    End Sub
    Private Sub XlApp_SheetDeactivate(Sh As Object) Handles XlApp.SheetDeactivate
        If ExcelEvents IsNot Nothing Then ExcelEvents.RaiseSheetDeactivate(Sh)
    End Sub
    Private Sub XlApp_SheetCalculate(Sh As Object) Handles XlApp.SheetCalculate
        If ExcelEvents IsNot Nothing Then ExcelEvents.RaiseSheetCalculate(Sh)
    End Sub
    Private Sub XlApp_SheetSelectionChange(Sh As Object, Target As Object) Handles XlApp.SheetSelectionChange
        If ExcelEvents IsNot Nothing Then ExcelEvents.RaiseSheetSelectionChange(Sh, Target)
    End Sub
    Private Sub XlApp_SheetPivotTableUpdate(Sh As Object, Target As Object) Handles XlApp.SheetPivotTableUpdate
        If ExcelEvents IsNot Nothing Then ExcelEvents.RaiseSheetPivotTableUpdate(Sh, Target)
    End Sub
    Private Sub PpApp_WindowSelectionChange(Sel As Object) Handles PpApp.WindowSelectionChange
        If PowerPointEvents IsNot Nothing Then PowerPointEvents.RaiseWindowSelectionChange(Sel)
    End Sub
End Class
