Imports ObroVik.MSO
Imports OfficeHost

''' <summary>
''' The start: the add-in loaded into the Excel and PowerPoint stand-ins and connected as OfficeHost
''' connects it. The licence stand-in refuses, so the startup check leaves only License enabled.
''' </summary>
Public Class OfficeHostTests
    Private Const LicenseId As String = "adxRibbonButton_a2786e6fb7ed445d89e08b7ed604a7d7"
    Private Const SheetsNextId As String = "adxRibbonButton_465b7aa1e9ac485e8edde0cf3b7b180d"

    Private Shared Function StartAddin(hostName As String, seen As List(Of String)) As AddinHost
        Dim host As New AddinHost(hostName)
        AddHandler host.Module.AddinInitialize, Sub(s, e) seen.Add("AddinInitialize")
        AddHandler host.Module.OnRibbonBeforeCreate, Sub(s, id) seen.Add("OnRibbonBeforeCreate " & id)
        AddHandler host.Module.OnRibbonLoaded, Sub(s, r) seen.Add("OnRibbonLoaded")
        AddHandler host.Module.AddinStartupComplete, Sub(s, e) seen.Add("AddinStartupComplete")
        host.Connect()
        Return host
    End Function

    ''' <summary>Every control of the tab that a licence can switch off (not groups or separators).</summary>
    Private Shared Iterator Function Commands(parent As ADXRibbonContainerControl) As IEnumerable(Of ADXRibbonControl)
        For Each c In parent.Controls
            If Not (TypeOf c Is ADXRibbonGroup OrElse TypeOf c Is ADXRibbonSeparator OrElse TypeOf c Is ADXRibbonMenuSeparator) Then Yield c
            If TypeOf c Is ADXRibbonContainerControl Then
                For Each n In Commands(CType(c, ADXRibbonContainerControl))
                    Yield n
                Next
            End If
        Next
    End Function

    ''' <summary>
    ''' The startup licence check ends on the UI thread: messages are pumped until its refusal has switched
    ''' the add-in off (or 30 s have passed). Returns the Ids of the tab's controls left enabled.
    ''' </summary>
    Private Shared Function EnabledAfterLicenceCheck(tab As ADXRibbonTab) As List(Of String)
        Dim watch = Diagnostics.Stopwatch.StartNew()
        While PelreZo.AddinModule.isWorking AndAlso watch.Elapsed.TotalSeconds < 30
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Assert.False(PelreZo.AddinModule.isWorking, "the startup check never applied its result")
        Return Commands(tab).Where(Function(c) c.Enabled).Select(Function(c) c.Id).ToList()
    End Function

    <Fact>
    Public Sub ExcelStartBuildsTheTabWithOnlyLicenseEnabled()
        Using closer As New ModalCloser(), ui As New UiThreadContext()
            PelreZo.AddinModule.isWorking = True ' as if licensed: only the refusal can switch it off
            Dim seen As New List(Of String)
            Dim host = StartAddin("excel", seen)
            Try
                Assert.Equal({"AddinInitialize", "OnRibbonBeforeCreate Microsoft.Excel.Workbook", "OnRibbonLoaded", "AddinStartupComplete"}, seen)
                Assert.Same(host.ExcelApp, host.Module.HostApplication)
                Dim tab = Assert.Single(host.RibbonTabs())
                Assert.Equal("PelreZo", tab.Caption)
                Assert.Equal(9, tab.Controls.OfType(Of ADXRibbonGroup)().Count())
                Assert.Equal({LicenseId}, EnabledAfterLicenceCheck(tab))
            Finally
                host.Shutdown()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PowerPointStartShowsThePowerPointTabDisabled()
        Using closer As New ModalCloser(), ui As New UiThreadContext()
            PelreZo.AddinModule.isWorking = True
            Dim seen As New List(Of String)
            Dim host = StartAddin("powerpoint", seen)
            Try
                Assert.Equal({"AddinInitialize", "OnRibbonBeforeCreate Microsoft.PowerPoint.Presentation", "OnRibbonLoaded", "AddinStartupComplete"}, seen)
                Assert.Same(host.PowerPointApp, host.Module.HostApplication)
                Dim tab = Assert.Single(host.RibbonTabs())
                Assert.Equal("PelreZo", tab.Caption)
                Assert.Equal(3, tab.Controls.OfType(Of ADXRibbonGroup)().Count())
                Assert.Empty(EnabledAfterLicenceCheck(tab))
            Finally
                host.Shutdown()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TheWindowShowsTheSheetTheAddinActivates()
        Using closer As New ModalCloser(), ui As New UiThreadContext()
            PelreZo.AddinModule.isWorking = True
            Dim host As New AddinHost("excel")
            Dim form As New HostForm(host)
            Try
                host.Connect()
                form.BuildRibbon()
                host.OpenDocument(Nothing)
                Dim book = host.ExcelApp.ActiveWorkbook
                book.Sheets.Add(After:=book.Sheets(1)).Range("A1").Value = "two"
                book.Sheets(1).Activate()
                form.LoadDocument()
                EnabledAfterLicenceCheck(host.RibbonTabs().Single())
                GetType(PelreZo.AddinModule).GetMethod("EnableFeatures", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(host.Module, Nothing)
                PelreZo.AddinModule.isWorking = True
                ' The add-in activates the next sheet outside a command of the window (as its sheet menu does).
                Assert.True(host.Module.ClickControl(SheetsNextId))
                Dim grid = form.Controls.OfType(Of System.Windows.Forms.DataGridView)().Single()
                Dim watch = Diagnostics.Stopwatch.StartNew()
                While Not Equals(grid(0, 0).Value, "two") AndAlso watch.Elapsed.TotalSeconds < 5
                    System.Windows.Forms.Application.DoEvents()
                    Threading.Thread.Sleep(10)
                End While
                Assert.Equal("two", grid(0, 0).Value)
            Finally
                form.Close() ' Excel's window closing: the workbooks close and the add-in shuts down
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AnUnknownHostIsRefused()
        Assert.Throws(Of ArgumentException)(Function() New AddinHost("word"))
    End Sub
End Class
