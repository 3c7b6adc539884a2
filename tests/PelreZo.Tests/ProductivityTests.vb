Imports System.Reflection
Imports ObroVik.MSO
Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' The Structure, Formatting and Productivity commands (VELBENO_Productivity) through
''' their ribbon buttons, on the stand-in Excel the add-in is connected to as OfficeHost connects it.
''' The licence stand-in refuses, so each test starts behind the check: it sets isWorking and turns
''' on the ribbon, as EnableFeatures does after a licence passed.
''' </summary>
Public Class ProductivityTests

    Private NotInheritable Class Host
        Implements IDisposable

        Public ReadOnly Xl As New Excel.Application()
        Public ReadOnly Addin As New AddinModule()
        Public ReadOnly Book As Excel.Workbook
        Public ReadOnly Sheet As Excel.Worksheet
        ''' <summary>
        ''' The UI thread context is created with the host and released in Dispose, so it spans the
        ''' test's Using block.
        ''' </summary>
        Private ReadOnly ui As New UiThreadContext()

        Public Sub New()
            ' It is set True first, so the loop below can tell when the refusal has switched it
            ' off.
            AddinModule.isWorking = True
            Addin.ConnectToHost(Xl, ADXOfficeHostApp.ohaExcel)
            Addin.RibbonBeforeCreate("Microsoft.Excel.Workbook")
            ' The startup licence check refuses (with a message, closed here, which RibbonLoaded shows
            ' when the check ends first); its result is let through first, so that it can't switch the
            ' add-in off in the middle of a test.
            Using closer As New ModalCloser()
                ' Both calls run inside the ModalCloser, so a refusal message shown by either one
                ' is closed rather than left blocking the test.
                Addin.RibbonLoaded()
                Addin.StartupComplete()
                Dim watch = Diagnostics.Stopwatch.StartNew()
                ' Pumps messages for at most 30 s, until the check's result has cleared isWorking.
                While AddinModule.isWorking AndAlso watch.Elapsed.TotalSeconds < 30
                    System.Windows.Forms.Application.DoEvents()
                    Threading.Thread.Sleep(10)
                End While
            End Using
            ' The test fails here if the check never applied its result, rather than running
            ' commands in an unknown state.
            Assert.False(AddinModule.isWorking, "the startup licence check never ended")
            ' It is turned back on after the refusal, as EnableFeatures does after a licence
            ' passes.
            AddinModule.isWorking = True
            ' Walks every ribbon container among the module's components, not only tabs, so
            ' controls disabled at any depth are turned on.
            For Each root In Addin.GetContainer().Components.OfType(Of ADXRibbonContainerControl)()
                EnableAll(root)
            Next
            Book = Xl.Workbooks.Add()
            Sheet = CType(Book.Sheets(1), Excel.Worksheet)
        End Sub

        ''' <summary>
        ''' Recursive: it enables the container and each child, and descends into any child that is
        ''' itself a container, e.g. tab -&gt; group -&gt; button.
        ''' </summary>
        Private Shared Sub EnableAll(container As ADXRibbonContainerControl)
            container.Enabled = True
            For Each c As ADXRibbonControl In container.Controls
                c.Enabled = True
                If TypeOf c Is ADXRibbonContainerControl Then EnableAll(CType(c, ADXRibbonContainerControl))
            Next
        End Sub

        ''' <summary>Clicks the ribbon button held in AddinModule's field of that name.</summary>
        Public Sub Click(button As String)
            ' The property may be public or not, hence both flags. A name with no matching
            ' property gives Nothing, and GetValue on it then throws.
            Dim p = GetType(AddinModule).GetProperty(button, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            Dim control = CType(p.GetValue(Addin), ADXRibbonControl)
            ' ClickControl returns False for an unknown or disabled control or a control in a
            ' disabled group. The button name becomes the assertion message.
            Assert.True(Addin.ClickControl(control.Id), button)
        End Sub

        Public Function Cell(address As String) As Excel.Range
            ' Addresses are resolved on the workbook's first sheet, whichever sheet is active.
            Return Sheet.Range(address)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ui.Dispose()
        End Sub
    End Class

    Private Shared Function Names(book As Excel.Workbook) As String()
        ' Sheet names in tab order, indexed from 1 as Excel's Sheets collection is.
        Return Enumerable.Range(1, book.Sheets.Count).Select(Function(i) CStr(CType(book.Sheets(i), Excel.Worksheet).Name)).ToArray()
    End Function

    <Fact>
    Public Sub SheetsNavigateMoveAndChangeVisibility()
        Using h As New Host()
            ' Two sheets added after the first give Sheet1, Sheet2, Sheet3; activating Sheet1
            ' fixes the starting point.
            h.Book.Sheets.Add(After:=h.Book.Sheets(1))
            h.Book.Sheets.Add(After:=h.Book.Sheets(2))
            h.Sheet.Activate()
            Dim active = Function() CStr(CType(h.Xl.ActiveSheet, Excel.Worksheet).Name)

            ' Last, Previous, First and Next walk Sheet3, Sheet2, Sheet1, Sheet2.
            h.Click("AdxRBtnSheetsLast")
            Assert.Equal("Sheet3", active())
            h.Click("AdxRBtnSheetsPrevious")
            Assert.Equal("Sheet2", active())
            h.Click("AdxRBtnSheetsFirst")
            Assert.Equal("Sheet1", active())
            h.Click("AdxRBtnSheetsNext")
            Assert.Equal("Sheet2", active())

            ' With Sheet2 active, moving forward puts it after Sheet3; moving backward restores
            ' the order.
            h.Click("AdxRBtnSheetsMoveForward")
            Assert.Equal({"Sheet1", "Sheet3", "Sheet2"}, Names(h.Book))
            h.Click("AdxRBtnSheetsMoveBackward")
            Assert.Equal({"Sheet1", "Sheet2", "Sheet3"}, Names(h.Book))

            ' The sheet is taken by position before hiding, so the same worksheet object is
            ' checked through every visibility change.
            Dim second = CType(h.Book.Sheets(2), Excel.Worksheet)
            h.Click("AdxRBtnSheetsHide")
            ' Visible reads xlSheetHidden (0) after Hide, xlSheetVeryHidden (2) and then 0 again
            ' after the two swaps, and xlSheetVisible (-1) after Unhide. Hiding also moves the
            ' active sheet off Sheet2.
            Assert.Equal(0, CInt(second.Visible))
            Assert.NotEqual("Sheet2", active())
            h.Click("AdxRBtnSheetsVeryHideHidden")
            Assert.Equal(2, CInt(second.Visible))
            h.Click("AdxRBtnSheetsHideVeryHidden")
            Assert.Equal(0, CInt(second.Visible))
            h.Click("AdxRBtnSheetsUnhide")
            Assert.Equal(-1, CInt(second.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub RowsInsertDeleteGroupHideAndCycleHeight()
        Using h As New Host()
            For Each a In {"A1", "A2", "A4", "A5"}
                h.Cell(a).Value = a
            Next
            h.Cell("A2").Select()
            ' Inserting at row 2 pushes A2's value down into A3 and leaves row 2 empty; the delete
            ' click removes that empty row again.
            h.Click("AdxRBtnRowInsert")
            Assert.Equal("A2", h.Cell("A3").Value)
            Assert.Null(h.Cell("A2").Value)
            h.Click("AdxRBtnRowDelete")
            Assert.Equal("A2", h.Cell("A2").Value)

            ' One cell selected: the blank rows of the whole used range go (here row 3).
            h.Cell("A1").Select()
            h.Click("AdxRBtnRowDeleteBlank")
            ' Reads the first four rows of column A. Row 3 is gone, so A4 and A5 have moved up
            ' into rows 3 and 4.
            Assert.Equal({"A1", "A2", "A4", "A5"}, Enumerable.Range(1, 4).Select(Function(r) CStr(h.Sheet.Cells(r, 1).Value)).ToArray())
            ' The whole sheet selected (Ctrl+A): the blank rows within the used range go.
            h.Cell("A7").Value = "A7"
            h.Sheet.Cells.Select()
            h.Click("AdxRBtnRowDeleteBlank")
            ' Before this pass the rows hold A1, A2, A4, A5, blank, blank, A7. Rows 5 and 6 go, so
            ' A7 ends up in row 5.
            Assert.Equal("A7", h.Cell("A5").Value)

            h.Cell("A2:A3").Select()
            ' Grouping rows 2 and 3 puts them at outline level 2. Collapsing from A1 hides row 3,
            ' and expanding shows it again.
            h.Click("AdxRBtnRowGroup")
            Assert.Equal(2, CInt(h.Cell("A2").EntireRow.OutlineLevel))
            h.Cell("A1").Select()
            h.Click("AdxRBtnRowCollapse")
            Assert.True(CBool(h.Cell("A3").EntireRow.Hidden))
            h.Click("AdxRBtnRowExpand")
            Assert.False(CBool(h.Cell("A3").EntireRow.Hidden))

            ' Grouped rows become plain hidden rows at outline level 1. The reverse button turns
            ' hidden rows back into a group at level 2 that is still collapsed.
            h.Click("AdxRBtnRowReplaceGroupedWithHiddenAll")
            Assert.Equal(1, CInt(h.Cell("A2").EntireRow.OutlineLevel))
            Assert.True(CBool(h.Cell("A2").EntireRow.Hidden))
            h.Click("AdxRBtnRowReplaceHiddenWithGroupedAll")
            Assert.Equal(2, CInt(h.Cell("A2").EntireRow.OutlineLevel))
            Assert.True(CBool(h.Cell("A2").EntireRow.Hidden))

            h.Cell("A4").Select()
            ' Hide and Unhide act only on the selected row 4.
            h.Click("AdxRBtnRowHide")
            Assert.True(CBool(h.Cell("A4").EntireRow.Hidden))
            h.Click("AdxRBtnRowUnhide")
            Assert.False(CBool(h.Cell("A4").EntireRow.Hidden))

            ' The height cycle over two steps: 20 -> 30 -> 40 (settings 15, 10, 20, 30, 40).
            h.Cell("A4").EntireRow.RowHeight = 20
            ' 20 is the third setting, so the next two clicks give 30 and 40. The third argument
            ' compares to one decimal place.
            h.Click("AdxRBtnRowHeightCycle")
            Assert.Equal(30.0, CDbl(h.Cell("A4").EntireRow.RowHeight), 1)
            h.Click("AdxRBtnRowHeightCycle")
            Assert.Equal(40.0, CDbl(h.Cell("A4").EntireRow.RowHeight), 1)
        End Using
    End Sub

    <Fact>
    Public Sub ColumnsInsertDeleteGroupHideAndCycleWidth()
        Using h As New Host()
            h.Cell("A1").Value = "a"
            h.Cell("C1").Value = "c"
            h.Cell("A1").Select()
            h.Click("AdxRBtnColumnDeleteBlank")
            ' A single cell selected lets DeleteBlank remove the empty column B, which brings "c"
            ' into B1.
            Assert.Equal("c", h.Cell("B1").Value)
            h.Click("AdxRBtnColumnInsert")
            Assert.Equal("a", h.Cell("B1").Value)
            h.Click("AdxRBtnColumnDelete")
            Assert.Equal("c", h.Cell("B1").Value)

            h.Cell("B1:C1").Select()
            ' Group and Ungroup move B:C between outline levels 2 and 1; hiding is then read from
            ' column C.
            h.Click("AdxRBtnColumnGroup")
            Assert.Equal(2, CInt(h.Cell("B1").EntireColumn.OutlineLevel))
            h.Click("AdxRBtnColumnUngroup")
            Assert.Equal(1, CInt(h.Cell("B1").EntireColumn.OutlineLevel))
            h.Click("AdxRBtnColumnHide")
            Assert.True(CBool(h.Cell("C1").EntireColumn.Hidden))
            h.Click("AdxRBtnColumnUnhide")
            Assert.False(CBool(h.Cell("C1").EntireColumn.Hidden))

            ' The width cycle over two steps, 10 -> 20 -> 30 (settings 8.43, 5, 10, 20, 30): the
            ' button, then its shortcut (41) with a key the user gave it.
            h.Cell("B1").EntireColumn.ColumnWidth = 10
            h.Cell("B1").Select()
            h.Click("AdxRBtnColumnWidthCycle")
            Assert.Equal(20.0, CDbl(h.Cell("B1").EntireColumn.ColumnWidth), 1)
            ' The stored key text and enabled flag of shortcut 41 are saved first and restored in
            ' the Finally, so the user's own settings survive the test.
            Dim settings = AddinSettings()
            Dim keys = settings("AdxShortcut41")
            Dim enabled = settings("AdxShortcutEnabled41")
            Try
                settings("AdxShortcut41") = "Ctrl+Shift+W"
                settings("AdxShortcutEnabled41") = True
                ' ShortcutAssignment re-reads the settings into the module's shortcuts, so it is
                ' called after the change and again after the restore.
                h.Addin.ShortcutAssignment()
                ' The shortcut acts on B1, which is still selected, taking its width from 20 to
                ' 30; the width is checked after the Finally.
                Assert.True(h.Addin.ProcessShortcut("Ctrl+Shift+W"))
            Finally
                settings("AdxShortcut41") = keys
                settings("AdxShortcutEnabled41") = enabled
                h.Addin.ShortcutAssignment()
            End Try
            Assert.Equal(30.0, CDbl(h.Cell("B1").EntireColumn.ColumnWidth), 1)
        End Using
    End Sub

    <Fact>
    Public Sub FillsFontsAndTextCycles()
        Using h As New Host()
            h.Cell("A1").Value = "hello world"
            h.Cell("A1:B3").Select()

            ' Fill cycle: no fill -> first colour (white) -> second (255, 255, 128).
            h.Click("AdxRBtnFillColorCycle")
            ' The cycle colours the whole selection A1:B3, and B2 stands for it.
            Assert.Equal(RGB(255, 255, 255), CInt(h.Cell("B2").Interior.Color))
            h.Click("AdxRBtnFillColorCycle")
            Assert.Equal(RGB(255, 255, 128), CInt(h.Cell("B2").Interior.Color))
            h.Click("AdxRBtnFillNone")
            ' ColorIndex -4142 is xlColorIndexNone: no fill.
            Assert.Equal(-4142, CInt(h.Cell("B2").Interior.ColorIndex))
            h.Click("AdxRBtnFillAlternateRows")
            ' Alternate rows fills every other row of the selection, starting with its first row:
            ' B1 is grey and B2 stays unfilled.
            Assert.Equal(RGB(192, 192, 192), CInt(h.Cell("B1").Interior.Color))
            Assert.Equal(-4142, CInt(h.Cell("B2").Interior.ColorIndex))

            ' Font colours black, red, blue: two steps follow the cycle from wherever it starts.
            Dim colors = {RGB(0, 0, 0), RGB(255, 0, 0), RGB(0, 100, 255)}
            h.Click("AdxRBtnFontColorCycle")
            ' The first click's colour is read rather than assumed. The second click must give the
            ' next colour in the list, wrapping from blue (index 2) back to black through Mod 3.
            Dim first = CInt(h.Cell("A1").Font.Color)
            h.Click("AdxRBtnFontColorCycle")
            Assert.Equal(colors((Array.IndexOf(colors, first) + 1) Mod 3), CInt(h.Cell("A1").Font.Color))
            h.Click("AdxRBtnFontColorDefault")
            Assert.Equal(0, CInt(h.Cell("A1").Font.Color))

            h.Cell("A1").Font.Size = 11
            ' Increase and decrease move by one point, 11 -> 12 -> 11; the size cycle from 11 also
            ' gives 12.
            h.Click("AdxRBtnFontSizeIncrease")
            Assert.Equal(12.0, CDbl(h.Cell("A1").Font.Size))
            h.Click("AdxRBtnFontSizeDecrease")
            Assert.Equal(11.0, CDbl(h.Cell("A1").Font.Size))
            h.Click("AdxRBtnFontSizeCycle")
            Assert.Equal(12.0, CDbl(h.Cell("A1").Font.Size))

            h.Click("AdxRBtnFontUnderlineCycle")
            ' The underline cycle runs through the XlUnderlineStyle values single (2), double
            ' (-4119), single accounting (4), double accounting (5) and none (-4142).
            Assert.Equal(2, CInt(h.Cell("A1").Font.Underline))
            h.Click("AdxRBtnFontUnderlineCycle")
            Assert.Equal(-4119, CInt(h.Cell("A1").Font.Underline))
            h.Click("AdxRBtnFontUnderlineCycle")
            Assert.Equal(4, CInt(h.Cell("A1").Font.Underline))
            h.Click("AdxRBtnFontUnderlineCycle")
            Assert.Equal(5, CInt(h.Cell("A1").Font.Underline))
            h.Click("AdxRBtnFontUnderlineCycle")
            Assert.Equal(-4142, CInt(h.Cell("A1").Font.Underline))

            ' The case cycle gives proper case first, then upper case.
            h.Click("AdxRBtnFontCaseStyleCycle")
            Assert.Equal("Hello World", h.Cell("A1").Value)
            h.Click("AdxRBtnFontCaseStyleCycle")
            Assert.Equal("HELLO WORLD", h.Cell("A1").Value)

            h.Click("AdxRBtnFontWrapText")
            ' Wrap toggles on and then off across the selection; B3 is its last cell.
            Assert.True(CBool(h.Cell("B3").WrapText))
            h.Click("AdxRBtnFontWrapText")
            Assert.False(CBool(h.Cell("B3").WrapText))
        End Using
    End Sub

    <Fact>
    Public Sub BordersAlignmentsAndIndents()
        Using h As New Host()
            h.Cell("B2:C3").Select()
            ' Reads borders on the whole B2:C3 range. The Integer index lets the XlBordersIndex
            ' values be passed straight through.
            Dim edge = Function(index As Integer) h.Cell("B2:C3").Borders(CType(index, Excel.XlBordersIndex))

            ' Top border: none -> thin (type 6) -> hairline (type 1); around then goes on to medium.
            h.Click("AdxRBtnBorderTop")
            ' LineStyle 1 is xlContinuous; Weight 2 is xlThin, and weight 1 after the second click
            ' is xlHairline.
            Assert.Equal({1, 2}, {CInt(edge(Excel.XlBordersIndex.xlEdgeTop).LineStyle), CInt(edge(Excel.XlBordersIndex.xlEdgeTop).Weight)})
            h.Click("AdxRBtnBorderTop")
            Assert.Equal({1, 1}, {CInt(edge(Excel.XlBordersIndex.xlEdgeTop).LineStyle), CInt(edge(Excel.XlBordersIndex.xlEdgeTop).Weight)})
            ' The top button touches only the top edge; the bottom edge is still xlLineStyleNone
            ' (-4142).
            Assert.Equal(-4142, CInt(edge(Excel.XlBordersIndex.xlEdgeBottom).LineStyle))
            h.Click("AdxRBtnBorderAround")
            ' Around sets every edge to xlMedium (-4138).
            Assert.Equal(-4138, CInt(edge(Excel.XlBordersIndex.xlEdgeBottom).Weight))
            Assert.Equal(-4138, CInt(edge(Excel.XlBordersIndex.xlEdgeLeft).Weight))
            ' Top goes on: thick, double (whose weight Excel reads as thick), then no line.
            h.Click("AdxRBtnBorderTop")
            h.Click("AdxRBtnBorderTop")
            ' After the two clicks the top edge reads xlDouble (-4119) with weight 4, xlThick; the
            ' next click removes it.
            Assert.Equal({-4119, 4}, {CInt(edge(Excel.XlBordersIndex.xlEdgeTop).LineStyle), CInt(edge(Excel.XlBordersIndex.xlEdgeTop).Weight)})
            h.Click("AdxRBtnBorderTop")
            Assert.Equal(-4142, CInt(edge(Excel.XlBordersIndex.xlEdgeTop).LineStyle))

            h.Click("AdxRBtnBorderColor")
            Dim colors = {RGB(0, 0, 0), RGB(128, 128, 128), RGB(255, 0, 0), RGB(0, 128, 64)}
            ' Border colours cycle through black, grey, red and green. As with the font, the start
            ' is read, and the next click must give the following entry, through Mod 4.
            Dim firstColor = CInt(edge(Excel.XlBordersIndex.xlEdgeLeft).Color)
            Assert.Contains(firstColor, colors)
            h.Click("AdxRBtnBorderColor")
            Assert.Equal(colors((Array.IndexOf(colors, firstColor) + 1) Mod 4), CInt(edge(Excel.XlBordersIndex.xlEdgeRight).Color))
            h.Click("AdxRBtnBorderColorDef")
            ' The default colour reads 0; Clear then removes every edge.
            Assert.Equal(0, CInt(edge(Excel.XlBordersIndex.xlEdgeRight).Color))
            h.Click("AdxRBtnBorderClear")
            Assert.Equal(-4142, CInt(edge(Excel.XlBordersIndex.xlEdgeTop).LineStyle))

            h.Click("AdxRBtnAlignmentHorizontal")
            ' The horizontal cycle goes xlLeft (-4131) then xlCenter (-4108). The centre button
            ' gives 7, xlCenterAcrossSelection.
            Assert.Equal(-4131, CInt(h.Cell("C3").HorizontalAlignment))
            h.Click("AdxRBtnAlignmentHorizontal")
            Assert.Equal(-4108, CInt(h.Cell("C3").HorizontalAlignment))
            h.Click("AdxRBtnAlignmentCenter")
            Assert.Equal(7, CInt(h.Cell("C3").HorizontalAlignment))
            h.Click("AdxRBtnAlignmentVertical")
            ' The vertical cycle goes xlCenter (-4108) then xlTop (-4160).
            Assert.Equal(-4108, CInt(h.Cell("C3").VerticalAlignment))
            h.Click("AdxRBtnAlignmentVertical")
            Assert.Equal(-4160, CInt(h.Cell("C3").VerticalAlignment))

            h.Click("AdxRBtnIndentationLeft")
            ' Indent left sets left alignment and adds one level per click, 1 then 2. Indent right
            ' switches to xlRight (-4152), and the level then reads 1.
            Assert.Equal({-4131, 1}, {CInt(h.Cell("B2").HorizontalAlignment), CInt(h.Cell("B2").IndentLevel)})
            h.Click("AdxRBtnIndentationLeft")
            Assert.Equal(2, CInt(h.Cell("B2").IndentLevel))
            h.Click("AdxRBtnIndentationRight")
            Assert.Equal({-4152, 1}, {CInt(h.Cell("B2").HorizontalAlignment), CInt(h.Cell("B2").IndentLevel)})
        End Using
    End Sub

    <Fact>
    Public Sub DecimalsAndNumberFormatCycles()
        Using h As New Host()
            h.Cell("A1").Value = 1234.5
            h.Cell("A1").NumberFormat = "#,##0.00;(#,##0.00)"
            h.Cell("A1").Select()
            h.Click("AdxRBtnDecimalsAdd")
            ' A decimal is added to both sections of the format, 2 -> 3 places; two removals leave
            ' 1.
            Assert.Equal("#,##0.000;(#,##0.000)", h.Cell("A1").NumberFormat)
            h.Click("AdxRBtnRemove")
            h.Click("AdxRBtnRemove")
            Assert.Equal("#,##0.0;(#,##0.0)", h.Cell("A1").NumberFormat)
            h.Click("AdxRBtnShiftLeft")
            ' ShiftLeft appends a comma to each section, which shows the value divided by 1000;
            ' ShiftRight takes the comma off again.
            Assert.Equal("#,##0.0,;(#,##0.0,)", h.Cell("A1").NumberFormat)
            h.Click("AdxRBtnShiftRight")
            Assert.Equal("#,##0.0;(#,##0.0)", h.Cell("A1").NumberFormat)

            h.Cell("B1").Value = 2
            h.Cell("B1").Select()
            h.Click("AdxRBtnDecimalsAdd")
            ' From General with the value 2, adding a decimal gives "0.0".
            Assert.Equal("0.0", h.Cell("B1").NumberFormat)

            ' General cycle over two steps from General; the counter keeps the position.
            h.Cell("C1").Value = 3
            h.Cell("C1").Select()
            h.Click("AdxRBtnNFormGeneral")
            ' From General, the first click gives the whole-number thousands format and the second
            ' gives two decimals. The counter held in VELBENO_Language then reads 3.
            Assert.Equal("#,##0;-#,##0", h.Cell("C1").NumberFormat)
            h.Click("AdxRBtnNFormGeneral")
            Assert.Equal("#,##0.00;-#,##0.00", h.Cell("C1").NumberFormat)
            Assert.Equal(3, VELBENO_Language.NumberFormatGeneralCtr)
            h.Click("AdxRBtnNFormPercentage")
            ' Percentage gives "0%" from here.
            Assert.Equal("0%", h.Cell("C1").NumberFormat)
        End Using
    End Sub

    <Fact>
    Public Sub FootnotesInsertCycleHideShowAndDelete()
        Using h As New Host()
            h.Cell("A1").Value = "Sales"
            h.Cell("B1").Value = 100
            h.Cell("A1:B1").Select()
            h.Click("AdxRBtnFootnotesInsert")
            ' Insert appends superscript one (U+00B9) to text and adds it as a quoted literal
            ' suffix to number formats, so B1 keeps the value 100. A second insert turns the mark
            ' into superscript two (U+00B2).
            Assert.Equal("Sales" & ChrW(&HB9), h.Cell("A1").Value)
            Assert.Equal("General""" & ChrW(&HB9) & """", h.Cell("B1").NumberFormat)
            h.Click("AdxRBtnFootnotesInsert")
            Assert.Equal("Sales" & ChrW(&HB2), h.Cell("A1").Value)
            Assert.Equal(100.0, CDbl(h.Cell("B1").Value))

            h.Click("AdxRBtnFootnotesHide")
            ' Hide swaps the superscript for code point U+E0032, and Show restores superscript
            ' two. Delete strips the mark and puts the format back to General.
            Assert.Equal("Sales" & Char.ConvertFromUtf32(&HE0032), h.Cell("A1").Value)
            h.Click("AdxRBtnFootnotesShow")
            Assert.Equal("Sales" & ChrW(&HB2), h.Cell("A1").Value)
            h.Click("AdxRBtnFootnotesDelete")
            Assert.Equal("Sales", h.Cell("A1").Value)
            Assert.Equal("General", h.Cell("B1").NumberFormat)
        End Using
    End Sub

    <Fact>
    Public Sub ViewZoomGridlinesFreezeSplitAndMaximize()
        Using h As New Host()
            Dim win As Object = h.Xl.ActiveWindow
            win.Zoom = 100
            ' Zoom steps by 5: 100 -> 105 -> 100.
            h.Click("AdxRBtnViewZoomIn")
            Assert.Equal(105.0, CDbl(win.Zoom))
            h.Click("AdxRBtnViewZoomOut")
            Assert.Equal(100.0, CDbl(win.Zoom))
            ' Gridlines toggles from the default shown state to hidden.
            h.Click("AdxRBtnViewGridlines")
            Assert.False(CBool(win.DisplayGridlines))

            h.Cell("B2").Select()
            ' Freeze and split each toggle on and then off at the selected B2.
            h.Click("AdxRBtnViewFreezeCycle")
            Assert.True(CBool(win.FreezePanes))
            h.Click("AdxRBtnViewFreezeCycle")
            Assert.False(CBool(win.FreezePanes))
            h.Click("AdxRBtnViewSplitCycle")
            Assert.True(CBool(win.Split))
            h.Click("AdxRBtnViewSplitCycle")
            Assert.False(CBool(win.Split))

            ' Maximize hides the formula bar and the headings; Reset View brings back the formula
            ' bar and the workbook tabs. Xl and win are used as Object, so these properties are
            ' late-bound.
            h.Click("AdxRBtnViewMaximizeView")
            Assert.False(CBool(CType(h.Xl, Object).DisplayFormulaBar))
            Assert.False(CBool(win.DisplayHeadings))
            h.Click("AdxRBtnViewResetView")
            Assert.True(CBool(CType(h.Xl, Object).DisplayFormulaBar))
            Assert.True(CBool(win.DisplayWorkbookTabs))
        End Using
    End Sub

    <Fact>
    Public Sub FormulaEditsAndFastFill()
        Using h As New Host()
            For r = 1 To 3
                ' Column A holds 1, 2, 3, and column B holds =A1*2 to =A3*2.
                h.Sheet.Cells(r, 1).Value = r
                h.Sheet.Cells(r, 2).Formula = "=A" & r & "*2"
            Next

            h.Cell("B1").Select()
            ' WrapError wraps the formula in IFERROR with an empty-string fallback; a second click
            ' leaves a formula that is already wrapped unchanged.
            h.Click("AdxRBtnFormulasWrapError")
            Assert.Equal("=IFERROR(A1*2,"""")", h.Cell("B1").Formula)
            h.Click("AdxRBtnFormulasWrapError")
            Assert.Equal("=IFERROR(A1*2,"""")", h.Cell("B1").Formula)

            h.Cell("B2").Select()
            ' Anchor makes relative references absolute: A2 -> $A$2.
            h.Click("AdxRBtnFormulasAnchor")
            Assert.Equal("=$A$2*2", h.Cell("B2").Formula)

            h.Cell("A1:B3").Select()
            ' FlipSign negates constants (A1: 1 -> -1) and wraps formulas as =-(...). A second
            ' flip unwraps them.
            h.Click("AdxRBtnFormulasFlipSign")
            Assert.Equal(-1.0, CDbl(h.Cell("A1").Value))
            Assert.Equal("=-(A3*2)", h.Cell("B3").Formula)
            h.Click("AdxRBtnFormulasFlipSign")
            Assert.Equal("=A3*2", h.Cell("B3").Formula)

            h.Cell("C1").Value = "  a   b "
            h.Cell("C2").Formula = "= SUM( A1 , A2 )"
            h.Cell("C1:C2").Select()
            ' Clean trims and collapses spaces in text ("  a   b " -> "a b") and removes the
            ' spaces inside formulas.
            h.Click("AdxRBtnFormulasCleanCell")
            Assert.Equal("a b", h.Cell("C1").Value)
            Assert.Equal("=SUM(A1,A2)", h.Cell("C2").Formula)

            ' Replace named ranges, after answering Yes to its question.
            h.Book.Names.Add("Rate", "=Sheet1!$A$2")
            h.Cell("D1").Formula = "=B1*Rate"
            h.Cell("D1").Select()
            ' The YesAnswerer lives only around the click whose question it answers.
            Using yes As New YesAnswerer()
                h.Click("AdxRBtnFormulasUnapplyNames")
            End Using
            Assert.Equal("=B1*Sheet1!$A$2", h.Cell("D1").Formula)

            ' Comment out and back.
            h.Cell("B3").Select()
            ' Commenting stores the formula as its text, so HasFormula is False; a second click
            ' restores the formula.
            h.Click("AdxRBtnFormulasCommentCell")
            Assert.Equal("=A3*2", h.Cell("B3").Value)
            Assert.False(CBool(h.Cell("B3").HasFormula))
            h.Click("AdxRBtnFormulasCommentCell")
            Assert.True(CBool(h.Cell("B3").HasFormula))

            ' Fast fill down from one cell goes as far as the column beside it.
            h.Cell("B2:B3").ClearContents()
            h.Cell("B1").Formula = "=A1*2"
            h.Cell("B1").Select()
            ' With A1:A3 filled beside it, B1's formula is filled down to B3, giving =A3*2, which
            ' is 3*2 = 6.
            h.Click("AdxRBtnFastFillDown")
            Assert.Equal("=A3*2", h.Cell("B3").Formula)
            Assert.Equal(6.0, CDbl(h.Cell("B3").Value))
        End Using
    End Sub

    <Fact>
    Public Sub NotesAndPrintArea()
        Using h As New Host()
            h.Cell("A1").Value = 1
            h.Cell("A1").Select()
            ' NotesAdd creates a comment on A1. ShowAll makes it visible, and HideSel hides the
            ' selected cell's note.
            h.Click("AdxRBtnNotesAdd")
            Dim note As Object = h.Cell("A1").Comment
            Assert.NotNull(note)
            h.Click("AdxRBtnNotesVisibilityShowAll")
            Assert.True(CBool(note.Visible))
            h.Click("AdxRBtnNotesVisibilityHideSel")
            Assert.False(CBool(note.Visible))

            h.Cell("A1:B2").Select()
            ' PrintAreaActive sets the print area to the selection's absolute address; Delete
            ' clears it to an empty string.
            h.Click("AdxRBtnPageSetupPrintAreaActive")
            Dim page As Object = CType(h.Sheet, Object).PageSetup
            Assert.Equal("$A$1:$B$2", CStr(page.PrintArea))
            h.Click("AdxRBtnPageSetupPrintAreaDelete")
            Assert.Equal("", CStr(page.PrintArea))

            ' The whole sheet selected (Ctrl+A): it becomes the print area, and its notes go.
            h.Sheet.Cells.Select()
            h.Click("AdxRBtnPageSetupPrintAreaActive")
            ' With every cell selected, the print area equals the whole sheet's address.
            Assert.Equal(h.Sheet.Cells.Address, CStr(page.PrintArea))
            ' Any message NotesDelete shows is closed by the ModalCloser.
            Using closer As New ModalCloser()
                h.Click("AdxRBtnNotesDelete")
            End Using
            Assert.Null(h.Cell("A1").Comment)
        End Using
    End Sub

    ''' <summary>
    ''' A shape selected instead of cells: the cell commands find no range and change nothing; the
    ''' click still ends normally.
    ''' </summary>
    <Fact>
    Public Sub CellCommandWithAShapeSelectedChangesNothing()
        Using h As New Host()
            h.Cell("A1").Value = 5
            ' Selecting the rectangle makes the selection a shape, not a Range.
            Dim shape = h.Sheet.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, 10, 10, 50, 20)
            shape.Select()
            h.Click("AdxRBtnFillColorCycle")
            h.Click("AdxRBtnFormulasFlipSign")
            ' Neither the fill cycle nor the sign flip touched A1.
            Assert.Equal(-4142, CInt(h.Cell("A1").Interior.ColorIndex))
            Assert.Equal(5.0, CDbl(h.Cell("A1").Value))
            ' After the clicks the selection is still the shape, not cells.
            Assert.NotEqual("Range", TypeName(h.Xl.Selection))
        End Using
    End Sub

    ''' <summary>
    ''' Answers Yes to each message box that opens while it lives, on the box's own thread.
    ''' </summary>
    Private NotInheritable Class YesAnswerer
        Implements IDisposable

        ''' <summary>
        ''' The timer runs Sweep on a thread-pool thread every 200 ms, first after 200 ms, until it
        ''' is disposed.
        ''' </summary>
        Private ReadOnly timer As New Threading.Timer(AddressOf Sweep, Nothing, 200, 200)

        ''' <summary>
        ''' Runs off the UI thread, so it only takes a snapshot of OpenForms and posts the click to
        ''' each form's own thread with BeginInvoke.
        ''' </summary>
        Private Shared Sub Sweep(state As Object)
            Dim forms As System.Windows.Forms.Form()
            Try
                ' The snapshot may fail while forms open or close; a failed tick is skipped and
                ' the next one tries again.
                forms = System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToArray()
            Catch
                Return
            End Try
            ' Only visible forms with a handle are swept, since BeginInvoke needs the handle.
            For Each form In forms.Where(Function(f) f.IsHandleCreated AndAlso f.Visible)
                Dim box = form
                box.BeginInvoke(New System.Windows.Forms.MethodInvoker(
                    Sub()
                        ' The Yes button is found by its DialogResult, or by its text with the
                        ' mnemonic ampersand removed. A form without one is left alone.
                        Dim button = Buttons(box).FirstOrDefault(Function(b) b.DialogResult = System.Windows.Forms.DialogResult.Yes OrElse b.Text.Replace("&", "") = "Yes")
                        If button IsNot Nothing Then button.PerformClick()
                    End Sub))
            Next
        End Sub

        ''' <summary>
        ''' Depth-first over all nested controls, so buttons inside panels are found too.
        ''' </summary>
        Private Shared Iterator Function Buttons(parent As System.Windows.Forms.Control) As IEnumerable(Of System.Windows.Forms.Button)
            For Each c As System.Windows.Forms.Control In parent.Controls
                If TypeOf c Is System.Windows.Forms.Button Then Yield CType(c, System.Windows.Forms.Button)
                For Each b In Buttons(c)
                    Yield b
                Next
            Next
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Disposing the timer stops further sweeps.
            timer.Dispose()
        End Sub
    End Class

End Class
