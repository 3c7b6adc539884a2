Imports System.Reflection
Imports ObroVik.MSO
Imports OfficeHost
Imports Office = Microsoft.Office.Core

''' <summary>
''' The add-in's PowerPoint task panes in the PowerPoint stand-in, connected as OfficeHost connects it,
''' with the panes docked in the host's DockHost.
''' </summary>
Public Class PowerPointPaneTests

    ''' <summary>
    ''' With a linked picture selected, the source-info button shows the connection info pane,
    ''' docked, holding the picture's link tags. The pane is made when the presentation's window activates.
    ''' </summary>
    <Fact>
    Public Sub SourceInfoShowsTheConnectionInfoPaneDocked()
        OnConnectedHost("PelreZoPaneTest.png",
            Sub(host, addin, dock, picture)
                Dim item = CType(GetType(PelreZo.AddinModule).GetProperty("TaskPanePptConnectionInfo", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(addin), ObroVik.PP.ADXPowerPointTaskPanesCollectionItem)
                Assert.False(item.TaskPaneInstance IsNot Nothing AndAlso item.TaskPaneInstance.Visible, "shown at the start")

                Dim shp = host.PowerPointApp.ActivePresentation.Slides(1).Shapes.AddPicture(picture, Office.MsoTriState.msoFalse, Office.MsoTriState.msoTrue, 30, 30)
                With shp.Tags
                    .Add("Verification", PelreZo.VELBENO_Language.TagName)
                    .Add("ID", "PelreZo_Export1")
                    .Add("Location", "/tmp/Book1.xlsx")
                    .Add("File name", "Book1.xlsx")
                    .Add("Sheet", "Sheet1")
                    .Add("Source", "Chart 1")
                    .Add("User", "Tester")
                    .Add("Last update", "01-02-2026 10:00:00")
                    .Add("Origin", "PelreZo_Export1")
                End With
                shp.Select()

                Dim button = CType(GetType(PelreZo.AddinModule).GetProperty("AdxRBtnSourceInfo", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(addin), ADXRibbonControl)
                Assert.True(addin.ClickControl(button.Id))

                Dim pane = Assert.IsType(Of PelreZo.TaskPanePptConnectionInfo)(item.TaskPaneInstance)
                Assert.True(pane.Visible)
                Assert.Same(dock, pane.Parent)
                Assert.Equal("PelreZo_Export1", pane.Controls.Find("TxtId", True).Single().Text)
            End Sub)
    End Sub

    ''' <summary>
    ''' With slides numbered from 0, the refresh manager's delete-links button strips the link tags of the
    ''' checked row's picture: the row's slide number is mapped back to the slide.
    ''' </summary>
    <Fact>
    Public Sub RefreshManagerDeletesLinksWhenSlidesAreNumberedFromZero()
        OnConnectedHost("PelreZoPaneTest0.png",
            Sub(host, addin, dock, picture)
                host.PowerPointApp.ActivePresentation.PageSetup.FirstSlideNumber = 0
                Dim shp = host.PowerPointApp.ActivePresentation.Slides(1).Shapes.AddPicture(picture, Office.MsoTriState.msoFalse, Office.MsoTriState.msoTrue, 30, 30)
                shp.Tags.Add("Verification", PelreZo.VELBENO_Language.TagName)
                shp.Tags.Add("ID", "RNG_Export1")

                Dim button = CType(GetType(PelreZo.AddinModule).GetProperty("AdxRBtnRefreshManager", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(addin), ADXRibbonControl)
                Assert.True(addin.ClickControl(button.Id))
                Dim item = CType(GetType(PelreZo.AddinModule).GetProperty("TaskPanePptManagerRefresh", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(addin), ObroVik.PP.ADXPowerPointTaskPanesCollectionItem)
                Dim pane = Assert.IsType(Of PelreZo.TaskPanePptManagerRefresh)(item.TaskPaneInstance)
                Dim rows = CType(pane.Controls.Find("LvItems", True).Single(), System.Windows.Forms.ListView)
                Assert.Equal("0", rows.Items(0).SubItems(2).Text)
                rows.Items(0).Checked = True
                Using closer As New ModalCloser()
                    CType(pane.Controls.Find("BtnDeleteLinks", True).Single(), System.Windows.Forms.Button).PerformClick()
                End Using
                Assert.Equal(0, shp.Tags.Count)
            End Sub)
    End Sub

    ''' <summary>
    ''' Connects the add-in to a PowerPoint host with a new presentation and its panes docked in a panel,
    ''' past the startup licence refusal (closed here), then runs steps with a picture file to insert.
    ''' </summary>
    Private Shared Sub OnConnectedHost(pictureName As String, steps As Action(Of AddinHost, PelreZo.AddinModule, System.Windows.Forms.Panel, String))
        Dim picture = IO.Path.Combine(IO.Path.GetTempPath(), pictureName)
        Using ui As New UiThreadContext(), dock As New System.Windows.Forms.Panel(), bmp As New Drawing.Bitmap(40, 30)
            bmp.Save(picture, Drawing.Imaging.ImageFormat.Png)
            dock.CreateControl()
            ObroVik.PP.ADXPowerPointTaskPanesManager.DockHost = dock
            Dim host As New AddinHost("powerpoint")
            Dim addin = CType(host.Module, PelreZo.AddinModule)
            Try
                PelreZo.AddinModule.isWorking = True ' as if licensed: only the refusal can switch it off
                ' The startup licence check refuses (with a message, closed here); then the test lets the add-in work.
                Using closer As New ModalCloser()
                    host.Connect()
                    Dim watch = Diagnostics.Stopwatch.StartNew()
                    While PelreZo.AddinModule.isWorking AndAlso watch.Elapsed.TotalSeconds < 30
                        System.Windows.Forms.Application.DoEvents()
                        Threading.Thread.Sleep(10)
                    End While
                End Using
                Assert.False(PelreZo.AddinModule.isWorking, "the startup licence check never ended")
                PelreZo.AddinModule.isWorking = True
                GetType(PelreZo.AddinModule).GetMethod("EnableFeatures", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(addin, Nothing)
                host.OpenDocument(Nothing)
                steps(host, addin, dock, picture)
            Finally
                host.Shutdown()
                ObroVik.PP.ADXPowerPointTaskPanesManager.DockHost = Nothing
                IO.File.Delete(picture)
            End Try
        End Using
    End Sub

End Class
