' Stand-in for Microsoft.Office.Interop.Excel.Worksheet (_Worksheet): a ClosedXML worksheet for the cells,
' plus what ClosedXML does not keep here: the sheet's shapes and charts, its selection, and its pivot tables.
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel
Imports Microsoft.Office.Interop.Excel.SelectionObjects

Namespace Microsoft.Office.Interop.Excel

    Public Class _Worksheet
        Friend m_Workbook As Workbook
        Friend m_XL As IXLWorksheet
        Friend m_Shapes As Shapes
        Friend m_SelectedRange As Range
        Friend m_PendingRemoval As Boolean
        Friend ReadOnly m_Pivots As New List(Of PivotTable)
        Private m_Names As Names
        Private m_Deleted As Boolean

        Friend Sub Init(wb As Workbook, x As IXLWorksheet)
            m_Workbook = wb : m_XL = x
            m_Shapes = New Shapes(CType(Me, Worksheet), Nothing)
            For Each pt In x.PivotTables
                m_Pivots.Add(New PivotTable(CType(Me, Worksheet), pt))
            Next
        End Sub

        Friend ReadOnly Property XL As IXLWorksheet
            Get
                Return m_XL
            End Get
        End Property

        Friend ReadOnly Property Workbook As Workbook
            Get
                Return m_Workbook
            End Get
        End Property

        Friend ReadOnly Property App As Application
            Get
                Return m_Workbook.m_App
            End Get
        End Property

        Friend ReadOnly Property IsDeleted As Boolean
            Get
                Return m_Deleted
            End Get
        End Property

        Public ReadOnly Property Application As Application
            Get
                Return App
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return m_Workbook
            End Get
        End Property

        Public Property Name As String
            Get
                Return m_XL.Name
            End Get
            Set(value As String)
                If m_Workbook.m_Sheets.Any(Function(s) s IsNot Me AndAlso String.Equals(s.Name, value, StringComparison.OrdinalIgnoreCase)) Then
                    Throw New COMException("That name is already taken. Try a different one.")
                End If
                m_XL.Name = value
                m_Workbook.Saved = False
            End Set
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return m_Workbook.m_Sheets.IndexOf(CType(Me, Worksheet)) + 1
            End Get
        End Property

        Public Property Visible As XlSheetVisibility
            Get
                Select Case m_XL.Visibility
                    Case XLWorksheetVisibility.Hidden : Return XlSheetVisibility.xlSheetHidden
                    Case XLWorksheetVisibility.VeryHidden : Return XlSheetVisibility.xlSheetVeryHidden
                    Case Else : Return XlSheetVisibility.xlSheetVisible
                End Select
            End Get
            Set(value As XlSheetVisibility)
                If value <> XlSheetVisibility.xlSheetVisible AndAlso m_Workbook.m_Sheets.Where(Function(s) s IsNot Me AndAlso s.Visible = XlSheetVisibility.xlSheetVisible).Count() = 0 Then
                    Throw New COMException("Unable to set the Visible property of the Worksheet class (a workbook must keep one visible sheet).")
                End If
                Select Case value
                    Case XlSheetVisibility.xlSheetHidden : m_XL.Visibility = XLWorksheetVisibility.Hidden
                    Case XlSheetVisibility.xlSheetVeryHidden : m_XL.Visibility = XLWorksheetVisibility.VeryHidden
                    Case Else : m_XL.Visibility = XLWorksheetVisibility.Visible
                End Select
                m_Workbook.Saved = False
            End Set
        End Property

        ' ---------------------------------------------------------------- ranges

        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Return ResolveRange(App, CType(Me, Worksheet), Cell1, Cell2)
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(CType(Me, Worksheet), New XlArea(1, 1, MaxRows, MaxCols))
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(CType(Me, Worksheet), New XlArea(1, 1, MaxRows, MaxCols), RangeMode.Rows)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(CType(Me, Worksheet), New XlArea(1, 1, MaxRows, MaxCols), RangeMode.Columns)
            End Get
        End Property

        ''' <summary>From A1 to the last cell holding anything.</summary>
        Public ReadOnly Property UsedRange As Range
            Get
                Dim used = m_XL.RangeUsed(XLCellsUsedOptions.All)
                If used Is Nothing Then Return New Range(CType(Me, Worksheet), New XlArea(1, 1, 1, 1))
                Dim a = used.RangeAddress
                Return New Range(CType(Me, Worksheet), New XlArea(a.FirstAddress.RowNumber, a.FirstAddress.ColumnNumber, a.LastAddress.RowNumber, a.LastAddress.ColumnNumber))
            End Get
        End Property

        Public Property ScrollArea As String = ""

        Friend Property SelectedRange As Range
            Get
                If m_SelectedRange Is Nothing Then m_SelectedRange = New Range(CType(Me, Worksheet), New XlArea(1, 1, 1, 1))
                Return m_SelectedRange
            End Get
            Set(value As Range)
                m_SelectedRange = value
            End Set
        End Property

        ''' <summary>Resolves a Range argument: a Range, an address ("A1:B2", "A1,C3"), a sheet-qualified one
        ''' ("'My Sheet'!$A$1", "[Book1.xlsx]Sheet1!A1"), or a defined name (of the workbook or of a sheet).</summary>
        Friend Shared Function ResolveRange(app As Application, context As Worksheet, Cell1 As Object, Cell2 As Object) As Range
            Dim r1 = ResolveOne(app, context, Cell1)
            If IsOmitted(Cell2) Then Return r1
            Dim r2 = ResolveOne(app, If(context, r1.m_Sheet), Cell2)
            If r1.m_Sheet IsNot r2.m_Sheet Then Throw New COMException("Method 'Range' of object '_Worksheet' failed (two sheets).")
            Dim a = r1.First, b = r2.First
            Return New Range(r1.m_Sheet, New XlArea(Math.Min(a.R1, b.R1), Math.Min(a.C1, b.C1), Math.Max(a.R2, b.R2), Math.Max(a.C2, b.C2)))
        End Function

        Private Shared Function ResolveOne(app As Application, context As Worksheet, cell As Object) As Range
            If TypeOf cell Is Range Then Return CType(cell, Range)
            If IsOmitted(cell) Then Throw New COMException("Method 'Range' failed: no reference.")
            Dim text = CStr(cell).Trim()
            If text.StartsWith("=") Then text = text.Substring(1).Trim()
            Dim res = TryResolve(app, context, text)
            If res Is Nothing Then Throw New COMException("Method 'Range' of object '_Worksheet' failed ('" & text & "').")
            Return res
        End Function

        Friend Shared Function TryResolve(app As Application, context As Worksheet, text As String) As Range
            Dim areas As New List(Of XlArea)
            Dim sheet As Worksheet = Nothing
            For Each part In SplitTop(text, ","c)
                Dim bookName As String = Nothing, sheetName As String = Nothing, rest As String = Nothing
                ' "Sheet1!$A$2:Sheet1!$A$7": the range between two references on one sheet is "Sheet1!$A$2:$A$7"
                Dim ends = SplitTop(part, ":"c)
                If ends.Count = 2 AndAlso ends(1).Contains("!") Then
                    SplitSheet(ends(1), bookName, sheetName, rest)
                    Dim b1 As String = Nothing, s1 As String = Nothing, r1 As String = Nothing
                    SplitSheet(ends(0), b1, s1, r1)
                    If Not String.Equals(b1, bookName, StringComparison.OrdinalIgnoreCase) OrElse Not String.Equals(s1, sheetName, StringComparison.OrdinalIgnoreCase) Then Return Nothing
                    part = ends(0) & ":" & rest
                End If
                SplitSheet(part, bookName, sheetName, rest)
                Dim ws As Worksheet = context
                Dim wb As Workbook = If(context IsNot Nothing, context.Workbook, app.ActiveWorkbook)
                If bookName IsNot Nothing Then
                    wb = app.FindWorkbook(bookName)
                    If wb Is Nothing Then Return Nothing
                End If
                If sheetName IsNot Nothing Then
                    ws = Nothing
                    If wb IsNot Nothing Then ws = wb.m_Sheets.FirstOrDefault(Function(s) String.Equals(s.Name, sheetName, StringComparison.OrdinalIgnoreCase))
                    If ws Is Nothing AndAlso bookName Is Nothing Then
                        ' "Book1.xlsx!Name": a workbook-level name of another open workbook
                        Dim other = app.FindWorkbook(sheetName)
                        If other IsNot Nothing Then
                            Dim nr = other.Names.TryRange(rest, Nothing)
                            If nr Is Nothing Then Return Nothing
                            If sheet IsNot Nothing AndAlso nr.m_Sheet IsNot sheet Then Return Nothing
                            sheet = nr.m_Sheet : areas.AddRange(nr.m_Areas)
                            Continue For
                        End If
                    End If
                    If ws Is Nothing Then Return Nothing
                End If
                Dim a As XlArea
                Dim found As Range = Nothing
                If TryParseArea(rest, a) Then
                    If ws Is Nothing Then Return Nothing
                    found = New Range(ws, a)
                ElseIf wb IsNot Nothing Then
                    found = wb.Names.TryRange(rest, If(sheetName IsNot Nothing, ws, context))
                End If
                If found Is Nothing Then Return Nothing
                If sheet IsNot Nothing AndAlso found.m_Sheet IsNot sheet Then Return Nothing
                sheet = found.m_Sheet
                areas.AddRange(found.m_Areas)
            Next
            If sheet Is Nothing Then Return Nothing
            Return New Range(sheet, areas)
        End Function

        ' ---------------------------------------------------------------- names, shapes, charts, pivots

        ''' <summary>The names local to this sheet.</summary>
        Public ReadOnly Property Names As Names
            Get
                If m_Names Is Nothing Then m_Names = New Names(m_Workbook, CType(Me, Worksheet))
                Return m_Names
            End Get
        End Property

        Public ReadOnly Property Shapes As Shapes
            Get
                Return m_Shapes
            End Get
        End Property

        ''' <summary>Without an index the sheet's ChartObjects; with one, that ChartObject (by name or position).</summary>
        Public Function ChartObjects(Optional Index As Object = Nothing) As Object
            Dim co As New ChartObjects(CType(Me, Worksheet))
            If IsOmitted(Index) Then Return co
            Return co.Item(Index)
        End Function

        Friend Function PivotTableList() As List(Of PivotTable)
            Return m_Pivots
        End Function

        Public Function PivotTables(Optional Index As Object = Nothing) As Object
            Dim pts As New PivotTables(CType(Me, Worksheet))
            If IsOmitted(Index) Then Return pts
            Return pts.Item(Index)
        End Function

        ' ---------------------------------------------------------------- protection

        Public ReadOnly Property ProtectContents As Boolean
            Get
                Return m_XL.IsProtected
            End Get
        End Property

        Public ReadOnly Property ProtectDrawingObjects As Boolean
            Get
                Return m_XL.IsProtected AndAlso Not m_XL.Protection.AllowedElements.HasFlag(XLSheetProtectionElements.EditObjects)
            End Get
        End Property

        Public ReadOnly Property ProtectScenarios As Boolean
            Get
                Return m_XL.IsProtected AndAlso Not m_XL.Protection.AllowedElements.HasFlag(XLSheetProtectionElements.EditScenarios)
            End Get
        End Property

        Public Sub Protect(Optional Password As Object = Nothing, Optional DrawingObjects As Object = Nothing, Optional Contents As Object = Nothing, Optional Scenarios As Object = Nothing, Optional UserInterfaceOnly As Object = Nothing)
            If IsOmitted(Password) Then m_XL.Protect() Else m_XL.Protect(CStr(Password))
        End Sub

        ''' <summary>A wrong password throws, as in Excel.</summary>
        Public Sub Unprotect(Optional Password As Object = Nothing)
            If Not m_XL.IsProtected Then Return
            Try
                If IsOmitted(Password) Then m_XL.Unprotect() Else m_XL.Unprotect(CStr(Password))
            Catch ex As Exception
                Throw New COMException("The password you supplied is not correct.")
            End Try
        End Sub

        ' ---------------------------------------------------------------- activation, deletion, copying

        Public Sub Activate()
            Dim wb = m_Workbook
            wb.Activate()
            If Not m_XL.TabSelected Then
                ' a sheet outside the selected sheets ends their group; one inside keeps it
                For Each s In wb.m_Sheets
                    s.m_XL.TabSelected = False
                Next
                m_XL.TabSelected = True
            End If
            Dim was = TryCast(wb.ActiveSheet, Worksheet)
            If was Is Me Then Return
            wb.m_ActiveSheet = CType(Me, Worksheet)
            App.m_Selection = Nothing
            App.m_ActiveChart = Nothing
            If was IsNot Nothing Then App.OnSheetDeactivate(was)
            App.OnSheetActivate(Me)
        End Sub

        ''' <summary>Replace:=False adds the sheet to the selected sheets (the active sheet stays); else it alone is selected and active.</summary>
        Public Sub [Select](Optional Replace As Object = Nothing)
            If Not IsOmitted(Replace) AndAlso Not CBool(Replace) Then
                Dim act = TryCast(m_Workbook.ActiveSheet, Worksheet)
                If act IsNot Nothing Then act.m_XL.TabSelected = True
                m_XL.TabSelected = True
                Return
            End If
            If m_XL.TabSelected Then
                For Each s In m_Workbook.m_Sheets
                    s.m_XL.TabSelected = False
                Next
            End If
            Activate()
        End Sub

        ''' <summary>Deletes the sheet (the last visible sheet can't go).</summary>
        Public Sub Delete()
            If m_Workbook.m_Sheets.Count <= 1 Then Throw New COMException("A workbook must contain at least one visible worksheet.")
            DeleteNow()
        End Sub

        Friend Sub DeleteNow()
            Dim wasActive = m_Workbook.m_ActiveSheet Is Me
            m_XL.Delete()
            m_Workbook.m_Sheets.Remove(CType(Me, Worksheet))
            m_Deleted = True
            m_Workbook.Saved = False
            If wasActive Then
                m_Workbook.m_ActiveSheet = Nothing
                Dim nxt = TryCast(m_Workbook.ActiveSheet, Worksheet)
                If nxt IsNot Nothing AndAlso m_Workbook.m_App.m_ActiveWorkbook Is m_Workbook Then App.OnSheetActivate(nxt)
            End If
        End Sub

        Friend Function CopyTo(target As Workbook, position As Integer) As Worksheet
            Dim newName = Name
            Dim k = 2
            While target.m_Sheets.Any(Function(s) String.Equals(s.Name, newName, StringComparison.OrdinalIgnoreCase))
                newName = Name & " (" & k & ")" : k += 1
            End While
            Dim x As IXLWorksheet
            If target Is m_Workbook Then
                x = m_XL.CopyTo(newName, position)
            Else
                x = m_XL.CopyTo(target.XL, newName, position)
            End If
            Dim ws As New Worksheet(target, x)
            target.m_Sheets.Insert(position - 1, ws)
            For Each sh In m_Shapes.List
                ws.m_Shapes.AddCopy(sh)
            Next
            target.Saved = False
            Return ws
        End Function

        Public Sub Copy(Optional Before As Object = Nothing, Optional After As Object = Nothing)
            Dim s As New Sheets(m_Workbook, New List(Of Worksheet) From {CType(Me, Worksheet)})
            s.Copy(Before, After)
        End Sub

        Public Sub Move(Optional Before As Object = Nothing, Optional After As Object = Nothing)
            Dim target As Worksheet = CType(If(IsOmitted(Before), After, Before), Worksheet)
            m_Workbook.m_Sheets.Remove(CType(Me, Worksheet))
            Dim pos = m_Workbook.m_Sheets.IndexOf(target) + If(IsOmitted(Before), 1, 0)
            m_Workbook.m_Sheets.Insert(pos, CType(Me, Worksheet))
            m_XL.Position = pos + 1
        End Sub

        ''' <summary>Pastes the clipboard: cells at Destination (or the selection), a picture as a Picture shape, a copied shape or chart as a copy of it.</summary>
        Public Sub Paste(Optional Destination As Object = Nothing, Optional Link As Object = Nothing)
            Dim content = Global.Microsoft.Office.Core.OfficeClipboard.Content
            If content Is Nothing Then Throw New COMException("Paste method of Worksheet class failed (the clipboard is empty).")
            Dim at = If(IsOmitted(Destination), SelectedRange, CType(Destination, Range))
            If Global.Microsoft.Office.Core.OfficeClipboard.AsPicture Then
                Dim pic = m_Shapes.AddPictureOf(content, CSng(CDbl(at.Left)), CSng(CDbl(at.Top)))
                App.m_Selection = New Picture(pic)
                Return
            End If
            If TypeOf content Is Range Then
                CType(content, Range).PasteInto(at, XlPasteType.xlPasteAll, False)
            ElseIf TypeOf content Is Shape Then
                Dim sh = m_Shapes.AddCopy(CType(content, Shape))
                App.m_Selection = sh.SelectionObject()
            ElseIf TypeOf content Is Chart Then
                Dim sh = m_Shapes.AddCopy(CType(content, Chart).Shape)
                App.m_Selection = sh.SelectionObject()
            Else
                Throw New COMException("Paste method of Worksheet class failed.")
            End If
        End Sub

        Public Sub ExportAsFixedFormat(Type As XlFixedFormatType, Optional Filename As Object = Nothing, Optional Quality As Object = Nothing, Optional IncludeDocProperties As Object = Nothing, Optional IgnorePrintAreas As Object = Nothing, Optional From As Object = Nothing, Optional [To] As Object = Nothing, Optional OpenAfterPublish As Object = Nothing, Optional FixedFormatExtClassPtr As Object = Nothing)
            PdfWriter.WriteRanges(CStr(Filename), {UsedRange})
        End Sub

        Public Sub Calculate()
            m_XL.RecalculateAllFormulas()
            App.OnSheetCalculate(Me)
        End Sub

    End Class

    Public Class Worksheet
        Inherits _Worksheet

        Friend Sub New(wb As Workbook, x As IXLWorksheet)
            Init(wb, x)
        End Sub
    End Class

End Namespace
