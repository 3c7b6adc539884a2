Imports Microsoft.Office.Interop

''' <summary>
''' The Structure, Formatting and Productivity commands of the Excel tab and of keyboard shortcuts
''' 1 to 113. Every command acts on the active workbook, the active sheet and the selection of
''' AddinModule.CurrentInstance.ExcelApp. Each nested class holds the commands of one ribbon menu;
''' the shared helpers below hold what the menus have in common.
''' </summary>
Partial Public Class VELBENO_Productivity

    ''' <summary>
    ''' One logger, named after this class, shared by all its partial files and nested classes.
    ''' </summary>
    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

#Region "Excel constants"
    ' The numbers of the Excel enumerations the commands write. They are kept here as numbers, as
    ' Excel itself takes them, so every command passes exactly what Excel expects.
    Private Const xlNone As Integer = -4142
    Private Const xlSheetVisible As Integer = -1
    Private Const xlSheetHidden As Integer = 0
    Private Const xlSheetVeryHidden As Integer = 2
    Private Const xlShiftDown As Integer = -4121
    Private Const xlShiftToRight As Integer = -4161
    Private Const xlDiagonalDown As Integer = 5
    Private Const xlDiagonalUp As Integer = 6
    Private Const xlEdgeLeft As Integer = 7
    Private Const xlEdgeTop As Integer = 8
    Private Const xlEdgeBottom As Integer = 9
    Private Const xlEdgeRight As Integer = 10
    Private Const xlInsideVertical As Integer = 11
    Private Const xlInsideHorizontal As Integer = 12
#End Region

#Region "Shared helpers"

    ''' <summary>
    ''' The Excel application the add-in is connected to.
    ''' </summary>
    Private Shared Function XlApp() As Excel._Application
        Return AddinModule.CurrentInstance.ExcelApp
    End Function

    ''' <summary>
    ''' The selection when it is a cell range, otherwise Nothing (a chart, a shape or no workbook
    ''' is selected). Every cell command returns without a change when this is Nothing.
    ''' </summary>
    Private Shared Function SelectedRange() As Excel.Range
        Dim sel As Object = Nothing
        Try
            sel = XlApp().Selection
        Catch ex As Exception
            Log.Error(ex, "Error while reading the selection")
            Return Nothing
        End Try
        If sel Is Nothing OrElse TypeName(sel) <> "Range" Then
            Log.Info("The selection is not a cell range: " & TypeName(sel))
            Return Nothing
        End If
        Return CType(sel, Excel.Range)
    End Function

    ''' <summary>
    ''' The areas of a range, in their order. A range of one block has a single area.
    ''' </summary>
    Private Shared Function AreasOf(rng As Excel.Range) As List(Of Excel.Range)
        Dim result As New List(Of Excel.Range)
        Dim areas As Excel.Areas = rng.Areas
        For i As Integer = 1 To areas.Count
            result.Add(areas.Item(i))
        Next
        Return result
    End Function

    ''' <summary>
    ''' The sheet-wide bounds (first row, first column, last row, last column) of the used range of
    ''' a sheet, or Nothing when the sheet holds nothing.
    ''' </summary>
    Private Shared Function UsedBounds(ws As Excel.Worksheet) As Integer()
        Dim used As Excel.Range = ws.UsedRange
        If used Is Nothing Then Return Nothing
        Return {used.Row, used.Column, used.Row + used.Rows.Count - 1, used.Column + used.Columns.Count - 1}
    End Function

    ''' <summary>
    ''' The single cells of a range that lie inside the used range of its sheet, area by area and
    ''' row by row. Whole rows or columns are thus walked only as far as the sheet holds data.
    ''' </summary>
    Private Shared Function CellsOf(rng As Excel.Range) As List(Of Excel.Range)
        Dim result As New List(Of Excel.Range)
        Dim ws As Excel.Worksheet = rng.Worksheet
        Dim used As Integer() = UsedBounds(ws)
        If used Is Nothing Then Return result
        For Each area As Excel.Range In AreasOf(rng)
            Dim r1 As Integer = Math.Max(area.Row, used(0))
            Dim c1 As Integer = Math.Max(area.Column, used(1))
            Dim r2 As Integer = Math.Min(area.Row + area.Rows.Count - 1, used(2))
            Dim c2 As Integer = Math.Min(area.Column + area.Columns.Count - 1, used(3))
            For r As Integer = r1 To r2
                For c As Integer = c1 To c2
                    result.Add(CType(ws.Cells.Item(r, c), Excel.Range))
                Next
            Next
        Next
        Return result
    End Function

    ''' <summary>
    ''' The top-left cell of a range.
    ''' </summary>
    Private Shared Function FirstCell(rng As Excel.Range) As Excel.Range
        Return CType(rng.Cells.Item(1, 1), Excel.Range)
    End Function

    ''' <summary>
    ''' True when a cell holds neither a value nor a formula.
    ''' </summary>
    Private Shared Function IsEmptyCell(cell As Excel.Range) As Boolean
        Dim f As Object = cell.Formula
        Return f Is Nothing OrElse CStr(f) = ""
    End Function

    ''' <summary>
    ''' True when a single cell holds a formula.
    ''' </summary>
    Private Shared Function IsFormulaCell(cell As Excel.Range) As Boolean
        ' Formula also gives the text of a constant, so a text starting with = is told apart by
        ' HasFormula.
        Dim has As Object = cell.HasFormula
        Return has IsNot Nothing AndAlso TypeOf has Is Boolean AndAlso CBool(has)
    End Function

    ''' <summary>
    ''' A colour of the settings as Excel stores colours (red + green * 256 + blue * 65536).
    ''' </summary>
    Private Shared Function XlColor(c As System.Drawing.Color) As Integer
        Return RGB(c.R, c.G, c.B)
    End Function

    ''' <summary>
    ''' The first count items of a settings list, count kept between 1 and the list length. The
    ''' counters of the settings say how many of the user-defined entries a cycle uses.
    ''' </summary>
    Private Shared Function Active(Of T)(items As T(), count As Object) As List(Of T)
        Dim n As Integer = 0
        Try
            n = CInt(count)
        Catch
            n = items.Length
        End Try
        n = Math.Max(1, Math.Min(n, items.Length))
        Return items.Take(n).ToList()
    End Function

    ''' <summary>
    ''' The 1-based position of the next step of a cycle of count steps, after the step at
    ''' current (1-based; 0 when the present state is none of the steps, which starts the cycle
    ''' at its first step).
    ''' </summary>
    Private Shared Function NextStep(current As Integer, count As Integer) As Integer
        If current < 1 OrElse current >= count Then Return 1
        Return current + 1
    End Function

    ''' <summary>
    ''' The 1-based position of a number in a list, with a small tolerance for the rounding Excel
    ''' applies to sizes; 0 when it is not in the list.
    ''' </summary>
    Private Shared Function IndexOfNumber(items As IList(Of Double), value As Object) As Integer
        If value Is Nothing OrElse Not IsNumeric(value) Then Return 0
        Dim v As Double = CDbl(value)
        For i As Integer = 0 To items.Count - 1
            If Math.Abs(items(i) - v) < 0.01 Then Return i + 1
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Asks a Yes/No question with the add-in's title; True for Yes.
    ''' </summary>
    Private Shared Function AskYesNo(question As String) As Boolean
        Return MsgBox(question, MsgBoxStyle.YesNo + MsgBoxStyle.Question, VELBENO_Language.MsgBoxTITLE) = MsgBoxResult.Yes
    End Function

    ''' <summary>
    ''' The sheets selected in the active window (the active sheet alone when one is selected).
    ''' </summary>
    Private Shared Function SelectedSheets() As List(Of Object)
        Dim result As New List(Of Object)
        Dim sheets As Excel.Sheets = XlApp().ActiveWindow.SelectedSheets
        If sheets IsNot Nothing Then
            For i As Integer = 1 To sheets.Count
                result.Add(sheets.Item(i))
            Next
        End If
        If result.Count = 0 AndAlso XlApp().ActiveSheet IsNot Nothing Then result.Add(XlApp().ActiveSheet)
        Return result
    End Function

    ''' <summary>
    ''' Every sheet of the active workbook, in tab order.
    ''' </summary>
    Private Shared Function AllSheets() As List(Of Object)
        Dim result As New List(Of Object)
        Dim sheets As Excel.Sheets = XlApp().ActiveWorkbook.Sheets
        For i As Integer = 1 To sheets.Count
            result.Add(sheets.Item(i))
        Next
        Return result
    End Function

    ''' <summary>
    ''' Worksheets only (chart sheets have no cells, notes or print areas of cells).
    ''' </summary>
    Private Shared Function WorksheetsOf(sheets As List(Of Object)) As List(Of Excel.Worksheet)
        Return sheets.OfType(Of Excel.Worksheet)().ToList()
    End Function

#End Region

#Region "WSHEETS"
    ''' <summary>
    ''' Sheet navigation, movement and visibility in the active workbook. Navigation skips hidden
    ''' sheets, as the sheet tabs do.
    ''' </summary>
    Public Class WSHEETS

        ''' <summary>
        ''' The 0-based position of the active sheet among the workbook's sheets, -1 if none.
        ''' </summary>
        Private Shared Function ActiveIndex(sheets As List(Of Object)) As Integer
            Dim active As Object = XlApp().ActiveSheet
            For i As Integer = 0 To sheets.Count - 1
                If sheets(i) Is active Then Return i
            Next
            Return -1
        End Function

        Private Shared Function IsVisible(sheet As Object) As Boolean
            Return CInt(sheet.Visible) = xlSheetVisible
        End Function

        ''' <summary>
        ''' Activates the visible sheet found first when walking from start in direction step.
        ''' </summary>
        Private Shared Sub ActivateFrom(start As Integer, stepBy As Integer)
            Dim sheets As List(Of Object) = AllSheets()
            Dim i As Integer = start
            While i >= 0 AndAlso i < sheets.Count
                If IsVisible(sheets(i)) Then
                    sheets(i).Activate()
                    Exit Sub
                End If
                i += stepBy
            End While
        End Sub

        Public Shared Sub First_Select()
            Try
                ActivateFrom(0, 1)
            Catch ex As Exception
                Log.Error(ex, "Error while selecting the first sheet")
            End Try
        End Sub

        Public Shared Sub Last_Select()
            Try
                ActivateFrom(AllSheets().Count - 1, -1)
            Catch ex As Exception
                Log.Error(ex, "Error while selecting the last sheet")
            End Try
        End Sub

        ''' <summary>
        ''' Activates the next visible sheet; on the last one nothing changes, as with Ctrl+PgDn.
        ''' </summary>
        Public Shared Sub Next_Select()
            Try
                ActivateFrom(ActiveIndex(AllSheets()) + 1, 1)
            Catch ex As Exception
                Log.Error(ex, "Error while selecting the next sheet")
            End Try
        End Sub

        Public Shared Sub Previous_Select()
            Try
                Dim i As Integer = ActiveIndex(AllSheets())
                If i > 0 Then ActivateFrom(i - 1, -1)
            Catch ex As Exception
                Log.Error(ex, "Error while selecting the previous sheet")
            End Try
        End Sub

        ''' <summary>
        ''' Shows a small menu of the visible sheets at the mouse pointer; the sheet chosen is
        ''' activated. The active sheet is shown checked.
        ''' </summary>
        Public Shared Sub Activate_Selected()
            Try
                Dim menu As New System.Windows.Forms.ContextMenuStrip()
                Dim active As Object = XlApp().ActiveSheet
                For Each sheet As Object In AllSheets()
                    If Not IsVisible(sheet) Then Continue For
                    Dim target As Object = sheet
                    Dim item As New System.Windows.Forms.ToolStripMenuItem(CStr(sheet.Name))
                    item.Checked = sheet Is active
                    AddHandler item.Click, Sub(s, e)
                                               Try
                                                   target.Activate()
                                               Catch ex As Exception
                                                   Log.Error(ex, "Error while activating the chosen sheet")
                                               End Try
                                           End Sub
                    menu.Items.Add(item)
                Next
                ' The menu disposes of itself once closed, whether a sheet was chosen or not.
                AddHandler menu.Closed, Sub(s, e) menu.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf menu.Dispose))
                menu.Show(System.Windows.Forms.Cursor.Position)
            Catch ex As Exception
                Log.Error(ex, "Error while showing the sheet chooser")
            End Try
        End Sub

        ''' <summary>
        ''' Moves the active sheet one place to the right (after the next sheet).
        ''' </summary>
        Public Shared Sub Move_Forward()
            Try
                Dim sheets As List(Of Object) = AllSheets()
                Dim i As Integer = ActiveIndex(sheets)
                If i < 0 OrElse i >= sheets.Count - 1 Then Exit Sub
                Dim sheet As Object = sheets(i)
                sheet.Move(After:=sheets(i + 1))
                sheet.Activate()
            Catch ex As Exception
                Log.Error(ex, "Error while moving the sheet forward")
            End Try
        End Sub

        ''' <summary>
        ''' Moves the active sheet one place to the left (before the previous sheet).
        ''' </summary>
        Public Shared Sub Move_Backward()
            Try
                Dim sheets As List(Of Object) = AllSheets()
                Dim i As Integer = ActiveIndex(sheets)
                If i < 1 Then Exit Sub
                Dim sheet As Object = sheets(i)
                sheet.Move(Before:=sheets(i - 1))
                sheet.Activate()
            Catch ex As Exception
                Log.Error(ex, "Error while moving the sheet backward")
            End Try
        End Sub

        ''' <summary>
        ''' Makes every hidden and very hidden sheet visible.
        ''' </summary>
        Public Shared Sub Show_All()
            Try
                For Each sheet As Object In AllSheets()
                    If Not IsVisible(sheet) Then sheet.Visible = xlSheetVisible
                Next
            Catch ex As Exception
                Log.Error(ex, "Error while showing all sheets")
            End Try
        End Sub

        ''' <summary>
        ''' Gives the selected sheets the state given. A workbook keeps at least one visible sheet,
        ''' so the last visible one stays; when the active sheet goes, a visible one is activated.
        ''' </summary>
        Private Shared Sub HideSelected(state As Integer)
            Dim all As List(Of Object) = AllSheets()
            Dim selected As List(Of Object) = SelectedSheets()
            Dim remaining As List(Of Object) = all.Where(Function(s) IsVisible(s) AndAlso Not selected.Contains(s)).ToList()
            If remaining.Count = 0 Then
                ' Every visible sheet is selected: the first of them stays visible.
                remaining.Add(selected.First(Function(s) IsVisible(s)))
            End If
            If Not remaining.Contains(XlApp().ActiveSheet) Then remaining(0).Activate()
            For Each sheet As Object In selected
                If Not remaining.Contains(sheet) Then sheet.Visible = state
            Next
        End Sub

        Public Shared Sub Hide_All_Selected()
            Try
                HideSelected(xlSheetHidden)
            Catch ex As Exception
                Log.Error(ex, "Error while hiding the selected sheets")
            End Try
        End Sub

        Public Shared Sub VeryHide_All_Selected()
            Try
                HideSelected(xlSheetVeryHidden)
            Catch ex As Exception
                Log.Error(ex, "Error while very hiding the selected sheets")
            End Try
        End Sub

        ''' <summary>
        ''' Turns every very hidden sheet into a hidden one, so it can be shown again from the
        ''' sheet tabs.
        ''' </summary>
        Public Shared Sub Hide_All_VeryHidden()
            Try
                For Each sheet As Object In AllSheets()
                    If CInt(sheet.Visible) = xlSheetVeryHidden Then sheet.Visible = xlSheetHidden
                Next
            Catch ex As Exception
                Log.Error(ex, "Error while hiding the very hidden sheets")
            End Try
        End Sub

        ''' <summary>
        ''' Turns every hidden sheet into a very hidden one.
        ''' </summary>
        Public Shared Sub VeryHide_All_Hidden()
            Try
                For Each sheet As Object In AllSheets()
                    If CInt(sheet.Visible) = xlSheetHidden Then sheet.Visible = xlSheetVeryHidden
                Next
            Catch ex As Exception
                Log.Error(ex, "Error while very hiding the hidden sheets")
            End Try
        End Sub

    End Class
#End Region

#Region "Rows and columns"
    ''' <summary>
    ''' The row and column commands are the same commands along two directions. Lines does the
    ''' work for both; ROW and COLUMN pass their direction.
    ''' </summary>
    Private Class Lines

        ''' <summary>
        ''' The sheet row (or column) i as a whole-line range.
        ''' </summary>
        Private Shared Function Line(ws As Excel.Worksheet, first As Integer, last As Integer, isRow As Boolean) As Excel.Range
            If isRow Then
                Return ws.Range(ws.Cells.Item(first, 1), ws.Cells.Item(last, 1)).EntireRow
            End If
            Return ws.Range(ws.Cells.Item(1, first), ws.Cells.Item(1, last)).EntireColumn
        End Function

        ''' <summary>
        ''' The whole rows (or columns) a range covers.
        ''' </summary>
        Private Shared Function Entire(rng As Excel.Range, isRow As Boolean) As Excel.Range
            Return If(isRow, rng.EntireRow, rng.EntireColumn)
        End Function

        ''' <summary>
        ''' The distinct sheet row (or column) numbers a range covers, ascending.
        ''' </summary>
        Private Shared Function Numbers(rng As Excel.Range, isRow As Boolean) As List(Of Integer)
            Dim result As New SortedSet(Of Integer)
            For Each area As Excel.Range In AreasOf(rng)
                Dim first As Integer = If(isRow, area.Row, area.Column)
                Dim count As Integer = If(isRow, area.Rows.Count, area.Columns.Count)
                For i As Integer = first To first + count - 1
                    result.Add(i)
                Next
            Next
            Return result.ToList()
        End Function

        ''' <summary>
        ''' The row (or column) numbers of the used range of a sheet.
        ''' </summary>
        Private Shared Function UsedNumbers(ws As Excel.Worksheet, isRow As Boolean) As List(Of Integer)
            Dim used As Integer() = UsedBounds(ws)
            If used Is Nothing Then Return New List(Of Integer)
            Dim first As Integer = If(isRow, used(0), used(1))
            Dim last As Integer = If(isRow, used(2), used(3))
            Return Enumerable.Range(first, last - first + 1).ToList()
        End Function

        ''' <summary>
        ''' The row (or column) numbers a command works on: those of the selection, kept to the
        ''' used range when whole rows or columns are selected.
        ''' </summary>
        Private Shared Function Scope(rng As Excel.Range, isRow As Boolean, wholeSheetWhenSingle As Boolean) As List(Of Integer)
            Dim ws As Excel.Worksheet = rng.Worksheet
            Dim used As List(Of Integer) = UsedNumbers(ws, isRow)
            Dim selected As List(Of Integer) = Numbers(rng, isRow)
            If wholeSheetWhenSingle AndAlso selected.Count <= 1 Then Return used
            If used.Count = 0 Then Return selected
            Dim last As Integer = Math.Max(used.Last(), selected.First())
            Return selected.Where(Function(n) n <= last).ToList()
        End Function

        ''' <summary>
        ''' Runs of consecutive numbers, e.g. {3,4,5,9} gives {{3,5},{9,9}} as (first, last).
        ''' </summary>
        Private Shared Function Runs(numbers As IEnumerable(Of Integer)) As List(Of Integer())
            Dim result As New List(Of Integer())
            For Each n As Integer In numbers.Distinct().OrderBy(Function(x) x)
                If result.Count > 0 AndAlso result.Last()(1) = n - 1 Then
                    result.Last()(1) = n
                Else
                    result.Add({n, n})
                End If
            Next
            Return result
        End Function

        Private Shared Function OutlineLevel(ws As Excel.Worksheet, n As Integer, isRow As Boolean) As Integer
            Dim oneLine As Object = Line(ws, n, n, isRow)
            Return CInt(oneLine.OutlineLevel)
        End Function

        Private Shared Function IsHidden(ws As Excel.Worksheet, n As Integer, isRow As Boolean) As Boolean
            Return CBool(Line(ws, n, n, isRow).Hidden)
        End Function

        ''' <summary>
        ''' Inserts as many rows (columns) as are selected, above (left of) the selection; the
        ''' selection moves with its cells.
        ''' </summary>
        Public Shared Sub Insert(isRow As Boolean)
            Dim rng As Excel.Range = SelectedRange()
            If rng Is Nothing Then Exit Sub
            Dim ws As Excel.Worksheet = rng.Worksheet
            ' From the last block to the first, so the numbers of the blocks still to do hold.
            For Each run As Integer() In Runs(Numbers(rng, isRow)).AsEnumerable().Reverse()
                Line(ws, run(0), run(1), isRow).Insert(Shift:=If(isRow, xlShiftDown, xlShiftToRight))
            Next
        End Sub

        ''' <summary>
        ''' Deletes whole lines, from the last block to the first.
        ''' </summary>
        Private Shared Sub DeleteNumbers(ws As Excel.Worksheet, numbers As IEnumerable(Of Integer), isRow As Boolean)
            For Each run As Integer() In Runs(numbers).AsEnumerable().Reverse()
                Line(ws, run(0), run(1), isRow).Delete()
            Next
        End Sub

        Public Shared Sub Delete(isRow As Boolean)
            Dim rng As Excel.Range = SelectedRange()
            If rng Is Nothing Then Exit Sub
            DeleteNumbers(rng.Worksheet, Numbers(rng, isRow), isRow)
        End Sub

        ''' <summary>
        ''' Deletes the rows (columns) of the selection that hold nothing across the used range;
        ''' with a single cell selected, those of the whole used range.
        ''' </summary>
        Public Shared Sub DeleteBlank(isRow As Boolean)
            Dim rng As Excel.Range = SelectedRange()
            If rng Is Nothing Then Exit Sub
            Dim ws As Excel.Worksheet = rng.Worksheet
            Dim used As Integer() = UsedBounds(ws)
            If used Is Nothing Then Exit Sub
            Dim scopeNumbers As List(Of Integer) = If(rng.CountLarge = 1, UsedNumbers(ws, isRow), Scope(rng, isRow, False))
            Dim blank As New List(Of Integer)
            For Each n As Integer In scopeNumbers
                Dim empty As Boolean = True
                Dim crossFirst As Integer = If(isRow, used(1), used(0))
                Dim crossLast As Integer = If(isRow, used(3), used(2))
                For k As Integer = crossFirst To crossLast
                    Dim cell As Excel.Range = CType(If(isRow, ws.Cells.Item(n, k), ws.Cells.Item(k, n)), Excel.Range)
                    If Not IsEmptyCell(cell) Then
                        empty = False
                        Exit For
                    End If
                Next
                If empty Then blank.Add(n)
            Next
            Log.Info("Blank " & If(isRow, "rows", "columns") & " deleted: " & blank.Count)
            DeleteNumbers(ws, blank, isRow)
        End Sub

        ''' <summary>
        ''' Groups the selected rows (columns): one outline level more for each block.
        ''' </summary>
        Public Shared Sub Group(isRow As Boolean)
            Dim rng As Excel.Range = SelectedRange()
            If rng Is Nothing Then Exit Sub
            For Each run As Integer() In Runs(Numbers(rng, isRow))
                Dim block As Object = Line(rng.Worksheet, run(0), run(1), isRow)
                block.Group()
            Next
        End Sub

        ''' <summary>
        ''' Ungroups the selected rows (columns) by one outline level; lines not grouped stay.
        ''' </summary>
        Public Shared Sub UnGroup(isRow As Boolean)
            Dim rng As Excel.Range = SelectedRange()
            If rng Is Nothing Then Exit Sub
            Dim ws As Excel.Worksheet = rng.Worksheet
            Dim grouped As List(Of Integer) = Numbers(rng, isRow).Where(Function(n) OutlineLevel(ws, n, isRow) > 1).ToList()
            For Each run As Integer() In Runs(grouped)
                Dim block As Object = Line(ws, run(0), run(1), isRow)
                block.Ungroup()
            Next
        End Sub

        ''' <summary>
        ''' Shows (expand) or hides (collapse) the grouped lines of the selection; with one line
        ''' selected, those of the whole used range.
        ''' </summary>
        Public Shared Sub ShowGrouped(isRow As Boolean, show As Boolean)
            Dim rng As Excel.Range = SelectedRange()
            If rng Is Nothing Then Exit Sub
            Dim ws As Excel.Worksheet = rng.Worksheet
            Dim grouped As List(Of Integer) = Scope(rng, isRow, True).Where(Function(n) OutlineLevel(ws, n, isRow) > 1).ToList()
            For Each run As Integer() In Runs(grouped)
                Line(ws, run(0), run(1), isRow).Hidden = Not show
            Next
        End Sub

        Public Shared Sub Hide(isRow As Boolean, hidden As Boolean)
            Dim rng As Excel.Range = SelectedRange()
            If rng Is Nothing Then Exit Sub
            For Each area As Excel.Range In AreasOf(rng)
                Entire(area, isRow).Hidden = hidden
            Next
        End Sub

        ''' <summary>
        ''' Hidden lines that are not grouped become grouped and collapsed, so they stay out of view
        ''' but show an outline button. allLines: the whole used range, else the selection.
        ''' </summary>
        Public Shared Sub HiddenToGrouped(isRow As Boolean, allLines As Boolean)
            Dim rng As Excel.Range = SelectedRange()
            If rng Is Nothing Then Exit Sub
            Dim ws As Excel.Worksheet = rng.Worksheet
            Dim numbersToCheck As List(Of Integer) = If(allLines, UsedNumbers(ws, isRow), Scope(rng, isRow, False))
            Dim hidden As List(Of Integer) = numbersToCheck.Where(Function(n) IsHidden(ws, n, isRow) AndAlso OutlineLevel(ws, n, isRow) = 1).ToList()
            For Each run As Integer() In Runs(hidden)
                Dim block As Object = Line(ws, run(0), run(1), isRow)
                block.Hidden = False
                block.Group()
                block.Hidden = True
            Next
        End Sub

        ''' <summary>
        ''' Grouped lines are ungrouped and hidden. allLines: the whole used range, else the
        ''' selection.
        ''' </summary>
        Public Shared Sub GroupedToHidden(isRow As Boolean, allLines As Boolean)
            Dim rng As Excel.Range = SelectedRange()
            If rng Is Nothing Then Exit Sub
            Dim ws As Excel.Worksheet = rng.Worksheet
            Dim numbersToCheck As List(Of Integer) = If(allLines, UsedNumbers(ws, isRow), Scope(rng, isRow, False))
            Dim grouped As List(Of Integer) = numbersToCheck.Where(Function(n) OutlineLevel(ws, n, isRow) > 1).ToList()
            For Each run As Integer() In Runs(grouped)
                Dim block As Object = Line(ws, run(0), run(1), isRow)
                ' Excel has eight outline levels; one Ungroup removes one.
                For level As Integer = 1 To 8
                    If OutlineLevel(ws, run(0), isRow) <= 1 Then Exit For
                    block.Ungroup()
                Next
                block.Hidden = True
            Next
        End Sub

        ''' <summary>
        ''' Sets the selected rows (columns) to the size after the present one in the sizes of the
        ''' settings: row heights in points, column widths in characters.
        ''' </summary>
        Public Shared Sub Size_Cycle(isRow As Boolean)
            Dim rng As Excel.Range = SelectedRange()
            If rng Is Nothing Then Exit Sub
            Dim sizes As List(Of Double)
            If isRow Then
                sizes = Active({My.Settings.ToolsOthersRowSize1, My.Settings.ToolsOthersRowSize2, My.Settings.ToolsOthersRowSize3, My.Settings.ToolsOthersRowSize4, My.Settings.ToolsOthersRowSize5}, My.Settings.ToolsOthersRowSizeCounter)
            Else
                sizes = Active({My.Settings.ToolsOthersColSize1, My.Settings.ToolsOthersColSize2, My.Settings.ToolsOthersColSize3, My.Settings.ToolsOthersColSize4, My.Settings.ToolsOthersColSize5}, My.Settings.ToolsOthersColSizeCounter)
            End If
            Dim first As Object = Entire(FirstCell(rng), isRow)
            Dim current As Object = If(isRow, first.RowHeight, first.ColumnWidth)
            Dim size As Double = sizes(NextStep(IndexOfNumber(sizes, current), sizes.Count) - 1)
            For Each area As Excel.Range In AreasOf(rng)
                Dim lines As Object = Entire(area, isRow)
                If isRow Then
                    lines.RowHeight = size
                Else
                    lines.ColumnWidth = size
                End If
            Next
        End Sub

        Public Shared Sub Autofit(isRow As Boolean)
            Dim rng As Excel.Range = SelectedRange()
            If rng Is Nothing Then Exit Sub
            For Each area As Excel.Range In AreasOf(rng)
                Dim lines As Object = Entire(area, isRow)
                lines.AutoFit()
            Next
        End Sub

    End Class

    ''' <summary>
    ''' Runs a row or column command with the screen frozen and its errors logged.
    ''' </summary>
    Private Shared Sub RunLines(action As Action, what As String)
        Dim app As Excel._Application = XlApp()
        Try
            app.ScreenUpdating = False
            action()
        Catch ex As Exception
            Log.Error(ex, "Error while running " & what)
        Finally
            Try
                app.ScreenUpdating = True
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Row commands of the Structure group: insert, delete, grouping, visibility and size.
    ''' </summary>
    Public Class ROW
        Public Shared Sub Insert()
            RunLines(Sub() Lines.Insert(True), "row insert")
        End Sub
        Public Shared Sub Delete()
            RunLines(Sub() Lines.Delete(True), "row delete")
        End Sub
        Public Shared Sub DeleteBlank()
            RunLines(Sub() Lines.DeleteBlank(True), "row delete blank")
        End Sub
        Public Shared Sub Group()
            RunLines(Sub() Lines.Group(True), "row group")
        End Sub
        Public Shared Sub UnGroup()
            RunLines(Sub() Lines.UnGroup(True), "row ungroup")
        End Sub
        Public Shared Sub Expand_All()
            RunLines(Sub() Lines.ShowGrouped(True, True), "row expand")
        End Sub
        Public Shared Sub Collapse_All()
            RunLines(Sub() Lines.ShowGrouped(True, False), "row collapse")
        End Sub
        Public Shared Sub Hide()
            RunLines(Sub() Lines.Hide(True, True), "row hide")
        End Sub
        Public Shared Sub UnHide()
            RunLines(Sub() Lines.Hide(True, False), "row unhide")
        End Sub
        Public Shared Sub Replace_Hidden_With_Grouped_All()
            RunLines(Sub() Lines.HiddenToGrouped(True, True), "row replace hidden with grouped (all)")
        End Sub
        Public Shared Sub Replace_Hidden_With_Grouped_Selected()
            RunLines(Sub() Lines.HiddenToGrouped(True, False), "row replace hidden with grouped (selected)")
        End Sub
        Public Shared Sub Replace_Grouped_With_Hidden_All()
            RunLines(Sub() Lines.GroupedToHidden(True, True), "row replace grouped with hidden (all)")
        End Sub
        Public Shared Sub Replace_Grouped_With_Hidden_Selected()
            RunLines(Sub() Lines.GroupedToHidden(True, False), "row replace grouped with hidden (selected)")
        End Sub
        Public Shared Sub Height_Cycle()
            RunLines(Sub() Lines.Size_Cycle(True), "row height cycle")
        End Sub
        Public Shared Sub Autofit()
            RunLines(Sub() Lines.Autofit(True), "row autofit")
        End Sub
    End Class

    ''' <summary>
    ''' Column commands of the Structure group, the counterparts of the ROW commands.
    ''' </summary>
    Public Class COLUMN
        Public Shared Sub Insert()
            RunLines(Sub() Lines.Insert(False), "column insert")
        End Sub
        Public Shared Sub Delete()
            RunLines(Sub() Lines.Delete(False), "column delete")
        End Sub
        Public Shared Sub DeleteBlank()
            RunLines(Sub() Lines.DeleteBlank(False), "column delete blank")
        End Sub
        Public Shared Sub Group()
            RunLines(Sub() Lines.Group(False), "column group")
        End Sub
        Public Shared Sub UnGroup()
            RunLines(Sub() Lines.UnGroup(False), "column ungroup")
        End Sub
        Public Shared Sub Expand_All()
            RunLines(Sub() Lines.ShowGrouped(False, True), "column expand")
        End Sub
        Public Shared Sub Collapse_All()
            RunLines(Sub() Lines.ShowGrouped(False, False), "column collapse")
        End Sub
        Public Shared Sub Hide()
            RunLines(Sub() Lines.Hide(False, True), "column hide")
        End Sub
        Public Shared Sub UnHide()
            RunLines(Sub() Lines.Hide(False, False), "column unhide")
        End Sub
        Public Shared Sub Replace_Hidden_With_Grouped_All()
            RunLines(Sub() Lines.HiddenToGrouped(False, True), "column replace hidden with grouped (all)")
        End Sub
        Public Shared Sub Replace_Hidden_With_Grouped_Selected()
            RunLines(Sub() Lines.HiddenToGrouped(False, False), "column replace hidden with grouped (selected)")
        End Sub
        Public Shared Sub Replace_Grouped_With_Hidden_All()
            RunLines(Sub() Lines.GroupedToHidden(False, True), "column replace grouped with hidden (all)")
        End Sub
        Public Shared Sub Replace_Grouped_With_Hidden_Selected()
            RunLines(Sub() Lines.GroupedToHidden(False, False), "column replace grouped with hidden (selected)")
        End Sub
        Public Shared Sub Width_Cycle()
            RunLines(Sub() Lines.Size_Cycle(False), "column width cycle")
        End Sub
        Public Shared Sub Autofit()
            RunLines(Sub() Lines.Autofit(False), "column autofit")
        End Sub
    End Class
#End Region

End Class
