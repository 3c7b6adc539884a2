' Stands in for the Office host program (Excel or PowerPoint): its window, showing the add-in's ribbon, panes and context menu.
Imports ObroVik.MSO
Imports Excel = Microsoft.Office.Interop.Excel
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports Office = Microsoft.Office.Core

Public Module Program
    ''' <summary>mono OfficeHost.exe excel|powerpoint [file] [--addin=path/PelreZo.dll]</summary>
    <STAThread>
    Public Function Main(args As String()) As Integer
        Dim words = args.Where(Function(a) Not a.StartsWith("--addin=")).ToList()
        If words.Count = 0 OrElse Not {"excel", "powerpoint"}.Contains(words(0).ToLowerInvariant()) Then
            Console.Error.WriteLine("usage: mono OfficeHost.exe excel|powerpoint [file] [--addin=path/PelreZo.dll]")
            Return 2
        End If
        Application.EnableVisualStyles()
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
        AddHandler Application.ThreadException, Sub(s, e) MessageBox.Show(e.Exception.ToString(), "OfficeHost")
        Dim host As New AddinHost(words(0), args.Where(Function(a) a.StartsWith("--addin=")).Select(Function(a) a.Substring(8)).FirstOrDefault())
        Dim form As New HostForm(host)
        host.Connect()
        form.BuildRibbon()
        host.OpenDocument(If(words.Count > 1, words(1), Nothing))
        form.LoadDocument()
        Application.Run(form)
        Environment.Exit(0) ' the Office process ends with its window, whatever threads the add-in left
        Return 0
    End Function
End Module

Public Class HostForm
    Inherits Form

    Private ReadOnly Host As AddinHost
    ''' <summary>
    ''' The ribbon is drawn as tabs of tool strips, and each control's caption, enabled, visible and
    ''' pressed state is read back on the 500 ms Refresher tick and after every command. Office
    ''' itself instead asks the add-in for that state through its ribbon callbacks when the ribbon
    ''' loads or is invalidated.
    ''' </summary>
    Private ReadOnly Ribbon As New TabControl With {.Dock = DockStyle.Top, .Height = 190}
    Private ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .RowHeadersWidth = 56}
    Private ReadOnly Parts As New ListBox With {.Dock = DockStyle.Top, .Height = 150, .IntegralHeight = False} ' sheets or slides
    Private ReadOnly Objects As New ListBox With {.Dock = DockStyle.Fill, .SelectionMode = SelectionMode.MultiExtended, .IntegralHeight = False} ' charts and shapes
    Private ReadOnly Panes As New Panel With {.Dock = DockStyle.Right, .Width = 360} ' the task panes dock here
    Private ReadOnly Status As New ToolStripStatusLabel
    Private ReadOnly Bound As New List(Of KeyValuePair(Of ADXRibbonControl, ToolStripItem)) ' ribbon control and the item showing it
    Private ReadOnly Refresher As New Windows.Forms.Timer With {.Interval = 500}
    Private Loading As Boolean
    Private Selected As String ' the cells last selected, so a repaint does not select them again
    Private ShownPart As Object ' the sheet or slide shown, so the window follows what the application has active

    Public Sub New(host As AddinHost)
        Me.Host = host
        Text = If(host.ExcelApp IsNot Nothing, "Excel", "PowerPoint") & " (OfficeHost)"
        Size = New Size(1280, 860)
        KeyPreview = True
        Dim side As New Panel With {.Dock = DockStyle.Left, .Width = 220}
        If host.ExcelApp IsNot Nothing Then
            Controls.Add(Grid)
            side.Controls.Add(Objects)
            side.Controls.Add(Parts)
        Else
            Controls.Add(Objects)
            Parts.Dock = DockStyle.Fill
            side.Controls.Add(Parts)
        End If
        Dim menu As New MenuStrip
        menu.Items.Add(FileMenu())
        Dim bar As New StatusStrip
        bar.Items.Add(Status)
        Controls.AddRange(New Control() {Panes, side, Ribbon, menu, bar})
        MainMenuStrip = menu
        ObroVik.XL.ADXExcelTaskPanesManager.DockHost = Panes
        ObroVik.PP.ADXPowerPointTaskPanesManager.DockHost = Panes
        AddHandler Grid.SelectionChanged, AddressOf GridSelectionChanged
        AddHandler Grid.CellValueChanged, AddressOf GridCellEdited
        AddHandler Parts.SelectedIndexChanged, AddressOf PartChosen
        AddHandler Objects.SelectedIndexChanged, AddressOf ObjectsChosen
        AddHandler Objects.MouseUp, AddressOf ObjectsMouseUp
        AddHandler Refresher.Tick, Sub()
                                       RefreshRibbon()
                                       If Not Loading AndAlso ActivePart() IsNot ShownPart Then LoadDocument()
                                   End Sub
        Refresher.Start()
        CreateHandle() ' the add-in's startup makes its own controls on this thread
        Dim hwnd = Handle.ToInt64() ' Excel's window, the owner of the add-in's dialogs
        If host.ExcelApp IsNot Nothing AndAlso hwnd <= Integer.MaxValue Then host.ExcelApp.Hwnd = CInt(hwnd)
    End Sub

    ' ---- Ribbon: tabs, groups and controls as the module holds them; their state is read again twice a second
    ' (and the document shown again when the application's active sheet or slide has changed).
    Public Sub BuildRibbon()
        For Each ribbonTab In Host.RibbonTabs()
            Dim strip As New ToolStrip With {.Dock = DockStyle.Fill, .LayoutStyle = ToolStripLayoutStyle.Flow, .GripStyle = ToolStripGripStyle.Hidden}
            For Each group As ADXRibbonContainerControl In ribbonTab.Controls
                If Not OnThisRibbon(group) Then Continue For
                strip.Items.Add(Bind(group, New ToolStripLabel With {.Font = New Font(strip.Font, FontStyle.Bold)}))
                For Each c In group.Controls
                    If OnThisRibbon(c) Then strip.Items.Add(Item(c, False))
                Next
                strip.Items.Add(New ToolStripSeparator)
            Next
            Dim page As New TabPage(ribbonTab.Caption) With {.AutoScroll = True}
            page.Controls.Add(strip)
            Ribbon.TabPages.Add(page)
        Next
        RefreshRibbon()
    End Sub

    Private Function OnThisRibbon(c As ADXRibbonControl) As Boolean
        Return c.Ribbons = 0 OrElse (c.Ribbons And Host.RibbonFlag) <> 0
    End Function

    Private Function Item(c As ADXRibbonControl, inMenu As Boolean, Optional createOnOpen As Boolean = True) As ToolStripItem
        Dim id = c.Id
        Dim it As ToolStripItem
        If TypeOf c Is ADXRibbonContainerControl Then ' menus and galleries
            Dim dd As ToolStripDropDownItem = If(inMenu, CType(New ToolStripMenuItem, ToolStripDropDownItem), New ToolStripDropDownButton)
            For Each sc In CType(c, ADXRibbonContainerControl).Controls
                If OnThisRibbon(sc) Then dd.DropDownItems.Add(Item(sc, True))
            Next
            If TypeOf c Is ADXRibbonMenu AndAlso createOnOpen Then
                AddHandler dd.DropDownOpening, Sub()
                                                   CType(c, ADXRibbonMenu).RaiseOnCreate()
                                                   RefreshRibbon()
                                               End Sub
            End If
            it = dd
        ElseIf TypeOf c Is ADXRibbonSeparator OrElse TypeOf c Is ADXRibbonMenuSeparator Then
            it = New ToolStripSeparator
        ElseIf TypeOf c Is ADXRibbonLabel Then
            it = New ToolStripLabel
        ElseIf TypeOf c Is ADXRibbonCustomComboBox Then
            Dim cb As New ToolStripComboBox
            For Each ri In CType(c, ADXRibbonCustomComboBox).Items
                cb.Items.Add(ri.Caption)
            Next
            AddHandler cb.SelectedIndexChanged, Sub() If Not Loading Then Command(Sub() Host.Module.ChangeControl(id, cb.Text), True)
            AddHandler cb.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then Command(Sub() Host.Module.ChangeControl(id, cb.Text), True)
            it = cb
        ElseIf TypeOf c Is ADXRibbonCheckBox Then
            Dim b As Object = If(inMenu, CObj(New ToolStripMenuItem), New ToolStripButton)
            b.CheckOnClick = True
            it = b
            AddHandler it.Click, Sub() Command(Sub() Host.Module.ClickControl(id, b.Checked), True)
        Else
            it = If(inMenu, CType(New ToolStripMenuItem, ToolStripItem), New ToolStripButton)
            If TypeOf c Is ADXRibbonButton Then it.ToolTipText = CType(c, ADXRibbonButton).ScreenTip
            AddHandler it.Click, Sub() Command(Sub() Host.Module.ClickControl(id), True)
        End If
        Return Bind(c, it)
    End Function

    Private Function Bind(c As ADXRibbonControl, it As ToolStripItem) As ToolStripItem
        Bound.Add(New KeyValuePair(Of ADXRibbonControl, ToolStripItem)(c, it))
        Return it
    End Function

    Private Sub RefreshRibbon()
        Dim was = Loading
        Loading = True
        For Each b In Bound
            Dim c = b.Key, it = b.Value, o As Object = it
            If Not TypeOf it Is ToolStripComboBox AndAlso it.Text <> c.Caption Then it.Text = c.Caption
            If it.Enabled <> c.Enabled Then it.Enabled = c.Enabled
            If it.Available <> c.Visible Then it.Available = c.Visible
            If TypeOf c Is ADXRibbonCheckBox Then o.Checked = CType(c, ADXRibbonCheckBox).Pressed
            If TypeOf c Is ADXRibbonCustomComboBox AndAlso Not CType(it, ToolStripComboBox).Focused AndAlso it.Text <> CType(c, ADXRibbonCustomComboBox).Text Then it.Text = CType(c, ADXRibbonCustomComboBox).Text
        Next
        Loading = was
    End Sub

    ' ---- Commands: after each one Office refreshes its command bars; the document is shown again.
    Private Sub Command(action As Action, reload As Boolean)
        Try
            If action IsNot Nothing Then action()
        Catch ex As Exception
            MessageBox.Show(Me, ex.ToString(), "OfficeHost")
        End Try
        Host.CommandBarsUpdate()
        If reload Then BeginInvoke(New MethodInvoker(AddressOf LoadDocument)) Else ShowSelection()
        RefreshRibbon()
    End Sub

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        If Host.Module.ProcessKey(e.KeyData) Then
            e.Handled = True
            e.SuppressKeyPress = True
            Command(Nothing, True)
        End If
        MyBase.OnKeyDown(e)
    End Sub

    Private Function FileMenu() As ToolStripMenuItem
        Dim m As New ToolStripMenuItem("&File")
        If Host.ExcelApp IsNot Nothing Then
            Dim xl = Host.ExcelApp
            m.DropDownItems.Add("&New", Nothing, Sub() Command(Sub() xl.Workbooks.Add(), True))
            m.DropDownItems.Add("&Open...", Nothing, Sub() AskFile(New OpenFileDialog With {.Filter = "Excel workbook|*.xlsx;*.xlsm|All files|*.*"}, Sub(f) xl.Workbooks.Open(f)))
            m.DropDownItems.Add("&Save", Nothing, Sub() If xl.ActiveWorkbook.Path = "" Then SaveAs() Else Command(Sub() xl.ActiveWorkbook.Save(), True))
            m.DropDownItems.Add("Save &As...", Nothing, Sub() SaveAs())
            m.DropDownItems.Add("&Close", Nothing, Sub() Command(Sub() xl.ActiveWorkbook.Close(), True))
            m.DropDownItems.Add("Calculate (F9)", Nothing, Sub() Command(Sub() xl.Calculate(), True))
        Else
            Dim pp = Host.PowerPointApp
            m.DropDownItems.Add("&New", Nothing, Sub() Command(Sub() pp.Presentations.Add().Slides.Add(1, PowerPoint.PpSlideLayout.ppLayoutBlank), True))
            m.DropDownItems.Add("&Open...", Nothing, Sub() AskFile(New OpenFileDialog With {.Filter = "Presentation|*.pptx|All files|*.*"}, Sub(f) pp.Presentations.Open(f)))
            ' The PowerPoint File menu here offers Save As but no Save or Close, both of which
            ' PowerPoint itself has.
            m.DropDownItems.Add("Save &As...", Nothing, Sub() AskFile(New SaveFileDialog With {.Filter = "Presentation|*.pptx"}, Sub(f) pp.ActivePresentation.SaveAs(f)))
            m.DropDownItems.Add("New &slide", Nothing, Sub() Command(Sub() pp.ActivePresentation.Slides.Add(pp.ActivePresentation.Slides.Count + 1, PowerPoint.PpSlideLayout.ppLayoutBlank), True))
        End If
        m.DropDownItems.Add("E&xit", Nothing, Sub() Close())
        Return m
    End Function

    Private Sub SaveAs()
        AskFile(New SaveFileDialog With {.Filter = "Excel workbook|*.xlsx"}, Sub(f) Host.ExcelApp.ActiveWorkbook.SaveAs(f))
    End Sub

    Private Sub AskFile(dialog As FileDialog, action As Action(Of String))
        If dialog.ShowDialog(Me) = DialogResult.OK Then Command(Sub() action(dialog.FileName), True)
    End Sub

    ' ---- The document: Excel's active sheet as a grid with the sheet's charts and shapes, or PowerPoint's slides and shapes.
    Public Sub LoadDocument()
        Loading = True
        Try
            ShownPart = ActivePart()
            Dim keep = Objects.SelectedItems.Cast(Of String)().ToList()
            Parts.Items.Clear()
            Objects.Items.Clear()
            If Host.ExcelApp IsNot Nothing Then LoadSheet() Else LoadSlides()
            For Each s In keep
                Dim i = Objects.Items.IndexOf(s)
                If i >= 0 Then Objects.SetSelected(i, True)
            Next
        Catch ex As Exception
            Status.Text = ex.Message
        Finally
            Loading = False
        End Try
        ShowSelection()
    End Sub

    ''' <summary>What the application has active: Excel's sheet, or PowerPoint's slide in view.</summary>
    Private Function ActivePart() As Object
        Try
            If Host.ExcelApp IsNot Nothing Then Return If(Host.ExcelApp.ActiveWorkbook Is Nothing, Nothing, Host.ExcelApp.ActiveWorkbook.ActiveSheet)
            Return Host.PowerPointApp.ActiveWindow.View.Slide
        Catch
            Return Nothing
        End Try
    End Function

    Private Sub LoadSheet()
        Dim wb = Host.ExcelApp.ActiveWorkbook
        Grid.RowCount = 0
        If wb Is Nothing Then Return
        Text = wb.Name & " - Excel (OfficeHost)"
        Dim ws = wb.ActiveSheet
        For i = 1 To wb.Sheets.Count
            Parts.Items.Add(wb.Sheets.Item(i).Name)
        Next
        Parts.SelectedItem = ws.Name
        Dim used As Excel.Range = ws.UsedRange
        Dim top = Grid.FirstDisplayedScrollingRowIndex, left = Grid.FirstDisplayedScrollingColumnIndex
        ' The grid shows at least 26 and at most 200 columns, and at least 100 and at most 5000
        ' rows, whereas an Excel sheet has 16,384 columns and 1,048,576 rows. Used cells beyond
        ' this window are not shown and cannot be edited or selected here. For example, a used
        ' range A1:A4990 gives 1 + 4990 + 20 = 5011 rows, which is capped to 5000.
        Grid.ColumnCount = Math.Min(Math.Max(used.Column + used.Columns.Count, 26), 200)
        For c = 1 To Grid.ColumnCount
            Grid.Columns(c - 1).HeaderText = ColumnName(c)
            Grid.Columns(c - 1).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Grid.RowCount = Math.Min(Math.Max(used.Row + used.Rows.Count + 20, 100), 5000)
        For r = 1 To Grid.RowCount
            Grid.Rows(r - 1).HeaderCell.Value = CStr(r)
        Next
        Dim v = used.Value
        If IsArray(v) Then
            For r = 1 To Math.Min(UBound(v, 1), Grid.RowCount - used.Row + 1)
                For c = 1 To Math.Min(UBound(v, 2), Grid.ColumnCount - used.Column + 1)
                    Grid(used.Column + c - 2, used.Row + r - 2).Value = v(r, c)
                Next
            Next
        Else
            Grid(used.Column - 1, used.Row - 1).Value = v
        End If
        If top > 0 AndAlso top < Grid.RowCount Then Grid.FirstDisplayedScrollingRowIndex = top
        If left > 0 AndAlso left < Grid.ColumnCount Then Grid.FirstDisplayedScrollingColumnIndex = left
        Grid.ClearSelection()
        Dim sel = Host.ExcelApp.Selection
        Selected = Nothing
        If TypeName(sel) = "Range" Then
            Selected = sel.Address(False, False)
            For Each area As Excel.Range In sel.Areas
                ' Areas of Excel's selection that reach past the grid are cut off at its last row
                ' and column. Excel keeps the whole area selected.
                For r = area.Row To Math.Min(area.Row + area.Rows.Count - 1, Grid.RowCount)
                    For c = area.Column To Math.Min(area.Column + area.Columns.Count - 1, Grid.ColumnCount)
                        Grid(c - 1, r - 1).Selected = True
                    Next
                Next
            Next
        End If
        Dim charts As New List(Of String)
        Dim chartObjects = ws.ChartObjects()
        For i = 1 To chartObjects.Count
            charts.Add(chartObjects.Item(i).Name)
            Objects.Items.Add("Chart: " & charts.Last())
        Next
        For i = 1 To ws.Shapes.Count
            Dim name As String = ws.Shapes.Item(i).Name
            If Not charts.Contains(name) Then Objects.Items.Add("Shape: " & name)
        Next
    End Sub

    Private Shared Function ColumnName(c As Integer) As String
        Return If(c > 26, ColumnName((c - 1) \ 26), "") & ChrW(AscW("A"c) + (c - 1) Mod 26)
    End Function

    Private Sub LoadSlides()
        Dim pp = Host.PowerPointApp
        If pp.Presentations.Count = 0 Then Return
        Dim pres = pp.ActivePresentation
        Text = pres.Name & " - PowerPoint (OfficeHost)"
        For i = 1 To pres.Slides.Count
            Parts.Items.Add("Slide " & i)
        Next
        Dim slide = pp.ActiveWindow.View.Slide
        If slide Is Nothing Then Return
        Parts.SelectedIndex = slide.SlideIndex - 1
        For i = 1 To slide.Shapes.Count
            Objects.Items.Add(slide.Shapes.Item(i).Name)
        Next
    End Sub

    Private Sub ShowSelection()
        Try
            If Host.ExcelApp IsNot Nothing Then
                Dim sel = Host.ExcelApp.Selection
                Status.Text = "Selection: " & TypeName(sel) & If(TypeName(sel) = "Range", " " & sel.Address(False, False), "")
            Else
                Dim sel = Host.PowerPointApp.ActiveWindow.Selection
                Dim shapes = If(sel.Type = PowerPoint.PpSelectionType.ppSelectionShapes, Enumerable.Range(1, sel.ShapeRange.Count).Select(Function(i) sel.ShapeRange.Item(i).Name), {})
                Status.Text = "Selection: " & sel.Type.ToString() & " " & String.Join(", ", shapes)
            End If
        Catch ex As Exception
            Status.Text = "Selection: " & ex.Message
        End Try
    End Sub

    ' ---- What the user does in the document becomes the application's selection (and its events).
    Private Sub GridSelectionChanged(sender As Object, e As EventArgs)
        If Loading OrElse Grid.SelectedCells.Count = 0 OrElse Grid.IsCurrentCellInEditMode Then Return
        Dim cells = Grid.SelectedCells.Cast(Of DataGridViewCell)().ToList()
        Dim r1 = cells.Min(Function(x) x.RowIndex), r2 = cells.Max(Function(x) x.RowIndex)
        Dim c1 = cells.Min(Function(x) x.ColumnIndex), c2 = cells.Max(Function(x) x.ColumnIndex)
        Dim address = ColumnName(c1 + 1) & (r1 + 1)
        If (r2 - r1 + 1) * (c2 - c1 + 1) = cells.Count Then
            If r2 > r1 OrElse c2 > c1 Then address &= ":" & ColumnName(c2 + 1) & (r2 + 1)
        Else
            ' A selection that is not one rectangle goes to Excel as a comma-separated list of its
            ' first 200 selected cells. A larger scattered selection therefore loses cells here,
            ' while Excel keeps every area of such a selection.
            address = String.Join(",", cells.Take(200).Select(Function(x) ColumnName(x.ColumnIndex + 1) & (x.RowIndex + 1)))
        End If
        If address = Selected Then Return
        Selected = address
        Command(Sub() Host.ExcelApp.ActiveSheet.Range(address).Select(), False)
    End Sub

    Private Sub GridCellEdited(sender As Object, e As DataGridViewCellEventArgs)
        If Loading OrElse e.RowIndex < 0 Then Return
        Dim text As String = If(Grid(e.ColumnIndex, e.RowIndex).Value, "").ToString()
        Dim xl = Host.ExcelApp
        Command(Sub()
                    Dim cell As Excel.Range = xl.ActiveSheet.Cells.Item(e.RowIndex + 1, e.ColumnIndex + 1)
                    If text = "" Then
                        cell.ClearContents()
                    ElseIf text.StartsWith("=") Then
                        cell.Formula = text
                    ElseIf IsNumeric(text) Then
                        cell.Value = CDbl(text)
                    Else
                        cell.Value = text
                    End If
                    If xl.Calculation <> Excel.XlCalculation.xlCalculationManual Then xl.Calculate()
                End Sub, True)
    End Sub

    Private Sub PartChosen(sender As Object, e As EventArgs)
        If Loading OrElse Parts.SelectedIndex < 0 Then Return
        If Host.ExcelApp IsNot Nothing Then
            Dim name As String = Parts.SelectedItem
            Command(Sub() Host.ExcelApp.ActiveWorkbook.Sheets.Item(name).Activate(), True)
        Else
            Dim index = Parts.SelectedIndex + 1
            Command(Sub() Host.PowerPointApp.ActiveWindow.View.GotoSlide(index), True)
        End If
    End Sub

    Private Sub ObjectsChosen(sender As Object, e As EventArgs)
        If Loading OrElse Objects.SelectedItems.Count = 0 Then Return
        Dim chosen = Objects.SelectedItems.Cast(Of String)().ToList()
        Selected = Nothing
        Command(Sub() SelectObjects(chosen), False)
    End Sub

    Private Sub SelectObjects(chosen As List(Of String))
        If Host.ExcelApp IsNot Nothing Then
            Dim ws = Host.ExcelApp.ActiveSheet
            Dim names = chosen.Select(Function(s) s.Substring(s.IndexOf(": ") + 2)).ToArray()
            If names.Length = 1 AndAlso chosen(0).StartsWith("Chart: ") Then
                Dim co = ws.ChartObjects(names(0))
                co.Activate()
                co.Chart.ChartArea.Select()
            Else
                ws.Shapes.Range(names).Select()
            End If
        Else
            Dim slide = Host.PowerPointApp.ActiveWindow.View.Slide
            For i = 0 To chosen.Count - 1
                slide.Shapes.Item(chosen(i)).Select(If(i = 0, Office.MsoTriState.msoTrue, Office.MsoTriState.msoFalse))
            Next
        End If
    End Sub

    ''' <summary>Right-click: the add-in's context menu for the selected chart or shapes.</summary>
    Private Sub ObjectsMouseUp(sender As Object, e As MouseEventArgs)
        ' Only the chart and shape list has a right-click menu. Right-clicking cells in the grid,
        ' or sheets and slides in the parts list, shows no context menu here, whereas Excel shows
        ' a cell context menu, including add-in items, on cells.
        Dim i = Objects.IndexFromPoint(e.Location)
        If e.Button <> MouseButtons.Right OrElse i < 0 Then Return
        If Not Objects.GetSelected(i) Then
            Objects.ClearSelected()
            Objects.SetSelected(i, True)
        End If
        Dim menuName = If(Objects.SelectedItems.Count > 1, "Excel.ContextMenuObjectsGroup", If(CStr(Objects.SelectedItem).StartsWith("Chart: "), "Excel.ContextMenuChartArea", "Excel.ContextMenuShape"))
        Dim strip = ContextMenuFor(menuName)
        If strip.Items.Count > 0 Then strip.Show(Objects, e.Location)
    End Sub

    ''' <summary>The add-in's controls for the Office context menu of this name (its dynamic menus just created).</summary>
    Private Function ContextMenuFor(menuName As String) As ContextMenuStrip
        Dim strip As New ContextMenuStrip
        Dim first = Bound.Count
        For Each m In Host.ContextMenus(menuName)
            If Not m.Enabled Then Continue For
            m.RaiseOnShow()
            For Each c In m.Controls
                If OnThisRibbon(c) Then strip.Items.Add(Item(c, True, False)) ' RaiseOnShow has created these
            Next
        Next
        AddHandler strip.Closed, Sub() Bound.RemoveRange(first, Bound.Count - first)
        RefreshRibbon()
        Return strip
    End Function

    ' ---- Closing: Excel closes its workbooks (an add-in may keep one open), then the add-in shuts down.
    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        Try
            If Not Host.CloseDocuments() Then
                e.Cancel = True
                LoadDocument()
                Return
            End If
        Catch ex As Exception
            Console.Error.WriteLine(ex)
        End Try
        MyBase.OnFormClosing(e)
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        Refresher.Stop()
        Host.Shutdown()
        MyBase.OnFormClosed(e)
    End Sub
End Class
