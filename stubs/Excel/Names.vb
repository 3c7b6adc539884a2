' Stand-in for Microsoft.Office.Interop.Excel.Names / Name: defined names of a workbook (and those local to a
' sheet, shown as Sheet1!Name), kept as ClosedXML defined names so formulas use them and .xlsx files keep them.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' Defined names of a workbook and of its sheets live in ClosedXML's DefinedNames collections,
    ''' and each Names or Name object here only wraps one of them. A Names built without a sheet
    ''' lists the workbook's names first and then each sheet's local names in sheet order, while one
    ''' built with a sheet sees only that sheet's names. Lookups split an optional "Sheet!" or
    ''' "Book!" prefix and search the matching collection, and an unqualified name tries the
    ''' workbook before the active sheet. Name renames by deleting and re-adding the defined name,
    ''' carrying over its reference, visibility and comment. A name with no plain reference is
    ''' resolved by evaluating OFFSET or INDEX, with nesting capped at ten levels.
    ''' </summary>
    Public Class Names
        Implements IEnumerable

        Private ReadOnly m_Workbook As Workbook
        Private ReadOnly m_Sheet As Worksheet   ' Nothing: the workbook's names (all of them)

        Friend Sub New(wb As Workbook, sheet As Worksheet)
            m_Workbook = wb : m_Sheet = sheet
        End Sub

        Private Function All() As List(Of Name)
            Dim res As New List(Of Name)
            If m_Sheet Is Nothing Then
                For Each dn In m_Workbook.XL.DefinedNames
                    res.Add(New Name(m_Workbook, Nothing, dn))
                Next
                For Each ws In m_Workbook.m_Sheets
                    For Each dn In ws.XL.DefinedNames
                        res.Add(New Name(m_Workbook, ws, dn))
                    Next
                Next
            Else
                For Each dn In m_Sheet.XL.DefinedNames
                    res.Add(New Name(m_Workbook, m_Sheet, dn))
                Next
            End If
            Return res
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return All().Count
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return If(CObj(m_Sheet), m_Workbook)
            End Get
        End Property

        ''' <summary>Finds a name: "Name" (the workbook's, else the active sheet's local one) or "Sheet1!Name"; Nothing if none.</summary>
        Friend Function Find(text As String) As Name
            Dim book As String = Nothing, sheetName As String = Nothing, rest As String = Nothing
            SplitSheet(text, book, sheetName, rest)
            If sheetName IsNot Nothing Then
                Dim ws = m_Workbook.m_Sheets.FirstOrDefault(Function(s) String.Equals(s.Name, sheetName, StringComparison.OrdinalIgnoreCase))
                If ws Is Nothing Then
                    ' "Book1.xlsx!Name": the workbook's own name
                    If String.Equals(sheetName, m_Workbook.Name, StringComparison.OrdinalIgnoreCase) OrElse
                       String.Equals(sheetName, IO.Path.GetFileNameWithoutExtension(m_Workbook.Name), StringComparison.OrdinalIgnoreCase) Then
                        Return FindIn(Nothing, rest)
                    End If
                    Return Nothing
                End If
                If m_Sheet IsNot Nothing AndAlso ws IsNot m_Sheet Then Return Nothing
                Return FindIn(ws, rest)
            End If
            If m_Sheet IsNot Nothing Then Return FindIn(m_Sheet, rest)
            Dim n = FindIn(Nothing, rest)
            If n IsNot Nothing Then Return n
            Dim act = TryCast(m_Workbook.ActiveSheet, Worksheet)
            If act IsNot Nothing Then Return FindIn(act, rest)
            Return Nothing
        End Function

        Private Function FindIn(ws As Worksheet, plain As String) As Name
            Dim dn As IXLDefinedName = Nothing
            Dim coll = If(ws Is Nothing, m_Workbook.XL.DefinedNames, ws.XL.DefinedNames)
            If coll.TryGetValue(plain, dn) Then Return New Name(m_Workbook, ws, dn)
            Return Nothing
        End Function

        ''' <summary>The cells a name stands for (Nothing when it is unknown or no reference).</summary>
        Friend Function TryRange(text As String, context As Worksheet) As Range
            Dim n As Name = Nothing
            If context IsNot Nothing AndAlso Not text.Contains("!") Then n = New Names(m_Workbook, context).Find(text)
            If n Is Nothing Then n = New Names(m_Workbook, Nothing).Find(text)
            If n Is Nothing Then Return Nothing
            Return n.TryRefersToRange()
        End Function

        ''' <summary>By name or 1-based position; an unknown name throws, as Excel's does.</summary>
        Public Function Item(Optional Index As Object = Nothing, Optional IndexLocal As Object = Nothing, Optional RefersTo As Object = Nothing) As Name
            Dim key = If(IsOmitted(Index), IndexLocal, Index)
            If TypeOf key Is String Then
                Dim n = Find(CStr(key))
                If n Is Nothing Then Throw New COMException("Invalid name: '" & CStr(key) & "' is not defined.", -2146827284)
                Return n
            End If
            If Not IsOmitted(key) Then
                Dim i = CInt(key)
                Dim list = All()
                If i < 1 OrElse i > list.Count Then Throw New COMException("Invalid index " & i & ".", -2146827284)
                Return list(i - 1)
            End If
            If Not IsOmitted(RefersTo) Then
                Dim target = CStr(RefersTo).TrimStart("="c).Replace("$", "")
                For Each n In All()
                    If String.Equals(CStr(n.RefersTo).TrimStart("="c).Replace("$", ""), target, StringComparison.OrdinalIgnoreCase) Then Return n
                Next
            End If
            Throw New COMException("Invalid name.", -2146827284)
        End Function

        Default Public ReadOnly Property _Default(Index As Object, Optional IndexLocal As Object = Nothing, Optional RefersTo As Object = Nothing) As Name
            Get
                Return Item(Index, IndexLocal, RefersTo)
            End Get
        End Property

        ''' <summary>Defines (or redefines) a name. "Sheet1!Name", or Add on a sheet's Names, makes it local to that sheet.</summary>
        Public Function Add(Optional Name As Object = Nothing, Optional RefersTo As Object = Nothing, Optional Visible As Object = Nothing, Optional MacroType As Object = Nothing, Optional ShortcutKey As Object = Nothing, Optional Category As Object = Nothing, Optional NameLocal As Object = Nothing, Optional RefersToLocal As Object = Nothing, Optional CategoryLocal As Object = Nothing, Optional RefersToR1C1 As Object = Nothing, Optional RefersToR1C1Local As Object = Nothing) As Name
            ' MacroType, ShortcutKey, Category and CategoryLocal are accepted but never used here,
            ' whereas Excel uses them to make a name refer to a macro or a user-defined function.
            Dim nm = CStr(If(IsOmitted(Name), NameLocal, Name))
            Dim target As Object = RefersTo
            If IsOmitted(target) Then target = RefersToLocal
            If IsOmitted(target) AndAlso Not IsOmitted(RefersToR1C1) Then target = R1C1ToA1(CStr(RefersToR1C1))
            If IsOmitted(target) AndAlso Not IsOmitted(RefersToR1C1Local) Then target = R1C1ToA1(CStr(RefersToR1C1Local))
            If IsOmitted(target) Then Throw New COMException("Names.Add needs RefersTo.")
            Dim ws = m_Sheet
            Dim book As String = Nothing, sheetName As String = Nothing, plain As String = Nothing
            SplitSheet(nm, book, sheetName, plain)
            If sheetName IsNot Nothing Then
                ws = m_Workbook.m_Sheets.FirstOrDefault(Function(s) String.Equals(s.Name, sheetName, StringComparison.OrdinalIgnoreCase))
                If ws Is Nothing Then Throw New COMException("No sheet '" & sheetName & "' for the name '" & nm & "'.")
            End If
            If Not IsValidName(plain) Then Throw New COMException("The syntax of this name isn't correct: '" & plain & "'.")
            Dim coll = If(ws Is Nothing, m_Workbook.XL.DefinedNames, ws.XL.DefinedNames)
            Dim formula = Name_.FormulaText(target)
            Dim dn As IXLDefinedName = Nothing
            If coll.TryGetValue(plain, dn) Then
                dn.SetRefersTo(formula)
            Else
                dn = coll.Add(plain, formula)
            End If
            If Not IsOmitted(Visible) Then dn.Visible = CBool(Visible)
            m_Workbook.Saved = False
            Return New Name(m_Workbook, ws, dn)
        End Function

        Private Shared Function IsValidName(n As String) As Boolean
            If String.IsNullOrEmpty(n) OrElse n.Length > 255 Then Return False
            If Not (Char.IsLetter(n(0)) OrElse n(0) = "_"c OrElse n(0) = "\"c) Then Return False
            For Each ch In n
                If Not (Char.IsLetterOrDigit(ch) OrElse ch = "_"c OrElse ch = "."c OrElse ch = "\"c OrElse ch = "?"c) Then Return False
            Next
            Dim a As XlArea
            If TryParseArea(n, a) Then Return False
            If Regex.IsMatch(n, "^[Rr]\d*([Cc]\d*)?$") OrElse Regex.IsMatch(n, "^[Cc]\d*$") Then Return False
            Return True
        End Function

        ''' <summary>R1C1 absolute references (=Sheet1!R1C1:R3C2) in A1 form.</summary>
        Private Shared Function R1C1ToA1(text As String) As String
            ' Only absolute RnCn pairs are rewritten, so relative forms such as R[1]C[2] pass
            ' through unchanged, whereas Excel's RefersToR1C1 accepts relative references as well.
            Return Regex.Replace(text, "R(\d+)C(\d+)", Function(m) "$" & ColLetters(CInt(m.Groups(2).Value)) & "$" & m.Groups(1).Value)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return All().GetEnumerator()
        End Function
    End Class

    ' helper shared by Names and Name (a module can't be named after the class)
    Friend Module Name_
        ''' <summary>What a name refers to, as formula text without '=': a Range's sheet address, or the text given.</summary>
        Public Function FormulaText(target As Object) As String
            If TypeOf target Is Range Then Return CType(target, Range).SheetAddress
            If TypeOf target Is String Then
                Dim s = CStr(target).Trim()
                If s.StartsWith("=") Then Return s.Substring(1)
                Return """" & s.Replace("""", """""") & """"
            End If
            Return Literal(target)
        End Function
    End Module

    Public Class Name
        Private ReadOnly m_Workbook As Workbook
        Private ReadOnly m_Sheet As Worksheet
        Private ReadOnly m_DN As IXLDefinedName

        Friend Sub New(wb As Workbook, sheet As Worksheet, dn As IXLDefinedName)
            m_Workbook = wb : m_Sheet = sheet : m_DN = dn
        End Sub

        Public ReadOnly Property Parent As Object
            Get
                Return If(CObj(m_Sheet), m_Workbook)
            End Get
        End Property

        ''' <summary>"Name", or "Sheet1!Name" for a name local to a sheet.</summary>
        Public Property Name As String
            Get
                If m_Sheet Is Nothing Then Return m_DN.Name
                Return QuoteSheet(m_Sheet.Name) & "!" & m_DN.Name
            End Get
            Set(value As String)
                Dim book As String = Nothing, sheetName As String = Nothing, plain As String = Nothing
                SplitSheet(value, book, sheetName, plain)
                Dim coll = If(m_Sheet Is Nothing, m_Workbook.XL.DefinedNames, m_Sheet.XL.DefinedNames)
                Dim refers = m_DN.RefersTo
                Dim visible = m_DN.Visible, comment = m_DN.Comment
                coll.Delete(m_DN.Name)
                Dim dn = coll.Add(plain, refers)
                dn.Visible = visible : dn.Comment = comment
                m_Workbook.Saved = False
            End Set
        End Property

        Public ReadOnly Property NameLocal As String
            Get
                Return Name
            End Get
        End Property

        ''' <summary>"=Sheet1!$A$1:$B$2", "=OFFSET(...)", "=5"...; set a Range or formula text.</summary>
        Public Property RefersTo As Object
            Get
                Return "=" & m_DN.RefersTo
            End Get
            Set(value As Object)
                m_DN.SetRefersTo(Name_.FormulaText(value))
                m_Workbook.Saved = False
            End Set
        End Property

        Public Property RefersToLocal As Object
            Get
                ' This gives and takes exactly the text of RefersTo, whereas Excel's RefersToLocal
                ' uses the user's language and list separators.
                Return RefersTo
            End Get
            Set(value As Object)
                RefersTo = value
            End Set
        End Property

        Friend Function TryRefersToRange() As Range
            Dim text = m_DN.RefersTo
            If String.IsNullOrEmpty(text) Then Return Nothing
            Dim r = Worksheet.TryResolve(m_Workbook.m_App, If(m_Sheet, TryCast(m_Workbook.ActiveSheet, Worksheet)), text)
            If r IsNot Nothing Then Return r
            ' a formula that gives cells: OFFSET(ref, rows, cols[, height, width]) or INDEX(range, row[, col])
            Return ReferenceFormula(text, If(m_Sheet, TryCast(m_Workbook.ActiveSheet, Worksheet)))
        End Function

        Private Function ReferenceFormula(text As String, context As Worksheet, Optional depth As Integer = 0) As Range
            If depth > 10 Then Return Nothing
            Dim t = text.Trim()
            If t.StartsWith("=") Then t = t.Substring(1).Trim()
            Dim direct = Worksheet.TryResolve(m_Workbook.m_App, context, t)
            If direct IsNot Nothing Then Return direct
            Dim open = t.IndexOf("("c)
            If open < 0 OrElse Not t.EndsWith(")") Then Return Nothing
            Dim fn = t.Substring(0, open).Trim().ToUpperInvariant()
            Dim args = SplitTop(t.Substring(open + 1, t.Length - open - 2), ","c)
            Dim num = Function(a As String) As Integer
                          Dim v = context.XL.Evaluate(a.Trim())
                          Return CInt(Math.Truncate(v.GetUnifiedNumber()))
                      End Function
            Select Case fn
                Case "OFFSET"
                    If args.Count < 3 Then Return Nothing
                    Dim b = ReferenceFormula(args(0), context, depth + 1)
                    If b Is Nothing Then Return Nothing
                    Dim a = b.First
                    Dim r1 = a.R1 + num(args(1)), c1 = a.C1 + num(args(2))
                    Dim h = If(args.Count > 3 AndAlso args(3).Trim() <> "", num(args(3)), a.Rows)
                    Dim w = If(args.Count > 4 AndAlso args(4).Trim() <> "", num(args(4)), a.Cols)
                    If r1 < 1 OrElse c1 < 1 OrElse h < 1 OrElse w < 1 Then Return Nothing
                    Return New Range(b.m_Sheet, New XlArea(r1, c1, Math.Min(MaxRows, r1 + h - 1), Math.Min(MaxCols, c1 + w - 1)))
                Case "INDEX"
                    If args.Count < 2 Then Return Nothing
                    Dim b = ReferenceFormula(args(0), context, depth + 1)
                    If b Is Nothing Then Return Nothing
                    Dim a = b.First
                    Dim r = num(args(1)), c = If(args.Count > 2 AndAlso args(2).Trim() <> "", num(args(2)), If(a.Cols = 1, 1, 0))
                    If a.Rows = 1 AndAlso args.Count = 2 Then c = r : r = 1
                    Dim rr1 = If(r = 0, a.R1, a.R1 + r - 1), rr2 = If(r = 0, a.R2, a.R1 + r - 1)
                    Dim cc1 = If(c = 0, a.C1, a.C1 + c - 1), cc2 = If(c = 0, a.C2, a.C1 + c - 1)
                    Return New Range(b.m_Sheet, New XlArea(rr1, cc1, rr2, cc2))
            End Select
            Return Nothing
        End Function

        ''' <summary>The cells the name refers to; a name that is no reference throws, as in Excel.</summary>
        Public ReadOnly Property RefersToRange As Range
            Get
                Dim r = TryRefersToRange()
                If r Is Nothing Then Throw New COMException("Application-defined or object-defined error: '" & Name & "' refers to no cells.")
                Return r
            End Get
        End Property

        Public Property Comment As String
            Get
                Return If(m_DN.Comment, "")
            End Get
            Set(value As String)
                m_DN.Comment = value
                m_Workbook.Saved = False
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return m_DN.Visible
            End Get
            Set(value As Boolean)
                m_DN.Visible = value
            End Set
        End Property

        Public Sub Delete()
            m_DN.Delete()
            m_Workbook.Saved = False
        End Sub

        Public Overrides Function ToString() As String
            Return CStr(RefersTo)
        End Function
    End Class

End Namespace
