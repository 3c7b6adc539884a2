' Stand-in for Microsoft.Office.Interop.Excel.Application (_Application, ApplicationClass): an Excel without
' a window. It holds the open workbooks, the active workbook, sheet and chart, the selection, the application
' flags, and raises the application events (WorkbookOpen, SheetSelectionChange, ...) for the host to forward.
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Public Class _Application
        Private ReadOnly m_Workbooks As Workbooks
        Private m_WorksheetFunction As WorksheetFunction
        Private m_ActiveWindow As Window
        Friend m_ActiveWorkbook As Workbook
        Friend m_ActiveChart As Chart
        Friend m_Selection As Object

        Public Event WorkbookOpen(Wb As Workbook)
        Public Event WorkbookActivate(Wb As Workbook)
        Public Event WorkbookBeforeClose(Wb As Workbook, ByRef Cancel As Boolean)
        Public Event WorkbookBeforeSave(Wb As Workbook, SaveAsUI As Boolean, ByRef Cancel As Boolean)
        Public Event WorkbookAfterSave(Wb As Workbook, Success As Boolean)
        Public Event SheetActivate(Sh As Object)
        Public Event SheetDeactivate(Sh As Object)
        Public Event SheetCalculate(Sh As Object)
        Public Event SheetChange(Sh As Object, Target As Range)
        Public Event SheetSelectionChange(Sh As Object, Target As Range)
        Public Event SheetPivotTableUpdate(Sh As Object, Target As PivotTable)

        Public Sub New()
            m_Workbooks = New Workbooks(CType(Me, Application))
            DecimalSeparator = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
            ThousandsSeparator = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator
            UserName = Environment.UserName
            AddMissingFunctions()
        End Sub

        ' ---------------------------------------------------------------- answers a user would give

        ''' <summary>Answers InputBox instead of a dialog: (Prompt, Title, Default, Type) -> value, or False for Cancel.</summary>
        Public Property InputBoxHandler As Func(Of String, String, Object, Integer, Object)

        ''' <summary>Answers GetSaveAsFilename instead of a dialog: (InitialFilename, FileFilter, Title) -> path, or False for Cancel.</summary>
        Public Property SaveAsFilenameHandler As Func(Of String, String, String, Object)

        ' ---------------------------------------------------------------- flags

        Public Property ScreenUpdating As Boolean = True
        Public Property DisplayAlerts As Boolean = True
        Public Property EnableEvents As Boolean = True
        Public Property Calculation As XlCalculation = XlCalculation.xlCalculationAutomatic
        Public Property CutCopyMode As XlCutCopyMode
        Public Property DecimalSeparator As String
        Public Property ThousandsSeparator As String
        Public Property UseSystemSeparators As Boolean = True
        Public Property UserName As String
        Public Property Visible As Boolean
        Public Property WindowState As XlWindowState = XlWindowState.xlNormal
        Public Property ChartDataPointTrack As Boolean = True
        Public Property StatusBar As Object = False
        Public Property Cursor As Object
        Public Property Interactive As Boolean = True

        Public ReadOnly Property CalculationState As XlCalculationState
            Get
                ' Always reports xlDone in this stub, unlike Excel, which reports xlCalculating or
                ' xlPending while a recalculation is running or waiting.
                Return XlCalculationState.xlDone
            End Get
        End Property

        Private m_Hwnd As Integer
        Private m_OwnWindow As System.Windows.Forms.Form

        ''' <summary>The handle of Excel's main window: the host's window, set by the program that shows this Excel;
        ''' without one, a hidden window of this Excel's own (so forms can be shown with it as their owner).</summary>
        Public Property Hwnd As Integer
            Get
                If m_Hwnd <> 0 Then Return m_Hwnd
                Try
                    If m_OwnWindow Is Nothing Then m_OwnWindow = New System.Windows.Forms.Form With {.Text = Name, .ShowInTaskbar = False}
                    Return m_OwnWindow.Handle.ToInt32()
                Catch ex As Exception When Not TypeOf ex Is OutOfMemoryException
                    Return 0 ' no display to make a window on
                End Try
            End Get
            Set(value As Integer)
                m_Hwnd = value
            End Set
        End Property

        Public ReadOnly Property Version As String
            Get
                ' Always "16.0" in this stub, whatever is installed, unlike Excel, which returns
                ' the version of the running application.
                Return "16.0"
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return "Microsoft Excel"
            End Get
        End Property

        ' ---------------------------------------------------------------- workbooks, sheets, selection

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return m_Workbooks
            End Get
        End Property

        Public ReadOnly Property ActiveWorkbook As Workbook
            Get
                If m_ActiveWorkbook IsNot Nothing AndAlso Not m_Workbooks.Contains(m_ActiveWorkbook) Then m_ActiveWorkbook = Nothing
                If m_ActiveWorkbook Is Nothing AndAlso m_Workbooks.Count > 0 Then m_ActiveWorkbook = If(LastVisibleWorkbook(), m_Workbooks(m_Workbooks.Count))
                Return m_ActiveWorkbook
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                Dim wb = ActiveWorkbook
                If wb Is Nothing Then Return Nothing
                Return wb.ActiveSheet
            End Get
        End Property

        Public ReadOnly Property ActiveChart As Chart
            Get
                If m_ActiveChart IsNot Nothing AndAlso m_ActiveChart.IsDeleted Then m_ActiveChart = Nothing
                Return m_ActiveChart
            End Get
        End Property

        Public ReadOnly Property ActiveCell As Range
            Get
                Dim sel = TryCast(Selection, Range)
                If sel Is Nothing Then Return Nothing
                ' Always the top-left cell of the selection's first area in this stub. In Excel,
                ' the active cell can be any cell inside the selection, for example after the user
                ' moves it with Enter or Tab.
                Return New Range(sel.m_Sheet, New XlArea(sel.Row, sel.Column, sel.Row, sel.Column))
            End Get
        End Property

        ''' <summary>What is selected: a Range on the active sheet, or a chart element (ChartArea, PlotArea...),
        ''' or drawing objects (Picture, DrawingObjects, ChartObject...).</summary>
        Public ReadOnly Property Selection As Object
            Get
                Dim ws = TryCast(ActiveSheet, Worksheet)
                If m_Selection IsNot Nothing Then
                    Dim r = TryCast(m_Selection, Range)
                    If r Is Nothing OrElse r.m_Sheet Is ws Then Return m_Selection
                End If
                If ws Is Nothing Then Return Nothing
                Return ws.SelectedRange
            End Get
        End Property

        Friend Sub SetSelection(sel As Object, sheet As Worksheet)
            m_Selection = sel
            Dim r = TryCast(sel, Range)
            If r IsNot Nothing Then
                m_ActiveChart = Nothing
                sheet.SelectedRange = r
                If EnableEvents Then
                    RaiseEvent SheetSelectionChange(sheet, r)
                    sheet.Workbook.OnSheetSelectionChange(sheet, r)
                End If
            End If
        End Sub

        Friend Sub ActivateChart(ch As Chart)
            m_ActiveChart = ch
            m_Selection = ch.ChartArea
        End Sub

        Public ReadOnly Property ActiveWindow As Window
            Get
                If ActiveWorkbook Is Nothing Then Return Nothing
                If m_ActiveWindow Is Nothing OrElse m_ActiveWindow.m_Workbook IsNot ActiveWorkbook Then m_ActiveWindow = ActiveWorkbook.Windows(1)
                Return m_ActiveWindow
            End Get
        End Property

        Public ReadOnly Property Names As Names
            Get
                Dim wb = ActiveWorkbook
                If wb Is Nothing Then Throw New COMException("No workbook is open.")
                Return wb.Names
            End Get
        End Property

        Public ReadOnly Property WorksheetFunction As WorksheetFunction
            Get
                If m_WorksheetFunction Is Nothing Then m_WorksheetFunction = New WorksheetFunction(CType(Me, Application))
                Return m_WorksheetFunction
            End Get
        End Property

        ''' <summary>A reference: "A1:B2" on the active sheet, "Sheet1!A1", "[Book1]Sheet1!A1", a defined name, or a Range.</summary>
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Dim ws = TryCast(ActiveSheet, Worksheet)
                If ws Is Nothing AndAlso TypeOf Cell1 Is String AndAlso Not CStr(Cell1).Contains("!") Then
                    Throw New COMException("Method 'Range' of object '_Global' failed (no active worksheet).")
                End If
                Return Worksheet.ResolveRange(CType(Me, Application), ws, Cell1, Cell2)
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return CType(ActiveSheet, Worksheet).Cells
            End Get
        End Property

        ''' <summary>Finds a workbook by name, with or without its extension.</summary>
        Friend Function FindWorkbook(name As String) As Workbook
            For Each wb As Workbook In m_Workbooks
                If String.Equals(wb.Name, name, StringComparison.OrdinalIgnoreCase) OrElse
                   String.Equals(IO.Path.GetFileNameWithoutExtension(wb.Name), name, StringComparison.OrdinalIgnoreCase) Then Return wb
            Next
            Return Nothing
        End Function

        ' ---------------------------------------------------------------- calculation

        Public Sub Calculate()
            For Each wb As Workbook In m_Workbooks
                wb.Recalculate()
            Next
        End Sub

        Public Sub CalculateFull()
            ' Does the same as Calculate in this stub. In Excel, CalculateFull recalculates every
            ' formula in all open workbooks, not only the ones marked as needing it.
            Calculate()
        End Sub

        Public Sub CalculateFullRebuild()
            ' Does the same as Calculate in this stub. In Excel, CalculateFullRebuild also
            ' rebuilds the dependency tree before a full recalculation.
            Calculate()
        End Sub

        ''' <summary>A reference or a name gives a Range; any other formula text gives its value.</summary>
        Public Function Evaluate(Name As Object) As Object
            If TypeOf Name IsNot String Then Return Name
            Dim text = CStr(Name).Trim()
            If text.StartsWith("=") Then text = text.Substring(1)
            Try
                Return Range(text)
            Catch ex As Exception
            End Try
            Dim wb = ActiveWorkbook
            If wb Is Nothing Then Return ErrName
            Try
                Dim ws = TryCast(ActiveSheet, Worksheet)
                If ws IsNot Nothing Then Return FromXL(ws.XL.Evaluate(text), True)
                Return FromXL(wb.XL.Evaluate(text), True)
            Catch ex As Exception
                Return ErrName
            End Try
        End Function

        Public Function Run(Macro As Object, ParamArray Args As Object()) As Object
            ' Always throws in this stub, whatever macro name or arguments are given. Excel runs
            ' the named macro, passes Args to it and returns its result.
            Throw New COMException("Cannot run the macro '" & CStr(Macro) & "'. The macro may not be available in this workbook or all macros may be disabled.")
        End Function

        ' ---------------------------------------------------------------- user interaction

        ''' <summary>Type:=8 returns the Range the user gives (an address typed or picked), 1 a number, 2 text; Cancel gives False.</summary>
        Public Function InputBox(Prompt As String, Optional Title As Object = Nothing, Optional [Default] As Object = Nothing, Optional Left As Object = Nothing, Optional Top As Object = Nothing, Optional HelpFile As Object = Nothing, Optional HelpContextID As Object = Nothing, Optional Type As Object = Nothing) As Object
            Dim t As Integer = If(IsOmitted(Type), 2, CInt(Type))
            Dim ttl = If(IsOmitted(Title), "Input", CStr(Title))
            Dim dflt As Object = If(IsOmitted([Default]), Nothing, [Default])
            Dim answer As Object
            If InputBoxHandler IsNot Nothing Then
                answer = InputBoxHandler(Prompt, ttl, dflt, t)
            Else
                Dim d As String = If(dflt Is Nothing, "", If(TypeOf dflt Is Range, CType(dflt, Range).Address(External:=False), CStr(dflt)))
                Dim s = AskText(Prompt, ttl, d)
                If s Is Nothing Then Return False
                answer = s
            End If
            If TypeOf answer Is Boolean AndAlso Not CBool(answer) Then Return False
            If (t And 8) <> 0 Then
                If TypeOf answer Is Range Then Return answer
                Return Range(CStr(answer).TrimStart("="c))
            End If
            If (t And 1) <> 0 AndAlso Not TypeOf answer Is Double Then Return CDbl(answer)
            If (t And 4) <> 0 AndAlso Not TypeOf answer Is Boolean Then Return CBool(answer)
            Return answer
        End Function

        Private Function AskText(prompt As String, title As String, dflt As String) As String
            Using f As New System.Windows.Forms.Form(), lbl As New System.Windows.Forms.Label(), tb As New System.Windows.Forms.TextBox(),
                  ok As New System.Windows.Forms.Button(), cancel As New System.Windows.Forms.Button()
                f.Text = title : f.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
                f.ClientSize = New System.Drawing.Size(360, 130) : f.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
                lbl.Text = prompt : lbl.SetBounds(10, 10, 340, 40)
                tb.Text = dflt : tb.SetBounds(10, 55, 340, 24)
                ok.Text = "OK" : ok.DialogResult = System.Windows.Forms.DialogResult.OK : ok.SetBounds(190, 92, 75, 26)
                cancel.Text = "Cancel" : cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel : cancel.SetBounds(275, 92, 75, 26)
                f.Controls.AddRange({lbl, tb, ok, cancel})
                f.AcceptButton = ok : f.CancelButton = cancel
                If f.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return Nothing
                Return tb.Text
            End Using
        End Function

        ''' <summary>The path the user chooses, or False when cancelled.</summary>
        Public Function GetSaveAsFilename(Optional InitialFilename As Object = Nothing, Optional FileFilter As Object = Nothing, Optional FilterIndex As Object = Nothing, Optional Title As Object = Nothing, Optional ButtonText As Object = Nothing) As Object
            Dim init = If(IsOmitted(InitialFilename), "", CStr(InitialFilename))
            Dim filter = If(IsOmitted(FileFilter), "", CStr(FileFilter))
            Dim ttl = If(IsOmitted(Title), "Save As", CStr(Title))
            If SaveAsFilenameHandler IsNot Nothing Then Return SaveAsFilenameHandler(init, filter, ttl)
            Using dlg As New System.Windows.Forms.SaveFileDialog()
                dlg.Title = ttl
                dlg.FileName = IO.Path.GetFileName(init)
                Dim dir = IO.Path.GetDirectoryName(init)
                If Not String.IsNullOrEmpty(dir) Then dlg.InitialDirectory = dir
                ' Excel's "Description (*.x),*.x,..." becomes "Description (*.x)|*.x|..."
                Dim parts = filter.Split(","c)
                If parts.Length >= 2 Then
                    Dim pairs As New List(Of String)
                    For i = 0 To parts.Length - 2 Step 2
                        pairs.Add(parts(i).Trim() & "|" & parts(i + 1).Trim())
                    Next
                    dlg.Filter = String.Join("|", pairs)
                    If Not IsOmitted(FilterIndex) Then dlg.FilterIndex = CInt(FilterIndex)
                End If
                If dlg.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Return False
                Return dlg.FileName
            End Using
        End Function

        ''' <summary>
        ''' Scroll is ignored in this stub. In Excel, Scroll:=True scrolls the window so that the
        ''' range's top-left cell is at the window's top-left.
        ''' </summary>
        Public Sub [Goto](Optional Reference As Object = Nothing, Optional Scroll As Object = Nothing)
            If IsOmitted(Reference) Then Return
            Dim r = If(TypeOf Reference Is Range, CType(Reference, Range), Range(CStr(Reference).TrimStart("="c)))
            r.m_Sheet.Workbook.Activate()
            r.Select()
        End Sub

        Public Sub Quit()
            For Each wb In m_Workbooks.ToList()
                wb.CloseNow()
            Next
        End Sub

        ' ---------------------------------------------------------------- events (raised by the objects)

        Friend Sub OnWorkbookOpen(wb As Workbook)
            If EnableEvents Then RaiseEvent WorkbookOpen(wb)
        End Sub

        Friend Sub OnWorkbookActivate(wb As Workbook)
            If EnableEvents Then RaiseEvent WorkbookActivate(wb)
        End Sub

        Friend Function OnWorkbookBeforeClose(wb As Workbook) As Boolean
            Dim cancel = False
            If EnableEvents Then RaiseEvent WorkbookBeforeClose(wb, cancel)
            Return cancel
        End Function

        Friend Function OnWorkbookBeforeSave(wb As Workbook, saveAsUI As Boolean) As Boolean
            Dim cancel = False
            If EnableEvents Then RaiseEvent WorkbookBeforeSave(wb, saveAsUI, cancel)
            Return cancel
        End Function

        Friend Sub OnWorkbookAfterSave(wb As Workbook, success As Boolean)
            If EnableEvents Then RaiseEvent WorkbookAfterSave(wb, success)
        End Sub

        Friend Sub OnSheetActivate(sh As Object)
            If EnableEvents Then RaiseEvent SheetActivate(sh)
        End Sub

        Friend Sub OnSheetDeactivate(sh As Object)
            If EnableEvents Then RaiseEvent SheetDeactivate(sh)
        End Sub

        Friend Sub OnSheetCalculate(sh As Object)
            If EnableEvents Then RaiseEvent SheetCalculate(sh)
        End Sub

        Friend Sub OnSheetChange(sh As Object, target As Range)
            If EnableEvents Then RaiseEvent SheetChange(sh, target)
        End Sub

        ''' <summary>Refreshes a pivot table's figures from its source and raises SheetPivotTableUpdate, as Excel does.</summary>
        Friend Sub OnSheetPivotTableUpdate(sh As Object, pt As PivotTable)
            If EnableEvents Then RaiseEvent SheetPivotTableUpdate(sh, pt)
        End Sub
    End Class

    Public Class Application
        Inherits _Application
    End Class

    <ProgId("Excel.Application")>
    Public Class ApplicationClass
        Inherits Application
    End Class

    ''' <summary>A workbook's window: its selected sheets and the visible cells.</summary>
    Public Class Window
        Friend ReadOnly m_Workbook As Workbook

        Friend Sub New(wb As Workbook)
            m_Workbook = wb
        End Sub

        Private m_Visible As Boolean = True

        ''' <summary>Hiding the active workbook's window makes the workbook last active with a visible window the
        ''' active one (a hidden workbook is not active); showing it again does not activate it.</summary>
        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(value As Boolean)
                m_Visible = value
                Dim app = m_Workbook.m_App
                If Not value AndAlso app.m_ActiveWorkbook Is m_Workbook Then
                    Dim nxt = app.LastVisibleWorkbook()
                    If nxt IsNot Nothing Then nxt.Activate()
                End If
            End Set
        End Property

        Public Property Caption As Object

        Public ReadOnly Property SelectedSheets As Sheets
            Get
                Return New Sheets(m_Workbook, SelectedSheetList())
            End Get
        End Property

        ''' <summary>The cells shown: here the first 40 rows and 20 columns of the active sheet from A1.</summary>
        Public ReadOnly Property VisibleRange As Range
            Get
                Dim ws = TryCast(m_Workbook.ActiveSheet, Worksheet)
                If ws Is Nothing Then Return Nothing
                Return New Range(ws, New XlArea(1, 1, 40, 20))
            End Get
        End Property

        Public Function Activate() As Object
            m_Workbook.Activate()
            Return True
        End Function
    End Class

    Public Class Windows
        Implements IEnumerable
        Private ReadOnly m_Window As Window

        Friend Sub New(w As Window)
            m_Window = w
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                ' Always 1 in this stub. In Excel, a workbook can have several windows, for
                ' example after View > New Window, and Count reports them all.
                Return 1
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Window
            Get
                ' In this stub, any string index returns the single window and any number other
                ' than 1 throws. Excel looks a window up by its caption or by its position among
                ' that workbook's windows.
                If TypeOf Index Is String OrElse CInt(Index) = 1 Then Return m_Window
                Throw New COMException("Subscript out of range.")
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return {m_Window}.GetEnumerator()
        End Function
    End Class

End Namespace
