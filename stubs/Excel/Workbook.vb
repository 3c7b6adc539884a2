' Stand-in for Microsoft.Office.Interop.Excel.Workbooks / Workbook (_Workbook) / Sheets / Model: workbooks
' kept as ClosedXML XLWorkbooks (cells, names, custom properties, .xlsx files); sheet order, activation,
' saving and closing raise the application's events.
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' Keeps each open workbook as a ClosedXML XLWorkbook inside a Workbook, whose worksheets,
    ''' names, custom properties and single window are built on it when it is created or opened.
    ''' Workbooks holds the open ones in opening order and numbers the Book names of new ones.
    ''' Sheets is a view over a workbook's worksheet list or a chosen subset. Activating, saving and
    ''' closing change the application's active workbook, selection and chart, and raise its
    ''' workbook events.
    ''' </summary>
    Public Class Workbooks
        Implements IEnumerable

        Private ReadOnly m_App As Application
        Private ReadOnly m_List As New List(Of Workbook)
        Private m_NextBook As Integer = 1

        Friend Sub New(app As Application)
            m_App = app
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Friend Function Contains(wb As Workbook) As Boolean
            Return m_List.Contains(wb)
        End Function

        Friend Function ToList() As List(Of Workbook)
            Return m_List.ToList()
        End Function

        Friend Sub Remove(wb As Workbook)
            m_List.Remove(wb)
        End Sub

        ''' <summary>By position (1-based) or name; an unknown one throws.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Workbook
            Get
                If TypeOf Index Is String Then
                    Dim wb = m_App.FindWorkbook(CStr(Index))
                    If wb Is Nothing Then Throw New COMException("Subscript out of range: no workbook '" & CStr(Index) & "'.")
                    Return wb
                End If
                Dim i = CInt(Index)
                If i < 1 OrElse i > m_List.Count Then Throw New COMException("Subscript out of range.")
                Return m_List(i - 1)
            End Get
        End Property

        ''' <summary>A new workbook with one sheet (or a copy of the template file given).</summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim wb As Workbook
            ' A Template path that does not exist, or a template constant, gives a blank one-sheet
            ' workbook here. Excel raises an error for a missing file, and for a constant it
            ' builds a workbook with one sheet of that type.
            If TypeOf Template Is String AndAlso IO.File.Exists(CStr(Template)) Then
                wb = New Workbook(m_App, New XLWorkbook(CStr(Template)), Nothing, "Book" & m_NextBook)
            Else
                Dim x As New XLWorkbook()
                x.AddWorksheet("Sheet1")
                wb = New Workbook(m_App, x, Nothing, "Book" & m_NextBook)
            End If
            m_NextBook += 1
            m_List.Add(wb)
            wb.Activate()
            Return wb
        End Function

        ''' <summary>Opens an .xlsx / .xlsm file (the same workbook again if it is open already).</summary>
        Public Function Open(Filename As String, Optional UpdateLinks As Object = Nothing, Optional [ReadOnly] As Object = Nothing, Optional Format As Object = Nothing, Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing, Optional IgnoreReadOnlyRecommended As Object = Nothing, Optional Origin As Object = Nothing, Optional Delimiter As Object = Nothing, Optional Editable As Object = Nothing, Optional Notify As Object = Nothing, Optional Converter As Object = Nothing, Optional AddToMru As Object = Nothing, Optional Local As Object = Nothing, Optional CorruptLoad As Object = Nothing) As Workbook
            ' Only ReadOnly is read here; UpdateLinks, Format, Password, Editable and the other
            ' arguments are ignored, whereas Excel applies them.
            Dim full = IO.Path.GetFullPath(Filename)
            For Each open In m_List
                If String.Equals(open.FullName, full, StringComparison.OrdinalIgnoreCase) Then
                    open.Activate()
                    Return open
                End If
            Next
            If Not IO.File.Exists(full) Then Throw New COMException("Sorry, we couldn't find " & Filename & ". Is it possible it was moved, renamed or deleted?")
            Dim x As XLWorkbook
            Try
                x = New XLWorkbook(full)
            Catch ex As Exception
                Throw New COMException("Excel cannot open the file '" & IO.Path.GetFileName(full) & "': " & ex.Message)
            End Try
            Dim wb As New Workbook(m_App, x, full, IO.Path.GetFileName(full))
            wb.m_ReadOnly = Not IsOmitted([ReadOnly]) AndAlso CBool([ReadOnly])
            m_List.Add(wb)
            m_App.OnWorkbookOpen(wb)
            wb.Activate()
            Return wb
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_List.ToList().GetEnumerator()
        End Function
    End Class

    Public Class _Workbook
        Friend m_App As Application
        Friend m_XL As XLWorkbook
        Friend m_FullName As String
        Friend m_Name As String
        Friend m_ReadOnly As Boolean
        Friend ReadOnly m_Sheets As New List(Of Worksheet)
        Friend m_ActiveSheet As Worksheet
        Private m_Names As Names
        Private m_Props As Global.Microsoft.Office.Core.DocumentProperties
        Private m_Window As Window
        Private m_Model As Model
        Private m_Closed As Boolean

        Public Event SheetSelectionChange(Sh As Object, Target As Range)

        Friend Sub Init(app As Application, x As XLWorkbook, fullName As String, name As String)
            m_App = app : m_XL = x : m_FullName = fullName : m_Name = name
            Dim storedShapes = TakeShapeStore(x)
            For Each ws In x.Worksheets
                m_Sheets.Add(New Worksheet(CType(Me, Workbook), ws))
            Next
            m_ActiveSheet = m_Sheets.FirstOrDefault()
            Try
                Dim active = x.Worksheets.FirstOrDefault(Function(w) w.TabActive)
                If active IsNot Nothing Then m_ActiveSheet = m_Sheets.First(Function(s) s.XL Is active)
            Catch ex As Exception
            End Try
            m_Props = New Global.Microsoft.Office.Core.DocumentProperties()
            For Each p In x.CustomProperties
                m_Props.Add(p.Name, False, Nothing, p.Value)
            Next
            RestoreShapes(storedShapes)
            Saved = True
        End Sub

        Friend ReadOnly Property XL As XLWorkbook
            Get
                Return m_XL
            End Get
        End Property

        Public ReadOnly Property Application As Application
            Get
                Return m_App
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return m_App
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return m_Name
            End Get
        End Property

        ''' <summary>The path and name; a workbook never saved has just its name, as in Excel.</summary>
        Public ReadOnly Property FullName As String
            Get
                Return If(m_FullName, m_Name)
            End Get
        End Property

        Public ReadOnly Property Path As String
            Get
                If m_FullName Is Nothing Then Return ""
                Return IO.Path.GetDirectoryName(m_FullName)
            End Get
        End Property

        Public ReadOnly Property [ReadOnly] As Boolean
            Get
                Return m_ReadOnly
            End Get
        End Property

        Public Property Saved As Boolean

        Public ReadOnly Property ProtectStructure As Boolean
            Get
                Return m_XL.IsProtected
            End Get
        End Property

        Public ReadOnly Property ProtectWindows As Boolean
            Get
                ' Always False here, whatever the file holds; Excel reports whether the workbook's
                ' windows are protected.
                Return False
            End Get
        End Property

        Public ReadOnly Property Sheets As Sheets
            Get
                Return New Sheets(CType(Me, Workbook), Nothing)
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Sheets
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                If m_ActiveSheet IsNot Nothing AndAlso Not m_Sheets.Contains(m_ActiveSheet) Then m_ActiveSheet = m_Sheets.FirstOrDefault()
                Return m_ActiveSheet
            End Get
        End Property

        Public ReadOnly Property ActiveChart As Chart
            Get
                Return m_App.ActiveChart
            End Get
        End Property

        Public ReadOnly Property Names As Names
            Get
                If m_Names Is Nothing Then m_Names = New Names(CType(Me, Workbook), Nothing)
                Return m_Names
            End Get
        End Property

        ''' <summary>An Office DocumentProperties (Item by name, Add(Name:=, LinkToContent:=, Type:=, Value:=)); saved with the file.</summary>
        Public ReadOnly Property CustomDocumentProperties As Object
            Get
                Return m_Props
            End Get
        End Property

        Public ReadOnly Property Windows As Windows
            Get
                If m_Window Is Nothing Then m_Window = New Window(CType(Me, Workbook))
                Return New Windows(m_Window)
            End Get
        End Property

        Public ReadOnly Property Model As Model
            Get
                If m_Model Is Nothing Then m_Model = New Model()
                Return m_Model
            End Get
        End Property

        Public Sub Activate()
            Dim was = m_App.m_ActiveWorkbook
            m_App.m_ActiveWorkbook = CType(Me, Workbook)
            m_App.NoteActivated(CType(Me, Workbook))
            If was IsNot Me Then
                m_App.m_Selection = Nothing
                m_App.m_ActiveChart = Nothing
                m_App.OnWorkbookActivate(CType(Me, Workbook))
            End If
        End Sub

        Friend Sub Recalculate()
            m_XL.RecalculateAllFormulas()
            For Each ws In m_Sheets
                m_App.OnSheetCalculate(ws)
            Next
        End Sub

        Friend Sub OnSheetSelectionChange(sh As Object, target As Range)
            RaiseEvent SheetSelectionChange(sh, target)
        End Sub

        ' ---------------------------------------------------------------- saving

        Friend Function AddWorksheet(name As String, position As Integer) As Worksheet
            Dim x = m_XL.AddWorksheet(name, position)
            Dim ws As New Worksheet(CType(Me, Workbook), x)
            m_Sheets.Insert(position - 1, ws)
            Saved = False
            Return ws
        End Function

        Friend Function NewSheetName() As String
            Dim i = m_Sheets.Count + 1
            While m_Sheets.Any(Function(s) String.Equals(s.Name, "Sheet" & i, StringComparison.OrdinalIgnoreCase))
                i += 1
            End While
            Return "Sheet" & i
        End Function

        Private Sub WriteFile(path As String)
            ' the custom properties go into the file with the cells
            For Each p In m_XL.CustomProperties.ToList()
                m_XL.CustomProperties.Delete(p.Name)
            Next
            For Each p As Global.Microsoft.Office.Core.DocumentProperty In m_Props
                If p.Value IsNot Nothing Then m_XL.CustomProperties.Add(p.Name, p.Value)
            Next
            Dim dir = IO.Path.GetDirectoryName(IO.Path.GetFullPath(path))
            If Not IO.Directory.Exists(dir) Then Throw New COMException("Cannot access '" & dir & "'.")
            For Each ws In m_Sheets
                ws.StoreNoteShapes()
            Next
            ' written whole each time (ClosedXML would otherwise update an existing file in place, keeping parts of it)
            Dim ms As New FileBuffer()
            m_XL.SaveAs(ms)
            IO.File.WriteAllBytes(path, WithShapes(ms).ToArray())
        End Sub

        Public Sub Save()
            If m_FullName Is Nothing Then
                ' a new workbook is saved under its name in the current folder, as Excel does without asking
                SaveAs(IO.Path.Combine(Environment.CurrentDirectory, m_Name & ".xlsx"))
                Return
            End If
            If m_App.OnWorkbookBeforeSave(CType(Me, Workbook), False) Then Return
            WriteFile(m_FullName)
            Saved = True
            m_App.OnWorkbookAfterSave(CType(Me, Workbook), True)
        End Sub

        Public Sub SaveAs(Optional Filename As Object = Nothing, Optional FileFormat As Object = Nothing, Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing, Optional ReadOnlyRecommended As Object = Nothing, Optional CreateBackup As Object = Nothing, Optional AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange, Optional ConflictResolution As Object = Nothing, Optional AddToMru As Object = Nothing, Optional TextCodepage As Object = Nothing, Optional TextVisualLayout As Object = Nothing, Optional Local As Object = Nothing)
            If m_App.OnWorkbookBeforeSave(CType(Me, Workbook), True) Then Return
            ' Only Filename is used; FileFormat, Password, WriteResPassword, AccessMode and the
            ' other arguments are ignored here, whereas Excel applies them.
            Dim path = If(IsOmitted(Filename), FullName, CStr(Filename))
            If IO.Path.GetExtension(path) = "" Then path &= ".xlsx"
            path = IO.Path.GetFullPath(path)
            WriteFile(path)
            m_FullName = path
            m_Name = IO.Path.GetFileName(path)
            Saved = True
            m_App.OnWorkbookAfterSave(CType(Me, Workbook), True)
        End Sub

        Public Sub SaveCopyAs(Optional Filename As Object = Nothing)
            WriteFile(IO.Path.GetFullPath(CStr(Filename)))
        End Sub

        ''' <summary>SaveChanges True saves (to Filename when given), False discards; omitted saves nothing either
        ''' (there is no one to ask). WorkbookBeforeClose may cancel.</summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing, Optional RouteWorkbook As Object = Nothing)
            If m_Closed Then Return
            If m_App.OnWorkbookBeforeClose(CType(Me, Workbook)) Then Return
            If Not IsOmitted(SaveChanges) AndAlso CBool(SaveChanges) Then
                If Not IsOmitted(Filename) Then SaveAs(Filename) Else Save()
            End If
            CloseNow()
        End Sub

        Friend Sub CloseNow()
            m_Closed = True
            m_App.Workbooks.Remove(CType(Me, Workbook))
            If m_App.m_ActiveWorkbook Is Me Then
                m_App.m_ActiveWorkbook = Nothing
                m_App.m_Selection = Nothing
                m_App.m_ActiveChart = Nothing
                Dim nextWb = m_App.ActiveWorkbook
                If nextWb IsNot Nothing Then m_App.OnWorkbookActivate(nextWb)
            End If
            m_XL.Dispose()
        End Sub

        Public Sub ExportAsFixedFormat(Type As XlFixedFormatType, Optional Filename As Object = Nothing, Optional Quality As Object = Nothing, Optional IncludeDocProperties As Object = Nothing, Optional IgnorePrintAreas As Object = Nothing, Optional From As Object = Nothing, Optional [To] As Object = Nothing, Optional OpenAfterPublish As Object = Nothing, Optional FixedFormatExtClassPtr As Object = Nothing)
            ' Type, Quality, IgnorePrintAreas, From and To are ignored here, and each sheet's
            ' UsedRange is passed on. Excel writes XPS for xlTypeXPS and honours print areas and
            ' page limits.
            PdfWriter.WriteRanges(CStr(Filename), m_Sheets.Select(Function(s) s.UsedRange))
        End Sub
    End Class

    Public Class Workbook
        Inherits _Workbook

        Friend Sub New(app As Application, x As XLWorkbook, fullName As String, name As String)
            Init(app, x, fullName, name)
        End Sub
    End Class

    ''' <summary>The sheets of a workbook (all of them, or a chosen few as Window.SelectedSheets gives).</summary>
    Public Class Sheets
        Implements IEnumerable

        Private ReadOnly m_Workbook As Workbook
        Private ReadOnly m_Only As List(Of Worksheet)

        Friend Sub New(wb As Workbook, only As List(Of Worksheet))
            m_Workbook = wb : m_Only = only
        End Sub

        Private ReadOnly Property List As List(Of Worksheet)
            Get
                If m_Only IsNot Nothing Then Return m_Only
                Return m_Workbook.m_Sheets
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return m_Workbook
            End Get
        End Property

        ''' <summary>By position (1-based) or name (any case); an unknown one throws "Subscript out of range".</summary>
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                If TypeOf Index Is String Then
                    For Each s In List
                        If String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return s
                    Next
                    Throw New COMException("Subscript out of range: no sheet '" & CStr(Index) & "'.")
                End If
                Dim i = CInt(Index)
                If i < 1 OrElse i > List.Count Then Throw New COMException("Subscript out of range.")
                Return List(i - 1)
            End Get
        End Property

        ''' <summary>New worksheet(s) before / after a sheet (default: before the active one); the last added is returned and active.</summary>
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing, Optional Count As Object = Nothing, Optional Type As Object = Nothing) As Object
            ' Type is ignored, so only worksheets are added; Excel adds a chart or another kind of
            ' sheet when Type asks for one.
            Dim n = If(IsOmitted(Count), 1, CInt(Count))
            Dim pos As Integer
            If Not IsOmitted(Before) Then
                pos = m_Workbook.m_Sheets.IndexOf(CType(Before, Worksheet)) + 1
            ElseIf Not IsOmitted(After) Then
                pos = m_Workbook.m_Sheets.IndexOf(CType(After, Worksheet)) + 2
            Else
                Dim act = TryCast(m_Workbook.ActiveSheet, Worksheet)
                pos = If(act Is Nothing, 1, m_Workbook.m_Sheets.IndexOf(act) + 1)
            End If
            Dim ws As Worksheet = Nothing
            For i = 1 To n
                ws = m_Workbook.AddWorksheet(m_Workbook.NewSheetName(), pos)
            Next
            ws.Activate()
            Return ws
        End Function

        ''' <summary>Copies these sheets before / after a sheet (of this or another workbook); without either, into a new workbook.</summary>
        Public Sub Copy(Optional Before As Object = Nothing, Optional After As Object = Nothing)
            Dim target As Workbook, pos As Integer
            If Not IsOmitted(Before) Then
                Dim b = CType(Before, Worksheet) : target = b.Workbook : pos = target.m_Sheets.IndexOf(b) + 1
            ElseIf Not IsOmitted(After) Then
                Dim a = CType(After, Worksheet) : target = a.Workbook : pos = target.m_Sheets.IndexOf(a) + 2
            Else
                target = m_Workbook.m_App.Workbooks.Add()
                pos = 1
                target.m_Sheets(0).m_PendingRemoval = True
            End If
            Dim last As Worksheet = Nothing
            For Each s In List.ToList()
                last = s.CopyTo(target, pos)
                pos += 1
            Next
            For Each s In target.m_Sheets.Where(Function(x) x.m_PendingRemoval).ToList()
                s.DeleteNow()
            Next
            If last IsNot Nothing Then last.Activate()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.ToList().GetEnumerator()
        End Function
    End Class

    ''' <summary>The workbook's data model: this Excel keeps none, so it has no tables.</summary>
    Public Class Model
        Private ReadOnly m_Tables As New ModelTables()

        Public ReadOnly Property ModelTables As ModelTables
            Get
                Return m_Tables
            End Get
        End Property
    End Class

    Public Class ModelTables
        Public ReadOnly Property Count As Integer
            Get
                Return 0
            End Get
        End Property
    End Class

End Namespace
