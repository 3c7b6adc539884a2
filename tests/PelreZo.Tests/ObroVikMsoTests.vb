Imports System.ComponentModel
Imports System.Windows.Forms
Imports ObroVik.MSO
Imports ObroVik.XL

''' <summary>
''' ObroVik.MSO and ObroVik.XL as a host drives them: the lifecycle, clicks, shortcuts and task
''' panes, on a small add-in module built like AddinModule (designer components, Handles).
''' </summary>
Public Class ObroVikMsoTests

    ''' <summary>
    ''' Drives the module through the calls a host makes at load, in that order, and checks that the
    ''' handlers wired with Handles fire in the same sequence. ADXInitialize of the task panes
    ''' manager must come straight after AddinInitialize and before any ribbon event.
    ''' </summary>
    <Fact>
    Public Sub HostSeesLifecycleInOfficeOrder()
        Using m As New MsoTestModule()
            ' The host application is a bare Object here; the test needs only the host type, which
            ' it reads back through HostType at the end.
            m.ConnectToHost(New Object(), ADXOfficeHostApp.ohaExcel)
            ' The ribbon id passed in comes back unchanged as the handler's argument, so it
            ' appears in the logged text.
            m.RibbonBeforeCreate("Microsoft.Excel.Workbook")
            m.RibbonLoaded()
            m.StartupComplete()
            m.BeginShutdown()

            Assert.Equal(New String() {"AddinInitialize", "ADXInitialize", "OnRibbonBeforeCreate Microsoft.Excel.Workbook",
                                       "OnRibbonLoaded", "AddinStartupComplete", "AddinBeginShutdown"}, m.Seen.ToArray())
            Assert.Equal(ADXOfficeHostApp.ohaExcel, m.HostType)
        End Using
    End Sub

    <Fact>
    Public Sub ClickOnIdReachesItsHandlerOnly()
        Using m As New MsoTestModule()
            m.ConnectToHost(New Object(), ADXOfficeHostApp.ohaExcel)
            ' Clearing Seen after connecting drops the lifecycle entries, so the assertions below
            ' see only what the clicks log.
            m.Seen.Clear()

            ' ClickControl finds the control by its Id and returns True when it clicked it. The
            ' handler logs its own word and the control's Id, so "Two btnTwo" also proves that
            ' BtnOne's handler did not run.
            Assert.True(m.ClickControl("btnTwo"))
            Assert.Equal(New String() {"Two btnTwo"}, m.Seen.ToArray())

            ' Unknown and disabled controls, and controls in a disabled group, are not clicked.
            m.BtnOne.Enabled = False
            ' A disabled button is not clicked: ClickControl returns False and no handler runs.
            Assert.False(m.ClickControl("btnOne"))
            ' An Id that no control carries also gives False rather than an exception.
            Assert.False(m.ClickControl("nothing"))
            ' Disabling only the group is enough to block BtnTwo, which is itself still enabled.
            m.Group.Enabled = False
            Assert.False(m.ClickControl("btnTwo"))
            ' Only the single entry from the first click is left, so none of the three refused
            ' calls logged anything.
            Assert.Equal(1, m.Seen.Count)
        End Using
    End Sub

    ''' <summary>
    ''' The exception thrown in BtnFail's handler reaches OnError, and ClickControl still returns
    ''' True, so the exception never reaches the caller.
    ''' </summary>
    <Fact>
    Public Sub HandlerErrorGoesToOnErrorNotToHost()
        Using m As New MsoTestModule()
            m.ConnectToHost(New Object(), ADXOfficeHostApp.ohaExcel)
            m.Seen.Clear()

            Assert.True(m.ClickControl("btnFail"))
            Assert.Equal(New String() {"OnError boom"}, m.Seen.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ShortcutActsOnlyWhenEnabledAndMatching()
        Using m As New MsoTestModule()
            m.ConnectToHost(New Object(), ADXOfficeHostApp.ohaExcel)
            m.Seen.Clear()

            ' No shortcut is defined for Ctrl+A alone, so nothing acts. The text match ignores
            ' letter case: "Ctrl+Shift+A" matches ShortcutA's "CTRL+SHIFT+A".
            Assert.False(m.ProcessShortcut("CTRL+A"))
            Assert.True(m.ProcessShortcut("Ctrl+Shift+A"))
            ' ProcessKey takes a Keys value. Control Or Shift Or PageDown matches the text
            ' "CTRL+SHIFT+PgDn" of ShortcutPgDn.
            Assert.True(m.ProcessKey(Keys.Control Or Keys.Shift Or Keys.PageDown))
            Assert.Equal(New String() {"Action A", "Action PgDn"}, m.Seen.ToArray())

            ' A disabled shortcut does not act, even though its text matches.
            m.ShortcutA.Enabled = False
            Assert.False(m.ProcessShortcut("CTRL+SHIFT+A"))
            m.ShortcutA.Enabled = True
            ' With HandleShortcuts off on the module, no shortcut acts, not even an enabled one.
            m.HandleShortcuts = False
            Assert.False(m.ProcessShortcut("CTRL+SHIFT+A"))
            ' Both refusals left the log at the two actions from before.
            Assert.Equal(2, m.Seen.Count)
        End Using
    End Sub

    <Fact>
    Public Sub PaneRaisesShowAndHideEventsAndDocks()
        Using m As New MsoTestModule(), host As New Panel()
            ' DockHost is set on the type rather than on an instance, so the Finally puts it back
            ' to Nothing for the other tests.
            ADXExcelTaskPanesManager.DockHost = host
            Try
                m.ConnectToHost(New Object(), ADXOfficeHostApp.ohaExcel)
                m.Seen.Clear()
                ' The pane instance already exists after ConnectToHost, before any Show. Its
                ' AddinModule is this module, which the pane's Seen property relies on.
                Dim pane As MsoTestPane = m.PaneItem.TaskPaneInstance
                Assert.Same(m, pane.AddinModule)

                ' Show raises the before-show event, whose handler sets Visible, and then
                ' after-show; the shown pane is parented to DockHost.
                pane.Show()
                Assert.True(pane.Visible)
                Assert.Same(host, pane.Parent)
                pane.Hide()
                Assert.False(pane.Visible)
                Assert.Equal(New String() {"Before True", "AfterShow", "AfterHide"}, m.Seen.ToArray())

                ' A before-show handler that sets Visible False keeps the pane hidden.
                m.Seen.Clear()
                ' With AllowShow False, the before-show handler sets Visible False. Show then logs
                ' no AfterShow, and the pane stays hidden.
                pane.AllowShow = False
                pane.Show()
                Assert.False(pane.Visible)
                Assert.Equal(New String() {"Before False"}, m.Seen.ToArray())
            Finally
                ADXExcelTaskPanesManager.DockHost = Nothing
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub XllFunctionIsFoundByNameAndCalled()
        Using x As New MsoTestXllModule()
            ' The name lookup ignores case: "msotest_size" finds MsoTest_Size. ADXExcelRef(4, 5,
            ' 0, 2) spans rows 4 to 5 and columns 0 to 2, so 5-4+1 = 2 by 2-0+1 = 3 gives "2x3".
            ' The optional refresher is left out.
            Assert.Equal("2x3", x.CallFunction("msotest_size", New ADXExcelRef(4, 5, 0, 2)))
            ' NotDescribed exists in XLLContainer, but no descriptor names it, so the call throws
            ' MissingMethodException.
            Assert.Throws(Of MissingMethodException)(Function() x.CallFunction("NotDescribed", 1))
        End Using
    End Sub

End Class

''' <summary>A worksheet-function module laid out as VELBENO_XLLModule is.</summary>
Friend Class MsoTestXllModule
    Inherits ADXXLLModule

    ''' <summary>
    ''' Every descriptor is created with this container, and GetContainer hands the same container
    ''' to the base class.
    ''' </summary>
    Private components As New Container()

    Public Sub New()
        Dim category As New ADXExcelFunctionCategory(components) With {.CategoryName = "Test"}
        Dim size As New ADXExcelFunctionDescriptor(components) With {.FunctionName = "MsoTest_Size"}
        ' The parameter descriptor's name matches the name of MsoTest_Size's first parameter.
        size.ParameterDescriptors.Add(New ADXExcelParameterDescriptor(components) With {.ParameterName = "RangeToCheck"})
        category.FunctionDescriptors.Add(size)
    End Sub

    Public Overrides Function GetContainer() As IContainer
        Return components
    End Function

    Friend Class XLLContainer
        ' Rows by columns of the reference; the refresher argument is optional, as in the add-in.
        Public Shared Function MsoTest_Size(RangeToCheck, Optional RandomRefresher = Nothing)
            ' RangeToCheck has no declared type, so RowFirst, RowLast, ColumnFirst and ColumnLast
            ' are bound late, at run time, on whatever is passed in.
            Return String.Format("{0}x{1}", RangeToCheck.RowLast - RangeToCheck.RowFirst + 1, RangeToCheck.ColumnLast - RangeToCheck.ColumnFirst + 1)
        End Function
        Public Shared Function NotDescribed(value)
            Return value
        End Function
    End Class
