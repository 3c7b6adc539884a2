Imports System.Text.RegularExpressions
Imports Microsoft.Office.Interop

Partial Public Class VELBENO_Productivity

#Region "Formula helpers"

    ''' <summary>
    ''' Splits a formula into its parts outside and inside literals ("text" and 'sheet names', a
    ''' doubled quote staying inside); Item2 is True for a literal.
    ''' </summary>
    Private Shared Function FormulaParts(formula As String) As List(Of Tuple(Of String, Boolean))
        Dim parts As New List(Of Tuple(Of String, Boolean))
        Dim outside As New System.Text.StringBuilder
        Dim i As Integer = 0
        While i < formula.Length
            Dim ch As Char = formula(i)
            If ch = """"c OrElse ch = "'"c Then
                If outside.Length > 0 Then parts.Add(Tuple.Create(outside.ToString(), False))
                outside.Clear()
                Dim j As Integer = i + 1
                While j < formula.Length
                    If formula(j) = ch Then
                        If j + 1 < formula.Length AndAlso formula(j + 1) = ch Then
                            j += 2
                            Continue While
                        End If
                        Exit While
                    End If
                    j += 1
                End While
                j = Math.Min(j, formula.Length - 1)
                parts.Add(Tuple.Create(formula.Substring(i, j - i + 1), True))
                i = j + 1
            Else
                outside.Append(ch)
                i += 1
            End If
        End While
        If outside.Length > 0 Then parts.Add(Tuple.Create(outside.ToString(), False))
        Return parts
    End Function

    ''' <summary>
    ''' Applies a change to the parts of a formula outside literals.
    ''' </summary>
    Private Shared Function MapOutside(formula As String, change As Func(Of String, String)) As String
        Return String.Concat(FormulaParts(formula).Select(Function(p) If(p.Item2, p.Item1, change(p.Item1))))
    End Function

    ''' <summary>
    ''' The position of the parenthesis closing the one at open, literals skipped; -1 if none.
    ''' </summary>
    Private Shared Function ClosingParen(formula As String, open As Integer) As Integer
        Dim depth As Integer = 0
        Dim pos As Integer = 0
        For Each part As Tuple(Of String, Boolean) In FormulaParts(formula)
            If Not part.Item2 Then
                For k As Integer = 0 To part.Item1.Length - 1
                    Dim p As Integer = pos + k
                    If p < open Then Continue For
                    If part.Item1(k) = "("c Then depth += 1
                    If part.Item1(k) = ")"c Then
                        depth -= 1
                        If depth = 0 Then Return p
                    End If
                Next
            End If
            pos += part.Item1.Length
        Next
        Return -1
    End Function

    ''' <summary>
    ''' True when the whole formula is one call, e.g. =IFERROR(...), of the function named.
    ''' </summary>
    Private Shared Function IsWrappedIn(formula As String, prefix As String) As Boolean
        If Not formula.StartsWith(prefix, StringComparison.OrdinalIgnoreCase) Then Return False
        Return ClosingParen(formula, prefix.Length - 1) = formula.Length - 1
    End Function

    ''' <summary>
    ''' The formula cells of the selection.
    ''' </summary>
    Private Shared Function FormulaCells(rng As Excel.Range) As List(Of Excel.Range)
        Return CellsOf(rng).Where(Function(c) IsFormulaCell(c)).ToList()
    End Function

    ''' <summary>
    ''' Sets a cell's formula, logging (not throwing) when Excel refuses it.
    ''' </summary>
    Private Shared Sub SetFormula(cell As Excel.Range, formula As String)
        Try
            cell.Formula = formula
        Catch ex As Exception
            Log.Error(ex, "Excel refused the formula " & formula & " in " & cell.Address(False, False))
        End Try
    End Sub

#End Region

#Region "VIEW"
    ''' <summary>
    ''' Zoom, gridlines, maximised view, frozen and split panes of the active window.
    ''' </summary>
    Public Class VIEW

        Private Shared Function Window() As Object
            Return XlApp().ActiveWindow
        End Function

        Private Shared Sub Zoom(direction As Integer)
            Dim win As Object = Window()
            Dim stepBy As Integer = Math.Max(1, My.Settings.ToolsOthersViewZoomInterval)
            Dim current As Double = CDbl(win.Zoom)
            ' Excel zooms from 10 to 400 percent.
            win.Zoom = Math.Max(10, Math.Min(400, current + direction * stepBy))
        End Sub

        ''' <summary>
        ''' Zooms in by the zoom interval of the settings.
        ''' </summary>
        Public Shared Sub ZoomIn()
            Try
                Zoom(1)
            Catch ex As Exception
                Log.Error(ex, "Error while zooming in")
            End Try
        End Sub

        Public Shared Sub ZoomOut()
            Try
                Zoom(-1)
            Catch ex As Exception
                Log.Error(ex, "Error while zooming out")
            End Try
        End Sub

        Public Shared Sub Gridlines_Cycle()
            Try
                Dim win As Object = Window()
                win.DisplayGridlines = Not CBool(win.DisplayGridlines)
            Catch ex As Exception
                Log.Error(ex, "Error while showing/hiding the gridlines")
            End Try
        End Sub

        ''' <summary>
        ''' Takes away what the view settings name (formula bar, headings, scroll bars, sheet tabs)
        ''' and goes full screen if they say so; a second click resets the view.
        ''' </summary>
        Public Shared Sub Maximize_View()
            Try
                If VELBENO_Language.MaxViewBool Then
                    Reset_View()
                    Exit Sub
                End If
                Dim app As Object = XlApp()
                Dim win As Object = Window()
                If My.Settings.ToolsOthersViewFormulaBar Then app.DisplayFormulaBar = False
                If My.Settings.ToolsOthersViewRowColHeadings Then win.DisplayHeadings = False
                If My.Settings.ToolsOthersViewHorizontalScroll Then win.DisplayHorizontalScrollBar = False
                If My.Settings.ToolsOthersViewVerticalScroll Then win.DisplayVerticalScrollBar = False
                If My.Settings.ToolsOthersViewWorkbookTabs Then win.DisplayWorkbookTabs = False
                If My.Settings.ToolsOthersViewFullscreen Then app.DisplayFullScreen = True
                VELBENO_Language.MaxViewBool = True
            Catch ex As Exception
                Log.Error(ex, "Error while maximizing the view")
            End Try
        End Sub

        ''' <summary>
        ''' Shows the formula bar, headings, scroll bars and sheet tabs again and leaves full screen.
        ''' </summary>
        Public Shared Sub Reset_View()
            Try
                Dim app As Object = XlApp()
                Dim win As Object = Window()
                app.DisplayFullScreen = False
                app.DisplayFormulaBar = True
                win.DisplayHeadings = True
                win.DisplayHorizontalScrollBar = True
                win.DisplayVerticalScrollBar = True
                win.DisplayWorkbookTabs = True
                VELBENO_Language.MaxViewBool = False
            Catch ex As Exception
                Log.Error(ex, "Error while resetting the view")
            End Try
        End Sub

        ''' <summary>
        ''' Freezes the panes above and left of the active cell, or unfreezes frozen panes.
        ''' </summary>
        Public Shared Sub Freeze_Unfreeze_Panes_Cycle()
            Try
                Dim win As Object = Window()
                If CBool(win.FreezePanes) Then
                    win.FreezePanes = False
                Else
                    win.FreezePanes = True
                End If
            Catch ex As Exception
                Log.Error(ex, "Error while freezing/unfreezing panes")
            End Try
        End Sub

        ''' <summary>
        ''' Splits the window at the active cell, or removes the split.
        ''' </summary>
        Public Shared Sub Split_Unsplit_Cycle()
            Try
                Dim win As Object = Window()
                If CBool(win.Split) Then
                    win.Split = False
                Else
                    win.Split = True
                End If
            Catch ex As Exception
                Log.Error(ex, "Error while splitting/unsplitting the window")
            End Try
        End Sub

    End Class
#End Region

#Region "FAST_FILL"
    ''' <summary>
    ''' Copies the first column (row) of the selection over the rest of it, relative references
    ''' moving along. A single column (row) is first stretched as far as the data beside it goes,
    ''' as double-clicking Excel's fill handle does.
    ''' </summary>
    Public Class FAST_FILL

        Private Shared Sub Fill(rng As Excel.Range, right As Boolean)
            Dim ws As Excel.Worksheet = rng.Worksheet
            Dim used As Integer() = UsedBounds(ws)
            For Each area As Excel.Range In AreasOf(rng)
                Dim top As Integer = area.Row
                Dim left As Integer = area.Column
                Dim bottom As Integer = top + area.Rows.Count - 1
                Dim rightmost As Integer = left + area.Columns.Count - 1
                Dim target As Object = area
                If right AndAlso area.Columns.Count = 1 AndAlso used IsNot Nothing Then
                    ' The row above or below shows how far the filled row should go.
                    Dim lastCol As Integer = left
                    For Each r As Integer In {top - 1, bottom + 1}
                        If r < 1 Then Continue For
                        Dim k As Integer = left + 1
                        While k <= used(3) AndAlso Not IsEmptyCell(CType(ws.Cells.Item(r, k), Excel.Range))
                            k += 1
                        End While
                        lastCol = Math.Max(lastCol, k - 1)
                    Next
                    If lastCol = left Then Continue For
                    target = ws.Range(ws.Cells.Item(top, left), ws.Cells.Item(bottom, lastCol))
                ElseIf Not right AndAlso area.Rows.Count = 1 AndAlso used IsNot Nothing Then
                    ' The column left or right shows how far the filled column should go.
                    Dim lastRow As Integer = top
                    For Each c As Integer In {left - 1, rightmost + 1}
                        If c < 1 Then Continue For
                        Dim k As Integer = top + 1
                        While k <= used(2) AndAlso Not IsEmptyCell(CType(ws.Cells.Item(k, c), Excel.Range))
                            k += 1
                        End While
                        lastRow = Math.Max(lastRow, k - 1)
                    Next
                    If lastRow = top Then Continue For
                    target = ws.Range(ws.Cells.Item(top, left), ws.Cells.Item(lastRow, rightmost))
                End If
                If right Then
                    target.FillRight()
                Else
                    target.FillDown()
                End If
            Next
        End Sub

        Public Shared Sub Right()
            OnSelection(Sub(rng) Fill(rng, True), "fast fill right")
        End Sub

        Public Shared Sub Down()
            OnSelection(Sub(rng) Fill(rng, False), "fast fill down")
        End Sub

    End Class
#End Region

#Region "FORMULA_AUDIT"
    ''' <summary>
    ''' Tracer arrows for every cell of the selection at once.
    ''' </summary>
    Public Class FORMULA_AUDIT

        ''' <summary>
        ''' Draws the precedent arrows of every formula of the selection.
        ''' </summary>
        Public Shared Sub Show_All_Precedents()
            OnSelection(Sub(rng)
                            For Each cell As Object In FormulaCells(rng)
                                cell.ShowPrecedents()
                            Next
                        End Sub, "show all precedents")
        End Sub

        ''' <summary>
        ''' Draws the dependent arrows of every non-empty cell of the selection.
        ''' </summary>
        Public Shared Sub Show_All_Dependents()
            OnSelection(Sub(rng)
                            For Each cell As Object In CellsOf(rng).Where(Function(c) Not IsEmptyCell(c))
                                cell.ShowDependents()
                            Next
                        End Sub, "show all dependents")
        End Sub

        Public Shared Sub Clear_Arrows()
            Try
                Dim ws As Object = XlApp().ActiveSheet
                If TypeOf ws Is Excel.Worksheet Then ws.ClearArrows()
            Catch ex As Exception
                Log.Error(ex, "Error while clearing the arrows")
            End Try
        End Sub

    End Class
#End Region

#Region "MODIFY_FORMULAS"
    ''' <summary>
    ''' Edits of the formulas (and constants) of the selection.
    ''' </summary>
    Public Class MODIFY_FORMULAS

        ''' <summary>
        ''' A cell reference (A1, $A$1, A$1, $A1) in a formula part outside literals; not part of a
        ''' name, a function name or a sheet name.
        ''' </summary>
        Private Shared ReadOnly CellReference As New Regex("(?<![A-Za-z0-9_.$\[])\$?([A-Za-z]{1,3})\$?([0-9]{1,7})(?![A-Za-z0-9_(!.\]])")

        ''' <summary>
        ''' Wraps every formula of the selection in IFERROR. mode: EMPTY gives "", ZERO gives 0 and
        ''' CUSTOM the text of the settings (as a number when it is one). Formulas already wrapped
        ''' stay as they are.
        ''' </summary>
        Public Shared Sub IfError_Wrap(mode As String)
            OnSelection(Sub(rng)
                            Dim fallback As String
                            Select Case mode
                                Case "EMPTY"
                                    fallback = """"""
                                Case "ZERO"
                                    fallback = "0"
                                Case Else
                                    Dim text As String = My.Settings.ToolsOthersIfErrorCustomText
                                    fallback = If(IsNumeric(text), text, """" & Replace(text, """", """""") & """")
                            End Select
                            For Each cell As Excel.Range In FormulaCells(rng)
                                Dim formula As String = CStr(cell.Formula)
                                If IsWrappedIn(formula, "=IFERROR(") Then Continue For
                                SetFormula(cell, "=IFERROR(" & formula.Substring(1) & "," & fallback & ")")
                            Next
                        End Sub, "iferror wrap")
        End Sub

        ''' <summary>
        ''' Makes every cell reference of the selected formulas absolute ($A$1).
        ''' </summary>
        Public Shared Sub Anchor_Formulas()
            OnSelection(Sub(rng)
                            For Each cell As Excel.Range In FormulaCells(rng)
                                Dim formula As String = CStr(cell.Formula)
                                Dim anchored As String = MapOutside(formula, Function(part) CellReference.Replace(part, AddressOf Anchor))
                                If anchored <> formula Then SetFormula(cell, anchored)
                            Next
                        End Sub, "anchor formulas")
        End Sub

        Private Shared Function Anchor(m As Match) As String
            Dim col As String = m.Groups(1).Value.ToUpperInvariant()
            Dim row As Long = CLng(m.Groups(2).Value)
            Dim colNumber As Integer = 0
            For Each ch As Char In col
                colNumber = colNumber * 26 + (AscW(ch) - AscW("A"c) + 1)
            Next
            ' Beyond column XFD or row 1048576 it is no reference (e.g. a name like LOG10).
            If colNumber > 16384 OrElse row < 1 OrElse row > 1048576 Then Return m.Value
            Return "$" & col & "$" & row.ToString(Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' Comments out the formulas of the selection (they become text showing the formula), or,
        ''' for cells already commented out, turns the text back into the formula.
        ''' </summary>
        Public Shared Sub Comment_Cell()
            OnSelection(Sub(rng)
                            For Each cell As Excel.Range In CellsOf(rng)
                                If IsFormulaCell(cell) Then
                                    ' The apostrophe makes Excel keep the rest as text.
                                    cell.Value = "'" & CStr(cell.Formula)
                                ElseIf TypeOf cell.Value Is String Then
                                    Dim text As String = CStr(cell.Value)
                                    If text.StartsWith("'=") Then text = text.Substring(1)
                                    If text.StartsWith("=") AndAlso text.Length > 1 Then SetFormula(cell, text)
                                End If
                            Next
                        End Sub, "comment cell")
        End Sub

        ''' <summary>
        ''' Removes unnecessary spaces: in text, leading, trailing and repeated spaces; in formulas,
        ''' the spaces around operators, commas and parentheses (literals and the space between two
        ''' references, Excel's intersection, stay).
        ''' </summary>
        Public Shared Sub Clean_Cells()
            OnSelection(Sub(rng)
                            Dim around As New Regex("\s*([=+\-*/^&<>,;:()%{}])\s*")
                            For Each cell As Excel.Range In CellsOf(rng)
                                If IsFormulaCell(cell) Then
                                    Dim formula As String = CStr(cell.Formula)
                                    Dim cleaned As String = MapOutside(formula, Function(part) around.Replace(part, "$1")).TrimEnd()
                                    If cleaned <> formula Then SetFormula(cell, cleaned)
                                ElseIf TypeOf cell.Value Is String Then
                                    Dim text As String = CStr(cell.Value)
                                    Dim cleaned As String = Regex.Replace(text.Replace(ChrW(160), " "c), " {2,}", " ").Trim()
                                    If cleaned <> text Then cell.Value = cleaned
                                End If
                            Next
                        End Sub, "clean cells")
        End Sub

        ''' <summary>
        ''' Flips the sign of numbers and formulas: a number is negated, a formula =X becomes
        ''' =-(X), and =-(X) becomes =X again.
        ''' </summary>
        Public Shared Sub Flip_Sign()
            OnSelection(Sub(rng)
                            For Each cell As Excel.Range In CellsOf(rng)
                                If IsFormulaCell(cell) Then
                                    Dim formula As String = CStr(cell.Formula)
                                    If IsWrappedIn(formula, "=-(") Then
                                        SetFormula(cell, "=" & formula.Substring(3, formula.Length - 4))
                                    Else
                                        SetFormula(cell, "=-(" & formula.Substring(1) & ")")
                                    End If
                                Else
                                    Dim v As Object = cell.Value
                                    If v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso Not TypeOf v Is Boolean AndAlso Not TypeOf v Is Date AndAlso IsNumeric(v) Then
                                        cell.Value = -CDbl(v)
                                    End If
                                End If
                            Next
                        End Sub, "flip sign")
        End Sub

        ''' <summary>
        ''' After a confirmation, replaces the names in the selected formulas with the references
        ''' they stand for (a name of another sheet's scope is left alone).
        ''' </summary>
        Public Shared Sub UnApply_Names()
            Dim rng As Excel.Range = SelectedRange()
            If rng Is Nothing Then Exit Sub
            If Not AskYesNo(VELBENO_Language.MsgUnapplyNames) Then Exit Sub
            OnSelection(Sub(sel)
                            Dim ws As Excel.Worksheet = sel.Worksheet
                            Dim names As Excel.Names = XlApp().ActiveWorkbook.Names
                            Dim replacements As New List(Of Tuple(Of Regex, String))
                            For i As Integer = 1 To names.Count
                                Dim n As Excel.Name = names.Item(i)
                                Dim fullName As String = n.Name
                                Dim shortName As String = fullName
                                Dim bang As Integer = fullName.LastIndexOf("!"c)
                                If bang >= 0 Then
                                    ' A sheet-scoped name applies on its own sheet only.
                                    Dim scope As String = fullName.Substring(0, bang).Trim("'"c)
                                    If Not String.Equals(scope, ws.Name, StringComparison.OrdinalIgnoreCase) Then Continue For
                                    shortName = fullName.Substring(bang + 1)
                                End If
                                If shortName.StartsWith("_xl", StringComparison.OrdinalIgnoreCase) Then Continue For
                                Dim refersTo As String = CStr(n.RefersTo)
                                If refersTo Is Nothing OrElse Not refersTo.StartsWith("=") OrElse refersTo.Contains("#REF!") Then Continue For
                                Dim target As String = refersTo.Substring(1)
                                ' A constant or formula name keeps its meaning inside parentheses.
                                If Regex.IsMatch(String.Concat(FormulaParts(target).Where(Function(p) Not p.Item2).Select(Function(p) p.Item1)), "[+\-*/^&<>=,;() ]") Then target = "(" & target & ")"
                                Dim pattern As New Regex("(?<![A-Za-z0-9_.\\!\[])" & Regex.Escape(shortName) & "(?![A-Za-z0-9_.(\[])", RegexOptions.IgnoreCase)
                                replacements.Add(Tuple.Create(pattern, target))
                            Next
                            ' Longer names first, so a name inside another name is not replaced first.
                            replacements = replacements.OrderByDescending(Function(t) t.Item1.ToString().Length).ToList()
                            For Each cell As Excel.Range In FormulaCells(sel)
                                Dim formula As String = CStr(cell.Formula)
                                Dim replaced As String = formula
                                For Each r As Tuple(Of Regex, String) In replacements
                                    replaced = MapOutside(replaced, Function(part) r.Item1.Replace(part, r.Item2.Replace("$", "$$")))
                                Next
                                If replaced <> formula Then SetFormula(cell, replaced)
                            Next
                        End Sub, "unapply names")
        End Sub

    End Class
#End Region

End Class
