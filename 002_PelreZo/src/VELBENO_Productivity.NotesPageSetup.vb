Imports Microsoft.Office.Interop

Partial Public Class VELBENO_Productivity

#Region "NOTES"
    ''' <summary>
    ''' Cell notes (Excel comments): add, format with the note styles of the settings (FrmToolNotes:
    ''' the style for new notes and three styles to cycle), delete, and show or hide.
    ''' </summary>
    Public Class NOTES

        ''' <summary>
        ''' One note style of the settings.
        ''' </summary>
        Private Class NoteStyle
            Public FillColor As System.Drawing.Color
            Public BorderColor As System.Drawing.Color
            Public FontColor As System.Drawing.Color
            Public Font As System.Drawing.Font
            Public Fit As Boolean
            Public BorderStyle As Integer
            Public FillPattern As Integer
            Public BorderWeight As Double
        End Class

        ''' <summary>
        ''' Style 0 is the one for new notes; 1 to 3 are the styles Format cycles through.
        ''' </summary>
        Private Shared Function Style(index As Integer) As NoteStyle
            Dim st As Global.PelreZo.My.MySettings = My.Settings
                Select Case index
                    Case 1
                        Return New NoteStyle With {.FillColor = st.ToolsNotesColorFill1, .BorderColor = st.ToolsNotesColorBorder1, .FontColor = st.ToolsNotesColorFont1, .Font = st.ToolsNotesFont1, .Fit = st.ToolsNotesFit1, .BorderStyle = st.ToolsNotesBorderStyle1, .FillPattern = st.ToolsNotesFillPattern1, .BorderWeight = st.ToolsNotesBorderWeight1}
                    Case 2
                        Return New NoteStyle With {.FillColor = st.ToolsNotesColorFill2, .BorderColor = st.ToolsNotesColorBorder2, .FontColor = st.ToolsNotesColorFont2, .Font = st.ToolsNotesFont2, .Fit = st.ToolsNotesFit2, .BorderStyle = st.ToolsNotesBorderStyle2, .FillPattern = st.ToolsNotesFillPattern2, .BorderWeight = st.ToolsNotesBorderWeight2}
                    Case 3
                        Return New NoteStyle With {.FillColor = st.ToolsNotesColorFill3, .BorderColor = st.ToolsNotesColorBorder3, .FontColor = st.ToolsNotesColorFont3, .Font = st.ToolsNotesFont3, .Fit = st.ToolsNotesFit3, .BorderStyle = st.ToolsNotesBorderStyle3, .FillPattern = st.ToolsNotesFillPattern3, .BorderWeight = st.ToolsNotesBorderWeight3}
                    Case Else
                        Return New NoteStyle With {.FillColor = st.ToolsNotesColorFillNew, .BorderColor = st.ToolsNotesColorBorderNew, .FontColor = st.ToolsNotesColorFontNew, .Font = st.ToolsNotesFontNew, .Fit = st.ToolsNotesFitNew, .BorderStyle = st.ToolsNotesBorderStyleNew, .FillPattern = st.ToolsNotesFillPatternNew, .BorderWeight = st.ToolsNotesBorderWeightNew}
                End Select
        End Function

        ''' <summary>
        ''' Formats a note's box and text. The border style index of the settings' list is the
        ''' dash style less one (0 solid, 1 square dots ...); fill pattern 0 is a solid fill, others
        ''' are the Office pattern of that number.
        ''' </summary>
        Private Shared Sub ApplyStyle(note As Object, s As NoteStyle)
            Dim shape As Object = note.Shape
            If s.FillPattern <= 0 Then
                shape.Fill.Solid()
            Else
                shape.Fill.Patterned(s.FillPattern)
                shape.Fill.BackColor.RGB = RGB(255, 255, 255)
            End If
            shape.Fill.ForeColor.RGB = XlColor(s.FillColor)
            shape.Line.ForeColor.RGB = XlColor(s.BorderColor)
            shape.Line.Weight = s.BorderWeight
            shape.Line.DashStyle = Math.Max(0, s.BorderStyle) + 1
            Dim font As Object = shape.TextFrame.Characters.Font
            font.Name = s.Font.Name
            font.Size = s.Font.SizeInPoints
            font.Bold = s.Font.Bold
            font.Italic = s.Font.Italic
            font.Underline = If(s.Font.Underline, 2, xlNone)
            font.Strikethrough = s.Font.Strikeout
            font.Color = XlColor(s.FontColor)
            shape.TextFrame.AutoSize = s.Fit
        End Sub

        ''' <summary>
        ''' The cycle style (1 to 3) a note has, 0 when it has none of them.
        ''' </summary>
        Private Shared Function StyleOf(note As Object) As Integer
            Dim shape As Object = note.Shape
            Dim fill As Integer = CInt(shape.Fill.ForeColor.RGB)
            Dim border As Integer = CInt(shape.Line.ForeColor.RGB)
            Dim fontColor As Integer = CInt(shape.TextFrame.Characters.Font.Color)
            For i As Integer = 1 To 3
                Dim s As NoteStyle = Style(i)
                If fill = XlColor(s.FillColor) AndAlso border = XlColor(s.BorderColor) AndAlso fontColor = XlColor(s.FontColor) Then Return i
            Next
            Return 0
        End Function

        ''' <summary>
        ''' The notes of a worksheet.
        ''' </summary>
        Private Shared Function NotesOf(ws As Excel.Worksheet) As List(Of Object)
            Dim result As New List(Of Object)
            Dim notes As Object = CType(ws, Object).Comments
            For i As Integer = 1 To CInt(notes.Count)
                result.Add(notes.Item(i))
            Next
            Return result
        End Function

        ''' <summary>
        ''' The notes of the cells of a range.
        ''' </summary>
        Private Shared Function NotesIn(rng As Excel.Range) As List(Of Object)
            Dim areas As List(Of Excel.Range) = AreasOf(rng)
            Return NotesOf(rng.Worksheet).Where(
                Function(note)
                    Dim cell As Excel.Range = CType(note.Parent, Excel.Range)
                    Return areas.Any(Function(a) cell.Row >= a.Row AndAlso cell.Row < a.Row + a.Rows.Count AndAlso cell.Column >= a.Column AndAlso cell.Column < a.Column + a.Columns.Count)
                End Function).ToList()
        End Function

        Private Shared Function NotesOnSheets(sheets As List(Of Object)) As List(Of Object)
            Return WorksheetsOf(sheets).SelectMany(Function(ws) NotesOf(ws)).ToList()
        End Function

        ''' <summary>
        ''' A note with no text but, at most, the author line Excel starts notes with.
        ''' </summary>
        Private Shared Function IsEmptyNote(note As Object) As Boolean
            Dim text As String = Trim(CStr(note.Text()))
            Dim author As String = ""
            Try
                author = Trim(CStr(XlApp().UserName))
            Catch
            End Try
            Return text = "" OrElse (author <> "" AndAlso text = author & ":")
        End Function

        ''' <summary>
        ''' Adds a note in the new-note style to the single selected cell and selects it for typing;
        ''' a cell that has a note gets its note selected.
        ''' </summary>
        Public Shared Sub Add()
            Try
                Dim rng As Excel.Range = SelectedRange()
                If rng Is Nothing Then Exit Sub
                If rng.CountLarge <> 1 Then
                    MsgBox(VELBENO_Language.MsgNotesAddInput, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
                    Exit Sub
                End If
                Dim cell As Object = rng
                Dim note As Object = cell.Comment
                If note Is Nothing Then
                    note = cell.AddComment("")
                    ApplyStyle(note, Style(0))
                End If
                Try
                    note.Shape.Select()
                Catch ex As Exception
                    Log.Info("The note could not be selected for typing: " & ex.Message)
                End Try
            Catch ex As Exception
                Log.Error(ex, "Error while adding a note")
            End Try
        End Sub

        ''' <summary>
        ''' Gives the notes of the selection the style after the first note's one; with no note in
        ''' the selection, after a confirmation, all notes of the selected sheets.
        ''' </summary>
        Public Shared Sub Format()
            Try
                Dim rng As Excel.Range = SelectedRange()
                If rng Is Nothing Then Exit Sub
                Dim notes As List(Of Object) = NotesIn(rng)
                If notes.Count = 0 Then
                    If Not AskYesNo(VELBENO_Language.MsgNotesFormatInput) Then Exit Sub
                    notes = NotesOnSheets(SelectedSheets())
                End If
                If notes.Count = 0 Then Exit Sub
                Dim s As NoteStyle = Style(NextStep(StyleOf(notes(0)), 3))
                For Each note As Object In notes
                    ApplyStyle(note, s)
                Next
            Catch ex As Exception
                Log.Error(ex, "Error while formatting notes")
            End Try
        End Sub

        ''' <summary>
        ''' Deletes the notes of the selected cells. With a single cell without a note selected, it
        ''' offers to delete every note of the selected sheets and reports how many went.
        ''' </summary>
        Public Shared Sub Delete()
            Try
                Dim rng As Excel.Range = SelectedRange()
                If rng Is Nothing Then Exit Sub
                Dim notes As List(Of Object) = NotesIn(rng)
                If rng.CountLarge > 1 OrElse notes.Count > 0 Then
                    For Each note As Object In notes
                        note.Delete()
                    Next
                    If rng.CountLarge > 1 Then MsgBox(VELBENO_Language.MsgNotesDeleteInfo, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
                    Exit Sub
                End If
                If Not AskYesNo(VELBENO_Language.MsgNotesDelete) Then Exit Sub
                notes = NotesOnSheets(SelectedSheets())
                For Each note As Object In notes
                    note.Delete()
                Next
                MsgBox(notes.Count & VELBENO_Language.MsgNotesDeleteCounter, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            Catch ex As Exception
                Log.Error(ex, "Error while deleting notes")
            End Try
        End Sub

        ''' <summary>
        ''' Deletes the empty notes of the selection, or, with a single cell selected and after a
        ''' confirmation, those of the selected sheets; reports how many went.
        ''' </summary>
        Public Shared Sub Delete_Empty()
            Try
                Dim rng As Excel.Range = SelectedRange()
                If rng Is Nothing Then Exit Sub
                Dim notes As List(Of Object)
                If rng.CountLarge > 1 Then
                    notes = NotesIn(rng)
                Else
                    Dim sheets As List(Of Object) = SelectedSheets()
                    If Not AskYesNo(If(sheets.Count > 1, VELBENO_Language.MsgNotesDeleteEmpty, VELBENO_Language.MsgNotesDeleteEmptyActive)) Then Exit Sub
                    notes = NotesOnSheets(sheets)
                End If
                Dim empty As List(Of Object) = notes.Where(Function(n) IsEmptyNote(n)).ToList()
                For Each note As Object In empty
                    note.Delete()
                Next
                MsgBox(empty.Count & VELBENO_Language.MsgNotesDeleteEmptyCounter, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
            Catch ex As Exception
                Log.Error(ex, "Error while deleting empty notes")
            End Try
        End Sub

        Private Shared Sub SetVisible(sheets As List(Of Object), visible As Boolean, what As String)
            Try
                For Each note As Object In NotesOnSheets(sheets)
                    note.Visible = visible
                Next
            Catch ex As Exception
                Log.Error(ex, "Error while running " & what)
            End Try
        End Sub

        Public Shared Sub Show_On_All_Sheets()
            SetVisible(AllSheets(), True, "notes show on all sheets")
        End Sub

        Public Shared Sub Show_On_Selected_Sheets()
            SetVisible(SelectedSheets(), True, "notes show on selected sheets")
        End Sub

        Public Shared Sub Hide_On_All_Sheets()
            SetVisible(AllSheets(), False, "notes hide on all sheets")
        End Sub

        Public Shared Sub Hide_On_Selected_Sheets()
            SetVisible(SelectedSheets(), False, "notes hide on selected sheets")
        End Sub

    End Class
#End Region

#Region "PAGE_SETUP"
    ''' <summary>
    ''' Print areas and page breaks.
    ''' </summary>
    Public Class PAGE_SETUP

        ''' <summary>
        ''' The print area for a sheet: the selected cells when more than one is selected, else the
        ''' sheet's used range.
        ''' </summary>
        Private Shared Function AreaFor(ws As Excel.Worksheet) As String
            Dim rng As Excel.Range = SelectedRange()
            If rng IsNot Nothing AndAlso rng.CountLarge > 1 Then Return rng.Address()
            Return ws.UsedRange.Address()
        End Function

        Public Shared Sub Print_Area_Add_Active()
            Try
                Dim ws As Object = XlApp().ActiveSheet
                If Not TypeOf ws Is Excel.Worksheet Then Exit Sub
                ws.PageSetup.PrintArea = AreaFor(CType(ws, Excel.Worksheet))
            Catch ex As Exception
                Log.Error(ex, "Error while setting the print area of the active sheet")
            End Try
        End Sub

        Public Shared Sub Print_Area_Add_Selected()
            Try
                For Each ws As Object In WorksheetsOf(SelectedSheets())
                    ws.PageSetup.PrintArea = AreaFor(CType(ws, Excel.Worksheet))
                Next
            Catch ex As Exception
                Log.Error(ex, "Error while setting the print area of the selected sheets")
            End Try
        End Sub

        ''' <summary>
        ''' Removes the print area of the selected sheets.
        ''' </summary>
        Public Shared Sub Remove_Print_Area()
            Try
                For Each ws As Object In WorksheetsOf(SelectedSheets())
                    ws.PageSetup.PrintArea = ""
                Next
            Catch ex As Exception
                Log.Error(ex, "Error while removing the print area")
            End Try
        End Sub

        Public Shared Sub Hide_Show_Page_Breaks_Cycle()
            Try
                Dim ws As Object = XlApp().ActiveSheet
                If Not TypeOf ws Is Excel.Worksheet Then Exit Sub
                ws.DisplayPageBreaks = Not CBool(ws.DisplayPageBreaks)
            Catch ex As Exception
                Log.Error(ex, "Error while showing/hiding page breaks")
            End Try
        End Sub

    End Class
#End Region

End Class
