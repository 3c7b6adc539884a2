''' <summary>
''' The licence check, run as the host runs it: the stand-in Excel, AddinModule connected through
''' ObroVik (initialize, ribbon build, ribbon loaded, startup complete), then the check at startup
''' or through the License button. The QLM stand-in always refuses, so the add-in must end inactive.
''' </summary>
Public Class LicenceTests

    ' AdxRBtnOthersLicense (AddinModule.ContextMenuAndTaskPanes.Designer.vb): the one control DisableFeatures leaves on.
    Private Const LicenseButtonId As String = "adxRibbonButton_a2786e6fb7ed445d89e08b7ed604a7d7"

    <Fact>
    Public Sub StartupCheckRefusesAndDisablesFeatures()
        Dim messages As New Concurrent.ConcurrentQueue(Of String)
        Using closer As New ModalCloser(Sub(form) messages.Enqueue(MessageText(form))), ui As New UiThreadContext()
            ' As if a licence had been in force: only the refusal's DisableFeatures can clear it.
            AddinModule.isWorking = True
            Dim addin As AddinModule = StartAddin()

            ' The check runs on a pool thread and hands its result back to this (the UI) thread.
            Assert.True(PumpUntil(Function() Not AddinModule.isWorking, 30), "the startup check never applied its result")
            AssertOnlyLicenseEnabled(addin)
            ' The user is told why: no key is stored.
            Assert.Contains(VELBENO_Language.LicenseFailedReason & vbCrLf & vbCrLf & "No activation key", String.Join("|", messages))
        End Using
    End Sub

    <Fact>
    Public Sub LicenseButtonCheckRefusesAfterTheWizard()
        Dim wizardStatus As String = Nothing
        Dim messages As New Concurrent.ConcurrentQueue(Of String)
        Dim onWindow = Sub(form As System.Windows.Forms.Form)
                           Dim status As String = TryActivate(form)
                           If status IsNot Nothing Then wizardStatus = status
                           messages.Enqueue(MessageText(form))
                       End Sub
        Using closer As New ModalCloser(onWindow), ui As New UiThreadContext()
            AddinModule.isWorking = True
            Dim addin As AddinModule = StartAddin()
            Assert.True(PumpUntil(Function() Not AddinModule.isWorking, 30), "the startup check never applied its result")

            AddinModule.isWorking = True
            While messages.TryDequeue(Nothing) : End While
            Assert.True(addin.ClickControl(LicenseButtonId))

            ' The click opened the wizard, whose activation failed, then validated and refused.
            Assert.NotNull(wizardStatus)
            Assert.StartsWith("Activation failed", wizardStatus)
            Assert.False(AddinModule.isWorking)
            AssertOnlyLicenseEnabled(addin)
            ' After the wizard the add-in says why it refused.
            Assert.Contains(VELBENO_Language.LicenseFailedReason & vbCrLf & vbCrLf & "No activation key", String.Join("|", messages))
        End Using
    End Sub

    <Fact>
    Public Sub StartupWritesTheLogWhereTheCodeSays()
        Using closer As New ModalCloser(), ui As New UiThreadContext()
            Dim started As DateTime = DateTime.Now.AddSeconds(-2)
            ' Another test's AddinBeginShutdown shuts NLog down for the whole process; a program start loads it once.
            If NLog.LogManager.Configuration Is Nothing Then NLog.LogManager.Setup().LoadConfigurationFromFile("NLog.config")
            StartAddin()
            PumpUntil(Function() False, 1)

            ' The folder AddinModule.CreateOutlookEmailWithAttachment attaches the log from.
            Dim logFile As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "PelreZo", "Logs", "ApplicationLogs.log")
            Assert.True(IO.File.Exists(logFile), logFile)
            Assert.True(IO.File.GetLastWriteTime(logFile) >= started)
            Using reader As New IO.StreamReader(New IO.FileStream(logFile, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
                Assert.Contains("AddinModule_OnRibbonLoaded|BEG", reader.ReadToEnd())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub MissingLicenseSettingsRefuseWithTheReason()
        Dim missing As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".lw.xml")
        Dim needsActivation As Boolean = True
        Dim errorMsg As String = Nothing

        Assert.False(New VELBENO_LV(missing).ValidateLicenseAtStartup("user@machine", needsActivation, errorMsg))
        Assert.Contains(missing, errorMsg)
    End Sub

    ''' <summary>Connects a new AddinModule to a new stand-in Excel the way OfficeHost does.</summary>
    Private Shared Function StartAddin() As AddinModule
        Dim excel As New Microsoft.Office.Interop.Excel.Application()
        Dim addin As New AddinModule()
        addin.ConnectToHost(excel, ObroVik.MSO.ADXOfficeHostApp.ohaExcel)
        addin.RibbonBeforeCreate("Microsoft.Excel.Workbook")
        addin.RibbonLoaded()
        addin.StartupComplete()
        Return addin
    End Function

    ''' <summary>Every ribbon and context-menu control but License is disabled; License is enabled.</summary>
    Private Shared Sub AssertOnlyLicenseEnabled(addin As AddinModule)
        Dim controls As New List(Of ObroVik.MSO.ADXRibbonControl)
        For Each root In addin.GetContainer().Components.OfType(Of ObroVik.MSO.ADXRibbonContainerControl)()
            If TypeOf root Is ObroVik.MSO.ADXRibbonTab OrElse TypeOf root Is ObroVik.MSO.ADXRibbonContextMenu Then Collect(root, controls)
        Next

        Dim license = controls.Single(Function(c) c.Id = LicenseButtonId)
        Assert.True(license.Enabled)
        Assert.True(controls.Count > 100, "ribbon controls found: " & controls.Count)
        Assert.Empty(controls.Where(Function(c) c IsNot license AndAlso c.Enabled).Select(Function(c) c.Id & " " & c.Caption))
    End Sub

    ''' <summary>The controls under a tab or context menu; groups and separators have no Enabled of their own to check.</summary>
    Private Shared Sub Collect(container As ObroVik.MSO.ADXRibbonContainerControl, found As List(Of ObroVik.MSO.ADXRibbonControl))
        For Each control In container.Controls
            If Not (TypeOf control Is ObroVik.MSO.ADXRibbonGroup OrElse TypeOf control Is ObroVik.MSO.ADXRibbonSeparator OrElse TypeOf control Is ObroVik.MSO.ADXRibbonMenuSeparator) Then
                found.Add(control)
            End If
            Dim inner = TryCast(control, ObroVik.MSO.ADXRibbonContainerControl)
            If inner IsNot Nothing Then Collect(inner, found)
        Next
    End Sub

    ''' <summary>In the licence wizard, tries to activate a key and returns the wizard's answer.</summary>
    Private Shared Function TryActivate(form As System.Windows.Forms.Form) As String
        If Not TypeOf form Is QlmControls.QlmLicenseWizard Then Return Nothing
        form.Controls.Find("txtActivationKey", True).Single().Text = "AAAA-BBBB-CCCC-DDDD"
        CType(form.Controls.Find("btnActivate", True).Single(), System.Windows.Forms.Button).PerformClick()
        Return form.Controls.Find("lblStatus", True).Single().Text
    End Function

    ''' <summary>A message box's text (Mono draws it itself and keeps it in a field); "" for other windows.</summary>
    Private Shared Function MessageText(form As System.Windows.Forms.Form) As String
        Dim field = form.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, "", CStr(field.GetValue(form)))
    End Function

    ''' <summary>Runs this thread's messages until done() or the time is up.</summary>
    Private Shared Function PumpUntil(done As Func(Of Boolean), seconds As Integer) As Boolean
        Dim watch = Diagnostics.Stopwatch.StartNew()
        While Not done()
            If watch.Elapsed.TotalSeconds > seconds Then Return False
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return True
    End Function

End Class

''' <summary>
''' Gives the test thread the WinForms synchronization context that OfficeHost's UI thread has, so
''' awaits begun in the add-in's handlers continue on this thread when it pumps messages.
''' </summary>
Friend NotInheritable Class UiThreadContext
    Inherits Threading.SynchronizationContext
    Implements IDisposable

    Private ReadOnly previous As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
    ' Posts go to this thread's queue, which the tests pump (Mono's WindowsFormsSynchronizationContext
    ' posts to the thread that first made one, and xunit runs tests on several threads).
    Private ReadOnly target As New System.Windows.Forms.Control()
    ' Mono's Control constructor puts a WindowsFormsSynchronizationContext in place of any other
    ' context: while this one lives, the controls made on this thread must leave it be.
    Private ReadOnly previousAutoInstall As Boolean = System.Windows.Forms.WindowsFormsSynchronizationContext.AutoInstall

    Shared Sub New()
        ' Checks run on pool threads; dialogs left waiting by earlier tests must not starve them.
        Threading.ThreadPool.SetMinThreads(64, 64)
    End Sub

    Public Sub New()
        Dim handle = target.Handle ' BeginInvoke needs the handle
        System.Windows.Forms.WindowsFormsSynchronizationContext.AutoInstall = False
        Threading.SynchronizationContext.SetSynchronizationContext(Me)
    End Sub

    Public Overrides Sub Post(d As Threading.SendOrPostCallback, state As Object)
        target.BeginInvoke(d, state)
    End Sub

    Public Overrides Sub Send(d As Threading.SendOrPostCallback, state As Object)
        target.Invoke(d, state)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        System.Windows.Forms.WindowsFormsSynchronizationContext.AutoInstall = previousAutoInstall
        Threading.SynchronizationContext.SetSynchronizationContext(previous)
    End Sub
End Class

''' <summary>The add-in's settings (My.Settings of PelreZo, a Friend class; in memory), for the tests to read and set.</summary>
Friend Module AddinSettingsAccess
    Friend ReadOnly Property AddinSettings As System.Configuration.ApplicationSettingsBase
        Get
            Return CType(GetType(AddinModule).Assembly.GetType("PelreZo.My.MySettings").GetProperty("Default").GetValue(Nothing), System.Configuration.ApplicationSettingsBase)
        End Get
    End Property