End Class

''' <summary>A small add-in module laid out as the designer lays out AddinModule.</summary>
Friend Class MsoTestModule
    Inherits ADXAddinModule

    ''' <summary>
    ''' The one log that every module and pane handler appends to; the tests compare it with the
    ''' expected sequence.
    ''' </summary>
    Public ReadOnly Seen As New List(Of String)
    Private components As IContainer
    Friend WithEvents Tab As ADXRibbonTab
    Friend WithEvents Group As ADXRibbonGroup
    Friend WithEvents BtnOne As ADXRibbonButton
    Friend WithEvents BtnTwo As ADXRibbonButton
    Friend WithEvents BtnFail As ADXRibbonButton
    Friend WithEvents ShortcutA As ADXKeyboardShortcut
    Friend WithEvents ShortcutPgDn As ADXKeyboardShortcut
    Friend WithEvents Panes As ADXExcelTaskPanesManager
    Friend WithEvents PaneItem As ADXExcelTaskPanesCollectionItem

    Public Sub New()
        components = New Container()
        ' Only the tab sets Ribbons, to msrExcelWorkbook, which matches the
        ' "Microsoft.Excel.Workbook" id the lifecycle test passes.
        Tab = New ADXRibbonTab(components) With {.Id = "tab", .Caption = "Test", .Ribbons = ADXRibbons.msrExcelWorkbook}
        Group = New ADXRibbonGroup(components) With {.Id = "grp", .Caption = "Group"}
        BtnOne = New ADXRibbonButton(components) With {.Id = "btnOne", .Caption = "One"}
        BtnTwo = New ADXRibbonButton(components) With {.Id = "btnTwo", .Caption = "Two"}
        BtnFail = New ADXRibbonButton(components) With {.Id = "btnFail", .Caption = "Fail"}
        ' The tab > group > buttons tree is what lets disabling Group block its enabled buttons.
        Tab.Controls.Add(Group)
        Group.Controls.Add(BtnOne)
        Group.Controls.Add(BtnTwo)
        Group.Controls.Add(BtnFail)
        ' SupportedApps limits both shortcuts to Excel, the host type every test connects with.
        ShortcutA = New ADXKeyboardShortcut(components) With {.ShortcutText = "CTRL+SHIFT+A", .SupportedApps = ADXOfficeHostApp.ohaExcel}
        ShortcutPgDn = New ADXKeyboardShortcut(components) With {.ShortcutText = "CTRL+SHIFT+PgDn", .SupportedApps = ADXOfficeHostApp.ohaExcel}
        Panes = New ADXExcelTaskPanesManager(components)
        ' The pane class is named by its full type name, and the manager exposes the pane it makes
        ' through TaskPaneInstance.
        PaneItem = New ADXExcelTaskPanesCollectionItem(components) With {.TaskPaneClassName = GetType(MsoTestPane).FullName,
                                                                          .Position = CType(3, ADXExcelTaskPanePosition)}
        Panes.Items.Add(PaneItem)
        ' SetOwner ties the manager to this module; the pane test checks that the pane's
        ' AddinModule is this module.
        Panes.SetOwner(Me)
        ' Shortcuts act only while this is True; the shortcut test turns it off to show that.
        HandleShortcuts = True
    End Sub

    Public Overrides Function GetContainer() As IContainer
        Return components
    End Function

    Protected Overrides Sub Dispose(disposing As Boolean)
        ' The container holds the ribbon, shortcut and pane components, and it is disposed before
        ' the base class.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Sub M_AddinInitialize(sender As Object, e As EventArgs) Handles Me.AddinInitialize
        Seen.Add("AddinInitialize")
    End Sub
    Private Sub M_OnRibbonBeforeCreate(sender As Object, ribbonId As String) Handles Me.OnRibbonBeforeCreate
        Seen.Add("OnRibbonBeforeCreate " & ribbonId)
    End Sub
    Private Sub M_OnRibbonLoaded(sender As Object, ribbon As IRibbonUI) Handles Me.OnRibbonLoaded
        Seen.Add("OnRibbonLoaded")
    End Sub
    Private Sub M_AddinStartupComplete(sender As Object, e As EventArgs) Handles Me.AddinStartupComplete
        Seen.Add("AddinStartupComplete")
    End Sub
    Private Sub M_AddinBeginShutdown(sender As Object, e As EventArgs) Handles Me.AddinBeginShutdown
        Seen.Add("AddinBeginShutdown")
    End Sub
    ''' <summary>
    ''' The error handler takes only the event args and logs the message of the exception that a
    ''' handler threw.
    ''' </summary>
    Private Sub M_OnError(e As ADXErrorEventArgs) Handles Me.OnError
        Seen.Add("OnError " & e.Exception.Message)
    End Sub
    ''' <summary>
    ''' This event comes from the task panes manager, not from the module.
    ''' </summary>
    Private Sub Panes_ADXInitialize(sender As Object, e As ADXInitializeEventArgs) Handles Panes.ADXInitialize
        Seen.Add("ADXInitialize")
    End Sub
    Private Sub BtnOne_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles BtnOne.OnClick
        Seen.Add("One " & control.Id)
    End Sub
    Private Sub BtnTwo_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles BtnTwo.OnClick
        Seen.Add("Two " & control.Id)
    End Sub
    Private Sub BtnFail_OnClick(sender As Object, control As IRibbonControl, pressed As Boolean) Handles BtnFail.OnClick
        ' It always throws, so that the OnError path can be checked.
        Throw New InvalidOperationException("boom")
    End Sub
    Private Sub ShortcutA_Action(sender As Object) Handles ShortcutA.Action
        Seen.Add("Action A")
    End Sub
    Private Sub ShortcutPgDn_Action(sender As Object) Handles ShortcutPgDn.Action
        Seen.Add("Action PgDn")
    End Sub
