Imports System.Reflection
Imports System.Windows.Forms
Imports ObroVik.MSO
Imports OfficeHost
Imports Excel = Microsoft.Office.Interop.Excel
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Public Class LibraryTests

    ''' <summary>
    ''' Answers the dialogs a job opens, on their own thread: an input box takes the next queued
    ''' text, a file dialog the next queued file, a message box is noted (its text kept) and closed.
    ''' The library windows themselves are left open.
    ''' </summary>
    Private NotInheritable Class Dialogs
        Implements IDisposable
        Public ReadOnly Seen As New List(Of String)
        Public ReadOnly Inputs As New Queue(Of String)
        ''' <summary>Texts of the buttons to press in the next message boxes that have them.</summary>
        Public ReadOnly Answers As New Queue(Of String)
        ' A window is known by itself and its title: Mono shows every file dialog in one window.
        Private ReadOnly handled As New HashSet(Of Tuple(Of Form, String))
        Private ReadOnly pending As New Dictionary(Of Tuple(Of Form, String), String)
        Private ReadOnly timer As Threading.Timer
        Private disposed As Boolean

        Public Sub New()
            timer = New Threading.Timer(AddressOf Sweep, Nothing, 200, 200)
        End Sub

        Private Sub Sweep(state As Object)
            Try
                SweepOnce()
            Catch ex As Exception
                SyncLock Seen
                    Seen.Add("sweep: " & ex.Message)
                End SyncLock
            End Try
        End Sub

        Private Sub SweepOnce()
            Dim forms As Form()
            Try
                forms = Application.OpenForms.Cast(Of Form)().ToArray()
            Catch
                Return
            End Try
            ' Mono shows a file dialog in a window that, shown again, is no longer among OpenForms.
            Dim active = Form.ActiveForm
            If active IsNot Nothing AndAlso Not forms.Contains(active) Then forms = forms.Concat({active}).ToArray()
            SyncLock handled
                handled.RemoveWhere(Function(k) k.Item1.IsDisposed OrElse Not k.Item1.Visible OrElse k.Item1.Text <> k.Item2)
            End SyncLock
            For Each form In forms
                If Not form.IsHandleCreated OrElse Not form.Visible OrElse form.GetType().Name.StartsWith("FrmLibrary") OrElse form.GetType().Name.StartsWith("TaskPane") Then Continue For
                Dim key = Tuple.Create(form, form.Text)
                SyncLock handled
                    If Not handled.Add(key) Then Continue For
                End SyncLock
                form.BeginInvoke(New MethodInvoker(Sub() Answer(key)))
            Next
        End Sub

        Private Sub Answer(key As Tuple(Of Form, String))
            Dim form = key.Item1
            If disposed Then Return ' a call still queued from a finished test
            If Not form.Visible OrElse form.Text <> key.Item2 Then Return ' closed, or already another dialog
            Dim texts = AllControls(form).Select(Function(c) c.GetType().Name & "=" & c.Text).ToList()
            Dim fieldTexts = form.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) CStr(f.GetValue(form)))
            SyncLock Seen
                If Not pending.ContainsKey(key) Then Seen.Add(form.GetType().Name & " [" & form.Text & "] " & String.Join(" | ", fieldTexts) & " :: " & String.Join(" | ", texts))
            End SyncLock
            Dim answer = If(Answers.Count > 0, AllControls(form).OfType(Of Button)().FirstOrDefault(Function(b) b.Text = Answers.Peek()), Nothing)
            If answer IsNot Nothing Then
                Answers.Dequeue()
                answer.PerformClick()
                Return
            End If
            ' A file dialog: its file name box is the combo box one can type in. Else a text box and the form's accept button.
            Dim accept = AllControls(form).OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "Open" OrElse b.Text = "Save")
            Dim field As Control = If(accept Is Nothing, Nothing, AllControls(form).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown))
            If field Is Nothing Then
                accept = TryCast(form.AcceptButton, Button)
                field = If(accept Is Nothing, Nothing, AllControls(form).OfType(Of TextBox)().FirstOrDefault())
            End If
            If field IsNot Nothing Then
                ' It may still be filling itself, or not yet take the click: its answer is kept and given again until it closes.
                If Not pending.ContainsKey(key) AndAlso Inputs.Count > 0 Then pending(key) = Inputs.Dequeue()
                If pending.ContainsKey(key) Then
                    field.Text = pending(key)
                    accept.PerformClick()
                    SyncLock handled
                        handled.Remove(key)
                    End SyncLock
                    Return
                End If
            End If
            form.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            disposed = True
            timer.Dispose()
        End Sub
    End Class

    Private Shared Iterator Function AllControls(parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each n In AllControls(c)
                Yield n
            Next
        Next
    End Function

    ' The one thread all these tests run on. Mono's windows keep to the thread that made them (a file
    ' dialog opened on another thread than the first one closes at once), and the test runner may
    ' start each test on another thread.
    Private Shared ReadOnly work As New Concurrent.BlockingCollection(Of Action)()
    Private Shared worker As Threading.Thread

    Private Shared Sub OnTestThread(steps As Action)
        SyncLock work
            If worker Is Nothing Then
                worker = New Threading.Thread(Sub()
                                                  For Each item In work.GetConsumingEnumerable()
                                                      item()
                                                  Next
                                              End Sub) With {.IsBackground = True}
                worker.SetApartmentState(Threading.ApartmentState.STA)
                worker.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Using finished As New Threading.ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             steps()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             finished.Set()
                         End Try
                     End Sub)
            finished.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Shared Function Start(hostName As String) As AddinHost
        Return Start(New AddinHost(hostName))
    End Function

    ''' <summary>Connects the add-in to the host as OfficeHost does, lets the licence check refuse, then goes behind it.</summary>
    Private Shared Function Start(host As AddinHost) As AddinHost
        ' The host program's window, whose handle Excel's Hwnd gives (OfficeHost sets it so).
        If host.ExcelApp IsNot Nothing Then host.ExcelApp.Hwnd = CInt(New Form().Handle)
        AddinModule.isWorking = True
        Using closer As New ModalCloser()
            host.Connect()
            Dim watch = Diagnostics.Stopwatch.StartNew()
            While AddinModule.isWorking AndAlso watch.Elapsed.TotalSeconds < 30
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
            Pump(0.5)
        End Using
        Assert.False(AddinModule.isWorking, "the startup licence check never ended")
        ' What a licence that passed would do: the add-in's controls and panes switched on.
        GetType(AddinModule).GetMethod("EnableFeatures", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(host.Module, Nothing)
        Assert.True(AddinModule.isWorking)
        Return host
    End Function

    Private Shared Sub Click(host As AddinHost, button As String)
        Dim p = GetType(AddinModule).GetProperty(button, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
        Dim control = CType(p.GetValue(host.Module), ADXRibbonControl)
        Assert.True(host.Module.ClickControl(control.Id), button)
        Pump(0.5)
    End Sub

    Private Shared Function Member(Of T)(target As Object, name As String) As T
        Dim ty = target.GetType()
        Dim p = ty.GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
        If p IsNot Nothing Then Return CType(p.GetValue(target), T)
        Return CType(ty.GetField(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(target), T)
    End Function

    ''' <summary>
    ''' Does an action that asks for a file in a file dialog, answered with the file. Mono's file dialog
    ''' now and then closes unanswered when several open in one process, so the action is tried again
    ''' (three times at most) until done() holds.
    ''' </summary>
    Private Shared Sub WithFile(d As Dialogs, file As String, action As Action, done As Func(Of Boolean))
        For attempt = 1 To 3
            d.Inputs.Clear()
            d.Inputs.Enqueue(file)
            action()
            If done() Then Exit For
        Next
        d.Inputs.Clear()
    End Sub

    Private Shared Sub Invoke(target As Object, name As String, ParamArray args As Object())
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(target, args)
    End Sub

    ''' <summary>The picture of a PowerPoint shape, as its Export writes it.</summary>
    Private Shared Function ShapeImage(shape As PowerPoint.Shape) As String
        Dim png = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
        shape.Export(png, PowerPoint.PpShapeFormat.ppShapeFormatPNG)
        Dim bytes = IO.File.ReadAllBytes(png)
        IO.File.Delete(png)
        Return Convert.ToBase64String(bytes)
    End Function

    Private Shared Sub Pump(seconds As Double)
        Dim watch = Diagnostics.Stopwatch.StartNew()
        While watch.Elapsed.TotalSeconds < seconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Closes the library windows a test left open.</summary>
    Private Shared Sub CloseLibraries(host As AddinHost)
        Dim addin = CType(host.Module, AddinModule)
        If addin.FrmLibraryExcelInstance IsNot Nothing AndAlso Not addin.FrmLibraryExcelInstance.IsDisposed Then addin.FrmLibraryExcelInstance.Close()
        If addin.FrmLibraryPowerPointInstance IsNot Nothing AndAlso Not addin.FrmLibraryPowerPointInstance.IsDisposed Then addin.FrmLibraryPowerPointInstance.Close()
    End Sub

    ''' <summary>
    ''' The files the tests make, in a folder of their own: a file dialog lists the folder it was last
    ''' in, and Mono's gives up on a folder as busy as the temp folder.
    ''' </summary>
    Private Shared ReadOnly Scratch As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "PelreZoLibraryTests")).FullName

    Private Shared ReadOnly AddinFolder As String = IO.Path.GetDirectoryName(GetType(AddinModule).Assembly.Location)

    ''' <summary>Removes the personal libraries, so that the next start creates them as on a first run.</summary>
    Private Shared Function FreshLibraries() As String
        Dim libDir = IO.Path.Combine(AddinFolder, "Library")
        If IO.Directory.Exists(libDir) Then IO.Directory.Delete(libDir, True)
        Return libDir
    End Function

    Private Shared Function Query(file As String, sql As String) As List(Of Object())
        Dim rows As New List(Of Object())
        Using conn As New System.Data.SQLite.SQLiteConnection("Data Source=" & file & ";Pooling=False")
            conn.Open()
            Using cmd As New System.Data.SQLite.SQLiteCommand(sql, conn), rd = cmd.ExecuteReader()
                While rd.Read()
                    Dim row(rd.FieldCount - 1) As Object
                    rd.GetValues(row)
                    rows.Add(row)
                End While
            End Using
        End Using
        Return rows
    End Function

    ''' <summary>Left-clicks a node of one of the form's trees, which makes it the node the menus act on.</summary>
    Private Shared Sub ClickNode(frm As Form, treeName As String, node As TreeNode)
        Dim tv = Member(Of TreeView)(frm, treeName)
        Invoke(frm, treeName & "_NodeMouseClick", tv, New TreeNodeMouseClickEventArgs(node, MouseButtons.Left, 1, 0, 0))
    End Sub

    Private Shared Sub Menu(frm As Form, item As String)
        Member(Of ToolStripMenuItem)(frm, item).PerformClick()
        Pump(0.5)
    End Sub

    Private Shared Sub Press(frm As Form, button As String)
        Member(Of Button)(frm, button).PerformClick()
        Pump(0.5)
    End Sub

    ''' <summary>
    ''' The first start creates the personal library beside the add-in; the
    ''' ribbon's Library opens it; a folder and a range are added, the range is inserted back, its
    ''' name, note and tags edited, found by search and removed.
    ''' </summary>
    <Fact>
    Public Sub ExcelLibraryStoresARangeAndInsertsItBack()
        OnTestThread(AddressOf ExcelLibraryStoresARangeAndInsertsItBackSteps)
    End Sub

    Private Shared Sub ExcelLibraryStoresARangeAndInsertsItBackSteps()
        Dim libDir = FreshLibraries()
        Using d As New Dialogs(), ui As New UiThreadContext()
            Dim host = Start("excel")
            Try
                Dim libFile = IO.Path.Combine(libDir, "Personal.ExcelLibrary")
                Assert.True(IO.File.Exists(libFile), libFile)
                Assert.Equal(libFile, CStr(AddinSettings()("LibraryExcelPersonalPath")))

                Dim book = host.ExcelApp.Workbooks.Add()
                Dim sheet As Excel.Worksheet = book.Sheets(1)
                sheet.Range("A1").Value = "Plan"
                sheet.Range("B1").Value = 2025
                sheet.Range("A2").Value = "Cost"
                sheet.Range("B2").Value = 42.5
                sheet.Range("A1:B2").Select()

                Click(host, "AdxRBtnLibrary")
                Pump(1)
                Dim frm = CType(host.Module, AddinModule).FrmLibraryExcelInstance
                Dim tv = Member(Of TreeView)(frm, "TreeViewMenuPersonal")
                Dim root = Assert.Single(tv.Nodes.Cast(Of TreeNode)())

                ClickNode(frm, "TreeViewMenuPersonal", root)
                d.Inputs.Enqueue("Budgets")
                Menu(frm, "TSPersonalAddFolder")
                Dim folder = Assert.Single(root.Nodes.Cast(Of TreeNode)())
                Assert.Equal("Budgets", CType(folder.Tag, VELBENO_LibrarySQL.FolderNode).Name)

                ' A second folder: renamed, moved above the first, then deleted.
                ClickNode(frm, "TreeViewMenuPersonal", root)
                d.Inputs.Enqueue("Archive")
                Menu(frm, "TSPersonalAddFolder")
                Dim second = root.Nodes(1)
                ClickNode(frm, "TreeViewMenuPersonal", second)
                d.Inputs.Enqueue("Old")
                Menu(frm, "TSPersonalChangeFolderName")
                Press(frm, "BtnUpPersonal")
                Assert.Equal({"Old", "Budgets"}, Query(libFile, "SELECT FolderName FROM Folders WHERE FolderParentID = 1 ORDER BY FolderSortOrder").Select(Function(r) CStr(r(0))).ToArray())
                Assert.Same(second, root.Nodes(0))
                ' A name with a parenthesis keeps it before the count.
                d.Inputs.Enqueue("Old (2019)")
                Menu(frm, "TSPersonalChangeFolderName")
                Assert.Equal("Old (2019) (0)", second.Text)
                Menu(frm, "TSPersonalDeleteFolder")
                Assert.Equal({"Budgets"}, Query(libFile, "SELECT FolderName FROM Folders WHERE FolderParentID = 1").Select(Function(r) CStr(r(0))).ToArray())
                Assert.Same(folder, Assert.Single(root.Nodes.Cast(Of TreeNode)()))

                ClickNode(frm, "TreeViewMenuPersonal", folder)
                d.Inputs.Enqueue("Plan range")
                Menu(frm, "TSPersonalAddRange")
                Dim row = Assert.Single(Query(libFile, "SELECT ItemName, ItemType, ItemFolderID, ItemFileName FROM Data"))
                Assert.Equal({"Plan range", "RANGE"}, {CStr(row(0)), CStr(row(1))})
                Assert.Equal(CType(folder.Tag, VELBENO_LibrarySQL.FolderNode).ID, CInt(row(2)))
                Assert.NotEmpty(VELBENO_LibrarySQL.LibraryConnector.DecryptBlob(CType(row(3), Byte())))

                ' Insert it into another sheet at D5.
                Dim target As Excel.Worksheet = book.Sheets.Add()
                target.Range("D5").Select()
                Dim itemNode = Assert.Single(folder.Nodes.Cast(Of TreeNode)())
                ClickNode(frm, "TreeViewMenuPersonal", itemNode)
                Menu(frm, "TSPersonalAdd")
                Assert.Equal("Plan", CStr(target.Range("D5").Value))
                Assert.Equal(2025.0, CDbl(target.Range("E5").Value))
                Assert.Equal("Cost", CStr(target.Range("D6").Value))
                Assert.Equal(42.5, CDbl(target.Range("E6").Value))

                ' Edit name, note and a tag.
                Menu(frm, "TSPersonalEdit")
                Member(Of TextBox)(frm, "txtItemName").Text = "Plan 2025"
                Member(Of TextBox)(frm, "txtItemNote").Text = "yearly costs"
                d.Inputs.Enqueue("Finance")
                Press(frm, "btnTagAdd")
                Press(frm, "BtnItemEditSave")
                row = Assert.Single(Query(libFile, "SELECT ItemName, ItemNote, ItemTags FROM Data"))
                Assert.Equal({"Plan 2025", "yearly costs", "finance"}, row.Select(Function(v) CStr(v)).ToArray())

                ' Search by text finds it; remove it from the results.
                Press(frm, "btnSearchOpen")
                Member(Of TextBox)(frm, "txtSearchName").Text = "2025"
                Dim tags = Member(Of CheckedListBox)(frm, "checklbSearchTags")
                tags.SetItemChecked(tags.Items.IndexOf("finance"), True)
                Press(frm, "btnSearch")
                Dim found = Assert.Single(Member(Of TreeView)(frm, "TVSearch").Nodes.Cast(Of TreeNode)())
                ClickNode(frm, "TVSearch", found)
                Menu(frm, "TSPersonalRemove")
                Assert.Empty(Query(libFile, "SELECT ItemID FROM Data"))
                ' The personal tree is reloaded, so its folder no longer shows the item.
                Assert.Empty(tv.Nodes(0).Nodes(0).Nodes)
                frm.Close()
            Finally
                Console.WriteLine(String.Join(ControlChars.Lf, d.Seen))
                CloseLibraries(host)
                host.Shutdown()
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' With PowerPoint running, Excel's "As linked image" pastes the selected range on
    ''' the active slide with tags pointing at the saved workbook, its sheet and a name on the range;
    ''' the workbook then guards its pending link on close. In PowerPoint, "Refresh selected image"
    ''' replaces the picture from the changed source; with the source file gone it says so.
    ''' </summary>
    <Fact>
    Public Sub LinkedPictureRefreshesFromItsExcelSource()
        OnTestThread(AddressOf LinkedPictureRefreshesFromItsExcelSourceSteps)
    End Sub

    Private Shared Sub LinkedPictureRefreshesFromItsExcelSourceSteps()
        Dim file = IO.Path.Combine(Scratch, "hlib-" & Guid.NewGuid().ToString("N") & ".xlsx")
        Dim deck = IO.Path.ChangeExtension(file, ".pptx")
        Using d As New Dialogs(), ui As New UiThreadContext(), dock As New Panel()
            ' Excel with the add-in; PowerPoint running beside it.
            Dim pp As New PowerPoint.Application()
            Dim slide = pp.Presentations.Add().Slides.Add(1, PowerPoint.PpSlideLayout.ppLayoutBlank)
            AppDomain.CurrentDomain.SetData("PowerPoint.Application", pp)
            Dim xlHost = Start("excel")
            Dim xl = xlHost.ExcelApp
            Dim book = xl.Workbooks.Add()
            Dim sheet As Excel.Worksheet = book.Sheets(1)
            Dim id As String
            Try
                sheet.Range("B2").Value = 10
                sheet.Range("C3").Value = "units"
                book.SaveAs(file)
                sheet.Range("B2:C3").Select()
                Click(xlHost, "AdxRBtnPPTlink")

                Dim pic = slide.Shapes(slide.Shapes.Count)
                Assert.Equal(PelreZo.VELBENO_Language.TagName, pic.Tags("Verification"))
                Assert.Equal(file, pic.Tags("LOCATION"))
                Assert.Equal(IO.Path.GetFileName(file), pic.Tags("FILE NAME"))
                Assert.Equal(sheet.Name, pic.Tags("SHEET"))
                Assert.Equal("$B$2:$C$3", pic.Tags("SOURCE"))
                id = pic.Tags("ID")
                Assert.StartsWith("RNG_", id)
                Assert.Equal("$B$2:$C$3", book.Names.Item(id).RefersToRange.Address)
                Assert.True(CBool(book.CustomDocumentProperties("UnsavedLinksPending").Value))
                pp.ActivePresentation.SaveAs(deck)

                ' Closing with the link unsaved asks first: Cancel keeps the workbook open.
                d.Answers.Enqueue("Cancel")
                book.Close()
                Pump(0.5)
                Assert.Equal(1, xl.Workbooks.Count)
            Finally
                xlHost.Shutdown()
            End Try

            ' Later PowerPoint, with the add-in, opens the deck; Excel runs with the source workbook.
            AppDomain.CurrentDomain.SetData("Excel.Application", xl)
            dock.CreateControl()
            ObroVik.PP.ADXPowerPointTaskPanesManager.DockHost = dock
            Dim ppt = Start(New AddinHost("powerpoint"))
            Try
                ppt.OpenDocument(deck)
                slide = ppt.PowerPointApp.ActivePresentation.Slides(1)
                Dim pic = slide.Shapes(1)
                Assert.Equal(id, pic.Tags("ID"))
                Dim before = ShapeImage(pic)
                sheet.Range("B2").Value = 12345
                pic.Select()
                Click(ppt, "AdxRBtnRefreshShape")
                Assert.Contains(PelreZo.VELBENO_Language.MsgPowerPointRefreshSuccessful, d.Seen.Last())
                Dim refreshed = slide.Shapes(1)
                Assert.Equal(1, slide.Shapes.Count)
                Assert.NotEqual(pic.Id, refreshed.Id)
                Assert.Equal(file, refreshed.Tags("LOCATION"))
                Assert.NotEqual(before, ShapeImage(refreshed))

                ' The source closed (changes discarded) and its file deleted: the refresh reports it.
                d.Answers.Enqueue("No")
                book.Close()
                Pump(0.5)
                Assert.Equal(0, xl.Workbooks.Count)
                IO.File.Delete(file)
                refreshed.Select()
                Click(ppt, "AdxRBtnRefreshShape")
                Assert.Contains(PelreZo.VELBENO_Language.MsgPowerPointManualRefreshError, d.Seen.Last())
                Assert.Equal(refreshed.Id, slide.Shapes(1).Id)
            Finally
                Console.WriteLine(String.Join(ControlChars.Lf, d.Seen))
                ppt.Shutdown()
                AppDomain.CurrentDomain.SetData("Excel.Application", Nothing)
                AppDomain.CurrentDomain.SetData("PowerPoint.Application", Nothing)
                ObroVik.PP.ADXPowerPointTaskPanesManager.DockHost = Nothing
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' The workbook, a shape, the selection as an image and an external image file go
    ''' into the Excel library; each is inserted back: the workbook as a new workbook with the cells,
    ''' the shape with its name and size, the pictures as pictures of the sheet.
    ''' </summary>
    <Fact>
    Public Sub ExcelLibraryAddsWorkbookShapeAndImagesAndInsertsThem()
        OnTestThread(AddressOf ExcelLibraryAddsWorkbookShapeAndImagesAndInsertsThemSteps)
    End Sub

    Private Shared Sub ExcelLibraryAddsWorkbookShapeAndImagesAndInsertsThemSteps()
        Dim png = IO.Path.Combine(Scratch, "hlib-logo.png")
        Using bmp As New Drawing.Bitmap(40, 20)
            bmp.Save(png, Drawing.Imaging.ImageFormat.Png)
        End Using
        FreshLibraries()
        Using d As New Dialogs(), ui As New UiThreadContext()
            Dim host = Start("excel")
            Try
                Dim libFile = CStr(AddinSettings()("LibraryExcelPersonalPath"))
                Dim book = host.ExcelApp.Workbooks.Add()
                Dim sheet As Excel.Worksheet = book.Sheets(1)
                sheet.Range("A1").Value = "Total"
                sheet.Range("B1").Formula = "=2*21"
                Click(host, "AdxRBtnLibrary")
                Dim frm = CType(host.Module, AddinModule).FrmLibraryExcelInstance
                Dim root = Member(Of TreeView)(frm, "TreeViewMenuPersonal").Nodes(0)
                Dim before = Query(libFile, "SELECT COUNT(*) FROM Data")(0)(0)

                ClickNode(frm, "TreeViewMenuPersonal", root)
                d.Inputs.Enqueue("Whole book")
                Menu(frm, "TSPersonalAddWorkbook")
                Dim box = sheet.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, 10, 20, 80, 40)
                box.Name = "Callout"
                box.Select()
                d.Inputs.Enqueue("Callout box")
                Menu(frm, "TSPersonalAddShape")
                sheet.Range("A1:B1").Select()
                d.Inputs.Enqueue("Total picture")
                Menu(frm, "TSPersonalAddImageRange")
                WithFile(d, png, Sub() Menu(frm, "TSPersonalAddImageExternal"), Function() CLng(Query(libFile, "SELECT COUNT(*) FROM Data WHERE ItemType = 'IMAGE_FILE'")(0)(0)) > 0)

                Dim rows = Query(libFile, "SELECT ItemName, ItemType, length(ItemFileImage) > 0, length(ItemFileName) > 0 FROM Data ORDER BY ItemID").Skip(CInt(before)).ToList()
                Assert.Equal({"Whole book WORKBOOK", "Callout box SHAPE", "Total picture IMAGE", "hlib-logo IMAGE_FILE"}, rows.Select(Function(r) r(0) & " " & r(1)).ToArray())
                Assert.All(rows, Sub(r) Assert.Equal(1L, CLng(r(3))))

                Dim books = host.ExcelApp.Workbooks.Count
                ClickNode(frm, "TreeViewMenuPersonal", root.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text.StartsWith("Whole book")))
                Menu(frm, "TSPersonalAdd")
                Assert.Equal(books + 1, host.ExcelApp.Workbooks.Count)
                Dim copy As Excel.Worksheet = host.ExcelApp.ActiveWorkbook.Sheets(1)
                Assert.Equal("Total", CStr(copy.Range("A1").Value))
                Assert.Equal("=2*21", CStr(copy.Range("B1").Formula))
                book.Activate()
                ' Insert each into a new sheet.
                Dim target As Excel.Worksheet = book.Sheets.Add()
                For Each name In {"Callout box", "Total picture", "hlib-logo"}
                    ClickNode(frm, "TreeViewMenuPersonal", root.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text.StartsWith(name)))
                    Menu(frm, "TSPersonalAdd")
                Next
                Assert.Equal(3, target.Shapes.Count)
                Dim inserted = target.Shapes.Item(1)
                Assert.Equal(Microsoft.Office.Core.MsoShapeType.msoAutoShape, inserted.Type)
                Assert.Equal({80.0F, 40.0F}, {CSng(inserted.Width), CSng(inserted.Height)})
                Assert.Equal(Microsoft.Office.Core.MsoShapeType.msoPicture, target.Shapes.Item(2).Type)
                Assert.Equal(Microsoft.Office.Core.MsoShapeType.msoPicture, target.Shapes.Item(3).Type)

                ' Changed and stored again under the same name, then inserted with no workbook
                ' open: the new content opens.
                sheet.Range("A1").Value = "Total 2"
                ClickNode(frm, "TreeViewMenuPersonal", root)
                d.Inputs.Enqueue("Whole book")
                Menu(frm, "TSPersonalAddWorkbook")
                Dim sheetName = sheet.Name
                While host.ExcelApp.Workbooks.Count > 0
                    host.ExcelApp.Workbooks(1).Close(False)
                End While
                ClickNode(frm, "TreeViewMenuPersonal", root.Nodes.Cast(Of TreeNode)().Last(Function(n) n.Text.StartsWith("Whole book")))
                Menu(frm, "TSPersonalAdd")
                Assert.Equal(1, host.ExcelApp.Workbooks.Count)
                Assert.Equal("Total 2", CStr(CType(host.ExcelApp.ActiveWorkbook.Sheets(sheetName), Excel.Worksheet).Range("A1").Value))

                frm.Close()
            Finally
                Console.WriteLine(String.Join(ControlChars.Lf, d.Seen))
                CloseLibraries(host)
                host.Shutdown()
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' The PowerPoint ribbon's Library opens the PowerPoint library; the
    ''' presentation, a slide, a shape, a picture and an external image go in; the slide and the
    ''' shape are inserted back into the presentation with their content.
    ''' </summary>
    <Fact>
    Public Sub PowerPointLibraryStoresSlidesAndShapesAndInsertsThem()
        OnTestThread(AddressOf PowerPointLibraryStoresSlidesAndShapesAndInsertsThemSteps)
    End Sub

    Private Shared Sub PowerPointLibraryStoresSlidesAndShapesAndInsertsThemSteps()
        Dim png = IO.Path.Combine(Scratch, "hlib-photo.png")
        Using bmp As New Drawing.Bitmap(30, 30)
            bmp.Save(png, Drawing.Imaging.ImageFormat.Png)
        End Using
        FreshLibraries()
        Using d As New Dialogs(), ui As New UiThreadContext()
            Dim host = Start("powerpoint")
            Try
                Dim libFile = CStr(AddinSettings()("LibraryPowerPointPersonalPath"))
                host.OpenDocument(Nothing)
                Dim pres = host.PowerPointApp.ActivePresentation
                Dim slide = pres.Slides(1)
                Dim box = slide.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, 50, 60, 120, 40)
                box.Name = "Badge"
                box.Tags.Add("KIND", "badge")
                Dim photo = slide.Shapes.AddPicture(png, Microsoft.Office.Core.MsoTriState.msoFalse, Microsoft.Office.Core.MsoTriState.msoTrue, 200, 60)

                Click(host, "AdxRBtnLibraryPPT")
                Dim frm = CType(host.Module, AddinModule).FrmLibraryPowerPointInstance
                Dim root = Assert.Single(Member(Of TreeView)(frm, "TreeViewMenuPersonal").Nodes.Cast(Of TreeNode)())
                ClickNode(frm, "TreeViewMenuPersonal", root)
                d.Inputs.Enqueue("Deck")
                Menu(frm, "TSPersonalAddPresentation")
                slide.Select()
                d.Inputs.Enqueue("Title slide")
                Menu(frm, "TSPersonalAddSlide")
                box.Select()
                d.Inputs.Enqueue("Badge shape")
                Menu(frm, "TSPersonalAddShape")
                photo.Select()
                d.Inputs.Enqueue("Photo")
                Menu(frm, "TSPersonalAddImageSelected")
                WithFile(d, png, Sub() Menu(frm, "TSPersonalAddImageExternal"), Function() CLng(Query(libFile, "SELECT COUNT(*) FROM Data WHERE ItemType = 'IMAGE_FILE'")(0)(0)) > 0)
                Dim rows = Query(libFile, "SELECT ItemName, ItemType, length(ItemFileName) > 0 FROM Data ORDER BY ItemID")
                Assert.Equal({"Deck PRESENTATION 1", "Title slide SLIDE 1", "Badge shape SHAPE 1", "Photo IMAGE 1", "hlib-photo IMAGE_FILE 1"}, rows.Select(Function(r) r(0) & " " & r(1) & " " & r(2)).ToArray())

                ' Insert the slide after the current one, then the shape on that new slide.
                ClickNode(frm, "TreeViewMenuPersonal", root.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text.StartsWith("Title slide")))
                Menu(frm, "TSPersonalAdd")
                Assert.Equal(2, pres.Slides.Count)
                Dim copy = pres.Slides(2)
                Assert.Equal({"Badge", photo.Name}, Enumerable.Range(1, copy.Shapes.Count).Select(Function(i) copy.Shapes(i).Name).ToArray())
                copy.Select()
                ClickNode(frm, "TreeViewMenuPersonal", root.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text.StartsWith("Badge shape")))
                Menu(frm, "TSPersonalAdd")
                Dim inserted = copy.Shapes(copy.Shapes.Count)
                Assert.Equal({120.0F, 40.0F}, {inserted.Width, inserted.Height})
                Assert.Equal("badge", inserted.Tags("KIND"))

                ' Search by type finds the slide only.
                Press(frm, "btnSearchOpen")
                Member(Of ComboBox)(frm, "cbxSearchItemType").SelectedItem = "Slide"
                Press(frm, "btnSearch")
                Assert.Equal("Title slide", Assert.Single(Member(Of TreeView)(frm, "TVSearch").Nodes.Cast(Of TreeNode)()).Text)
                frm.Close()
            Finally
                Console.WriteLine(String.Join(ControlChars.Lf, d.Seen))
                CloseLibraries(host)
                host.Shutdown()
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' A new shared library is created (and logged into), disconnected, connected again
    ''' from its file where a wrong password is refused and the right one logs in; the admin adds a
    ''' user; an item exported from the personal library is imported into the shared one.
    ''' </summary>
    <Fact>
    Public Sub SharedLibraryCreateLoginUsersAndImport()
        OnTestThread(AddressOf SharedLibraryCreateLoginUsersAndImportSteps)
    End Sub

    Private Shared Sub SharedLibraryCreateLoginUsersAndImportSteps()
        Dim sharedFile = IO.Path.Combine(Scratch, "hlib-" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".ExcelLibrary")
        Dim exported = IO.Path.ChangeExtension(sharedFile, ".excellibitems")
        FreshLibraries()
        Using d As New Dialogs(), ui As New UiThreadContext()
            Dim host = Start("excel")
            Try
                For Each s In {"LibraryExcelSharedPath", "LibraryExcelSharedLogin", "LibraryExcelSharedPassword", "LibraryExcelSharedName"}
                    AddinSettings()(s) = ""
                Next
                Dim book = host.ExcelApp.Workbooks.Add()
                CType(book.Sheets(1), Excel.Worksheet).Range("A1").Value = "Shared value"
                CType(book.Sheets(1), Excel.Worksheet).Range("A1").Select()
                Click(host, "AdxRBtnLibrary")
                Dim frm = CType(host.Module, AddinModule).FrmLibraryExcelInstance

                ' A personal item, exported to a file.
                Dim personalRoot = Member(Of TreeView)(frm, "TreeViewMenuPersonal").Nodes(0)
                ClickNode(frm, "TreeViewMenuPersonal", personalRoot)
                d.Inputs.Enqueue("Cell")
                Menu(frm, "TSPersonalAddRange")
                Press(frm, "BtnExportPersonal")
                Dim items = Member(Of ListView)(frm, "LvItems")
                Assert.Equal(1, items.Items.Count)
                items.Items(0).Checked = True
                WithFile(d, exported, Sub() Press(frm, "BtnExport"), Function() IO.File.Exists(exported))
                Assert.True(IO.File.Exists(exported), exported)

                ' Create the sharedFile library.
                Member(Of TabControl)(frm, "TabControlLibrary").SelectedIndex = 1
                Press(frm, "BtnSetCustomLibrary")
                WithFile(d, sharedFile, Sub() Press(frm, "btnNewLibLocation"), Function() Member(Of TextBox)(frm, "txtNewLibLocation").Text <> "")
                Assert.Equal(sharedFile, Member(Of TextBox)(frm, "txtNewLibLocation").Text)
                Member(Of TextBox)(frm, "txtNewLibName").Text = "Team"
                Member(Of TextBox)(frm, "txtNewLibUserName").Text = "Ann Admin"
                Member(Of TextBox)(frm, "txtNewLibUserLogin").Text = "ann"
                Member(Of TextBox)(frm, "txtNewLibUserPassword").Text = "s3cret"
                Press(frm, "btnNewLibCreate")
                Assert.Equal({"Team|EXCEL"}, Query(sharedFile, "SELECT dbName || '|' || dbType FROM Main").Select(Function(r) CStr(r(0))).ToArray())
                Assert.Equal({"ADMIN|ann"}, Query(sharedFile, "SELECT UserRole || '|' || UserLogin FROM Users").Select(Function(r) CStr(r(0))).ToArray())
                Dim tvShared = Member(Of TreeView)(frm, "TreeViewMenuShared")
                Assert.StartsWith("Team", tvShared.Nodes(0).Text)
                Assert.Equal(sharedFile, CStr(AddinSettings()("LibraryExcelSharedPath")))

                ' Disconnect, then connect to the file again: wrong password, then the right one.
                Press(frm, "BtnLibraryDisconnect")
                Assert.Equal("", CStr(AddinSettings()("LibraryExcelSharedPath")))
                WithFile(d, sharedFile, Sub() Press(frm, "BtnConnectToCustomLibrary"), Function() Member(Of Panel)(frm, "PanelLogin").Visible)
                Assert.True(Member(Of Panel)(frm, "PanelLogin").Visible)
                tvShared.Nodes.Clear()
                Member(Of TextBox)(frm, "txtLogin").Text = "ann"
                Member(Of TextBox)(frm, "txtPassword").Text = "wrong"
                Press(frm, "btnLogin")
                Assert.Contains(PelreZo.VELBENO_Language.LibMsgLoginWrongCredentials, d.Seen.Last())
                Assert.Equal(0, tvShared.Nodes.Count)
                Member(Of TextBox)(frm, "txtLogin").Text = "ann"
                Member(Of TextBox)(frm, "txtPassword").Text = "s3cret"
                Press(frm, "btnLogin")
                Assert.Contains(PelreZo.VELBENO_Language.LibMsgLoginSuccessfull, d.Seen.Last())
                Assert.StartsWith("Team", tvShared.Nodes(0).Text)

                ' The admin adds a reader.
                Press(frm, "btnUsers")
                Assert.True(Member(Of Panel)(frm, "PanelAdminYES").Visible)
                Press(frm, "btnUserAdd")
                Member(Of ComboBox)(frm, "cbxRole").SelectedItem = "READER"
                Member(Of TextBox)(frm, "txtUserName").Text = "Rob Reader"
                Member(Of TextBox)(frm, "txtUserLogin").Text = "rob"
                Member(Of TextBox)(frm, "txtUserPassword").Text = "pw"
                Press(frm, "BtnUserAddConfirm")
                Press(frm, "btnUserSave")
                Assert.Equal({"ADMIN|ann", "READER|rob"}, Query(sharedFile, "SELECT UserRole || '|' || UserLogin FROM Users ORDER BY UserID").Select(Function(r) CStr(r(0))).ToArray())
                ' ... and removes him again.
                Member(Of DataGridView)(frm, "DataGridViewUsers").Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Login").Value) = "rob").Selected = True
                Press(frm, "btnUserRemove")
                Assert.Contains(PelreZo.VELBENO_Language.LibMsgUserRemoveSuccess, d.Seen.Last())
                Press(frm, "btnUserSave")
                Assert.Equal({"ADMIN|ann"}, Query(sharedFile, "SELECT UserRole || '|' || UserLogin FROM Users").Select(Function(r) CStr(r(0))).ToArray())

                ' Import the exported item into the sharedFile library.
                Press(frm, "BtnImportPersonal")
                WithFile(d, exported, Sub() Press(frm, "BtnOpenAnotherFile"), Function() items.Items.Count > 0)
                Assert.Equal(1, items.Items.Count)
                items.Items(0).Checked = True
                Press(frm, "BtnImport")
                Assert.Equal({"Cell|RANGE"}, Query(sharedFile, "SELECT ItemName || '|' || ItemType FROM Data").Select(Function(r) CStr(r(0))).ToArray())
                frm.Close()
            Finally
                Console.WriteLine(String.Join(ControlChars.Lf, d.Seen))
                For Each s In {"LibraryExcelSharedPath", "LibraryExcelSharedLogin", "LibraryExcelSharedPassword", "LibraryExcelSharedName"}
                    AddinSettings()(s) = ""
                Next
                CloseLibraries(host)
                host.Shutdown()
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Excel exports two linked pictures and a plain one, and removes the
    ''' links of another workbook. In PowerPoint the refresh manager lists the linked pictures and
    ''' refreshes the checked ones; the connection info shows a picture's link; "Delete connection"
    ''' strips its tags; "Open the source Excel file" opens the closed workbook at the linked range.
    ''' </summary>
    <Fact>
    Public Sub PowerPointLinksManagerInfoDeleteAndOpenSource()
        OnTestThread(AddressOf PowerPointLinksManagerInfoDeleteAndOpenSourceSteps)
    End Sub

    Private Shared Sub PowerPointLinksManagerInfoDeleteAndOpenSourceSteps()
        Dim file = IO.Path.Combine(Scratch, "hlib-" & Guid.NewGuid().ToString("N") & ".xlsx")
        Dim other = IO.Path.ChangeExtension(file, ".other.xlsx")
        Dim deck = IO.Path.ChangeExtension(file, ".pptx")
        Using d As New Dialogs(), ui As New UiThreadContext(), dock As New Panel()
            Dim pp As New PowerPoint.Application()
            Dim slide = pp.Presentations.Add().Slides.Add(1, PowerPoint.PpSlideLayout.ppLayoutBlank)
            AppDomain.CurrentDomain.SetData("PowerPoint.Application", pp)
            Dim xlHost = Start("excel")
            Dim xl = xlHost.ExcelApp
            Dim book = xl.Workbooks.Add()
            Dim sheet As Excel.Worksheet = book.Sheets(1)
            Try
                sheet.Range("B2").Value = 1
                sheet.Range("E5").Value = 2
                book.SaveAs(file)
                For Each address In {"B2:C3", "E5"}
                    sheet.Range(address).Select()
                    Click(xlHost, "AdxRBtnPPTlink")
                Next
                sheet.Range("A1").Select()
                Click(xlHost, "AdxRBtnPPTcopy")
                Assert.Equal(3, slide.Shapes.Count)
                Assert.Equal(0, slide.Shapes(3).Tags.Count)
                ' Saving keeps the links: the pending-links mark is dropped before the save.
                book.Save()
                Assert.True(book.Saved)
                Assert.ThrowsAny(Of Exception)(Function() book.CustomDocumentProperties("UnsavedLinksPending"))

                ' Another workbook's links are removed in Excel.
                Dim book2 = xl.Workbooks.Add()
                book2.SaveAs(other)
                CType(book2.Sheets(1), Excel.Worksheet).Range("A1").Select()
                Click(xlHost, "AdxRBtnPPTlink")
                Assert.Equal(1, book2.Names.Count)
                book2.Save()
                d.Answers.Enqueue("Yes")
                Click(xlHost, "AdxRBtnPPTLinksRemove")
                Assert.Equal(0, book2.Names.Count)
                Assert.Contains(PelreZo.VELBENO_Language.MsgPowerPointLinkRemoveSuccess, d.Seen.Last())
                book2.Close(False)
                pp.ActivePresentation.SaveAs(deck)
            Finally
                xlHost.Shutdown()
            End Try

            AppDomain.CurrentDomain.SetData("Excel.Application", xl)
            dock.CreateControl()
            ObroVik.PP.ADXPowerPointTaskPanesManager.DockHost = dock
            Dim ppt = Start(New AddinHost("powerpoint"))
            Try
                ppt.OpenDocument(deck)
                slide = ppt.PowerPointApp.ActivePresentation.Slides(1)
                Dim ids = Enumerable.Range(1, 4).Select(Function(i) slide.Shapes(i).Id).ToArray()

                ' The refresh manager lists the three linked pictures; the two of the open workbook refresh.
                Click(ppt, "AdxRBtnRefreshManager")
                Dim manager = PaneOf(Of PelreZo.TaskPanePptManagerRefresh)(ppt, "TaskPanePptManagerRefresh")
                Assert.True(manager.Visible)
                Dim list = Member(Of ListView)(manager, "LvItems")
                Assert.Equal(3, list.Items.Count)
                For Each row As ListViewItem In list.Items
                    row.Checked = (row.SubItems(4).Text = file)
                Next
                Press(manager, "BtnRefresh")
                Dim now = Enumerable.Range(1, 4).Select(Function(i) slide.Shapes(i).Id).ToArray()
                Assert.Equal(2, now.Except(ids).Count())
                Assert.Contains(ids(2), now)

                ' The removed workbook's picture is pointed at the other file, then its link deleted.
                Dim orphan = slide.Shapes.Cast(Of PowerPoint.Shape)().Single(Function(s) s.Tags("LOCATION") = other)
                Dim orphanRow = list.Items.Cast(Of ListViewItem)().Single(Function(r) r.SubItems(4).Text = other)
                orphanRow.Selected = True
                WithFile(d, file, Sub() Press(manager, "BtnChangeSource"), Function() orphan.Tags("LOCATION") = file)
                Assert.Equal(file, orphan.Tags("LOCATION"))
                Assert.Equal(file, orphanRow.SubItems(4).Text)
                For Each row As ListViewItem In list.Items
                    row.Checked = (row Is orphanRow)
                Next
                Press(manager, "BtnDeleteLinks")
                Assert.Equal(0, orphan.Tags.Count)

                ' Connection info of the first refreshed picture, then its connection deleted.
                Dim first = slide.Shapes.Cast(Of PowerPoint.Shape)().First(Function(s) s.Tags("SOURCE") = "$B$2:$C$3")
                first.Select()
                Click(ppt, "AdxRBtnSourceInfo")
                Dim info = PaneOf(Of PelreZo.TaskPanePptConnectionInfo)(ppt, "TaskPanePptConnectionInfo")
                Assert.Equal(first.Tags("ID"), info.Controls.Find("TxtId", True).Single().Text)
                Click(ppt, "AdxRBtnSourceDelete")
                Assert.Equal(0, first.Tags.Count)

                ' With the workbook closed, "Open the source Excel file" opens it at the linked range.
                book.Close()
                Assert.Equal(0, xl.Workbooks.Count)
                slide.Shapes.Cast(Of PowerPoint.Shape)().First(Function(s) s.Tags("SOURCE") = "$E$5").Select()
                d.Answers.Enqueue("Yes")
                Click(ppt, "AdxRBtnSourceOpen")
                Assert.Equal(1, xl.Workbooks.Count)
                Assert.Equal(file, xl.ActiveWorkbook.FullName)
                Assert.Equal("$E$5", CType(xl.Selection, Excel.Range).Address)
            Finally
                Console.WriteLine(String.Join(ControlChars.Lf, d.Seen))
                ppt.Shutdown()
                AppDomain.CurrentDomain.SetData("Excel.Application", Nothing)
                AppDomain.CurrentDomain.SetData("PowerPoint.Application", Nothing)
                ObroVik.PP.ADXPowerPointTaskPanesManager.DockHost = Nothing
            End Try
        End Using
    End Sub

    ''' <summary>The instance of one of the add-in's PowerPoint task panes.</summary>
    Private Shared Function PaneOf(Of T)(host As AddinHost, item As String) As T
        Dim pane = CType(GetType(AddinModule).GetProperty(item, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(host.Module), ObroVik.PP.ADXPowerPointTaskPanesCollectionItem)
        Return CType(CObj(pane.TaskPaneInstance), T)
    End Function
End Class