End Module

''' <summary>
''' Closes each window that opens while it lives (message boxes, the licence wizard), on the
''' window's own thread, so a modal dialog can't hang a test under Xvfb. An optional action sees
''' each window first.
''' </summary>
Friend NotInheritable Class ModalCloser
    Implements IDisposable

    Private ReadOnly handled As New HashSet(Of System.Windows.Forms.Form)
    Private ReadOnly onWindow As Action(Of System.Windows.Forms.Form)
    Private ReadOnly timer As Threading.Timer

    Public Sub New(Optional onWindow As Action(Of System.Windows.Forms.Form) = Nothing)
        Me.onWindow = onWindow
        timer = New Threading.Timer(AddressOf Sweep, Nothing, 200, 200)
    End Sub

    Private Sub Sweep(state As Object)
        Dim forms As System.Windows.Forms.Form()
        Try
            forms = System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToArray()
        Catch
            Return ' the collection changed while copied; next sweep
        End Try
        For Each form In forms
            If Not form.IsHandleCreated OrElse Not form.Visible Then Continue For
            SyncLock handled
                If Not handled.Add(form) Then Continue For
            End SyncLock
            Dim window = form
            window.BeginInvoke(New System.Windows.Forms.MethodInvoker(
                Sub()
                    Try
                        If onWindow IsNot Nothing Then onWindow(window)
                    Finally
                        window.Close()
                    End Try
                End Sub))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