End Class

''' <summary>A task pane whose before-show handler decides visibility, as the add-in's panes do.</summary>
Friend Class MsoTestPane
    Inherits ADXExcelTaskPane

    ''' <summary>
    ''' It is public so a test can flip it between Show calls; it decides the Visible value that the
    ''' before-show handler sets.
    ''' </summary>
    Public AllowShow As Boolean = True

    Private ReadOnly Property Seen As List(Of String)
        Get
            ' The cast needs the owning module to be an MsoTestModule; any other module makes it
            ' throw InvalidCastException.
            Return CType(Me.AddinModule, MsoTestModule).Seen
        End Get
    End Property

    Private Sub Pane_ADXBeforeTaskPaneShow(sender As Object, e As ADXBeforeTaskPaneShowEventArgs) Handles Me.ADXBeforeTaskPaneShow
        ' Setting Visible here, before the show completes, is what keeps the pane hidden when
        ' AllowShow is False. The log records the value just set.
        Me.Visible = AllowShow
        Seen.Add("Before " & Me.Visible.ToString())
    End Sub
    Private Sub Pane_ADXAfterTaskPaneShow(sender As Object, e As ADXAfterTaskPaneShowEventArgs) Handles Me.ADXAfterTaskPaneShow
        Seen.Add("AfterShow")
    End Sub
    Private Sub Pane_ADXAfterTaskPaneHide(sender As Object, e As ADXAfterTaskPaneHideEventArgs) Handles Me.ADXAfterTaskPaneHide
        Seen.Add("AfterHide")
    End Sub
End Class
