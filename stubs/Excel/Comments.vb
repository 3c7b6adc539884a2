' Stand-in for Microsoft.Office.Interop.Excel.Comments (Worksheet.Comments) and a note's box, Comment.Shape, with
' its fill, line and TextFrame (AutoSize, Characters.Font). The notes themselves are ClosedXML's; the box of each
' note is held here and written onto the ClosedXML note (colours, line, size, font of its text) when the workbook
' is saved. The pattern of a patterned fill has no place in ClosedXML and is kept here only.
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel
Imports Core = Microsoft.Office.Core

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>The notes of a sheet, row by row.</summary>
    Public Class Comments
        Private ReadOnly m_Sheet As Worksheet

        Friend Sub New(sheet As Worksheet)
            m_Sheet = sheet
        End Sub

        Private Function List() As List(Of Comment)
            Return m_Sheet.NoteCells().Select(Function(c) New Comment(New Range(m_Sheet, New XlArea(c.Address.RowNumber, c.Address.ColumnNumber, c.Address.RowNumber, c.Address.ColumnNumber)))).ToList()
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return m_Sheet.NoteCells().Count
            End Get
        End Property

        Public Function Item(Index As Integer) As Comment
            Dim l = List()
            If Index < 1 OrElse Index > l.Count Then Throw New COMException("The index into the specified collection is out of bounds.")
            Return l(Index - 1)
        End Function
    End Class

    Partial Public Class _Worksheet
        Private m_NoteShapes As Dictionary(Of IXLComment, Shape)
        Private m_NoteCount As Integer

        Public ReadOnly Property Comments As Comments
            Get
                Return New Comments(CType(Me, Worksheet))
            End Get
        End Property

        Friend Function NoteCells() As List(Of IXLCell)
            Return m_XL.CellsUsed(XLCellsUsedOptions.Comments).Where(Function(c) c.HasComment).
                OrderBy(Function(c) c.Address.RowNumber).ThenBy(Function(c) c.Address.ColumnNumber).ToList()
        End Function

        ''' <summary>The box of a note: made on first use from the note as ClosedXML holds it (read from a file or new).</summary>
        Friend Function NoteShape(note As IXLComment, cell As Range) As Shape
            If m_NoteShapes Is Nothing Then m_NoteShapes = New Dictionary(Of IXLComment, Shape)(New SameObject())
            Dim sh As Shape = Nothing
            If m_NoteShapes.TryGetValue(note, sh) Then Return sh
            m_NoteCount += 1
            ' MsoShapeType.msoComment = 4
            sh = New Shape(m_Shapes, CType(4, Core.MsoShapeType), 10000 + m_NoteCount, "Comment " & m_NoteCount)
            sh.Left = CSng(CDbl(cell.Left) + CDbl(cell.Width) + 11.25)
            sh.Top = CSng(Math.Max(0, CDbl(cell.Top) - 7.5))
            sh.Width = 108 : sh.Height = 59.25
            Dim st = note.Style
            sh.Fill.ForeColor.RGB = If(st.ColorsAndLines.FillColor.ColorType = XLColorType.Color, ColorFromXL(st.ColorsAndLines.FillColor), &HE1FFFF)
            sh.Line.ForeColor.RGB = ColorFromXL(st.ColorsAndLines.LineColor)
            sh.Line.Weight = CSng(st.ColorsAndLines.LineWeight)
            sh.TextFrame.AutoSize = st.Size.AutomaticSize
            Dim run = note.FirstOrDefault()
            If run IsNot Nothing Then
                Dim f = sh.TextFrame.Characters().Font
                f.Name = run.FontName : f.Size = run.FontSize : f.Bold = run.Bold : f.Italic = run.Italic
                f.Strikethrough = run.Strikethrough : f.Color = ColorFromXL(run.FontColor)
                f.Underline = If(run.Underline = XLFontUnderlineValues.None, XlUnderlineStyle.xlUnderlineStyleNone, XlUnderlineStyle.xlUnderlineStyleSingle)
            End If
            m_NoteShapes(note) = sh
            Return sh
        End Function

        ''' <summary>Writes the boxes of the notes onto ClosedXML's notes (before a save); drops those of deleted notes.</summary>
        Friend Sub StoreNoteShapes()
            If m_NoteShapes Is Nothing Then Return
            Dim live As New HashSet(Of IXLComment)(NoteCells().Select(Function(c) c.GetComment()), New SameObject())
            For Each note In m_NoteShapes.Keys.ToList()
                If Not live.Contains(note) Then m_NoteShapes.Remove(note) : Continue For
                Dim sh = m_NoteShapes(note)
                Dim cl = note.Style.ColorsAndLines
                cl.FillColor = ColorToXL(sh.Fill.ForeColor.RGB)
                cl.LineColor = ColorToXL(sh.Line.ForeColor.RGB)
                cl.LineWeight = sh.Line.Weight
                Select Case CInt(sh.Line.DashStyle) ' MsoLineDashStyle
                    Case 1 : cl.LineDash = XLDashStyle.Solid
                    Case 3 : cl.LineDash = XLDashStyle.RoundDot
                    Case 4 : cl.LineDash = XLDashStyle.Dash
                    Case 5 : cl.LineDash = XLDashStyle.DashDot
                    Case 6 : cl.LineDash = XLDashStyle.LongDashDotDot
                    Case 7 : cl.LineDash = XLDashStyle.LongDash
                    Case 8 : cl.LineDash = XLDashStyle.LongDashDot
                    Case Else : cl.LineDash = XLDashStyle.SquareDot
                End Select
                note.Style.Size.AutomaticSize = sh.TextFrame.AutoSize
                Dim f = sh.TextFrame.Characters().Font
                For Each run In note
                    run.FontName = CStr(f.Name) : run.FontSize = CDbl(f.Size)
                    run.Bold = CBool(f.Bold) : run.Italic = CBool(f.Italic) : run.Strikethrough = CBool(f.Strikethrough)
                    run.Underline = If(CInt(f.Underline) = XlUnderlineStyle.xlUnderlineStyleNone, XLFontUnderlineValues.None, If(CInt(f.Underline) = XlUnderlineStyle.xlUnderlineStyleDouble, XLFontUnderlineValues.Double, XLFontUnderlineValues.Single))
                    run.FontColor = ColorToXL(CInt(f.Color))
                Next
            Next
        End Sub

        ''' <summary>Notes are told apart by identity, not by their text.</summary>
        Private NotInheritable Class SameObject
            Implements IEqualityComparer(Of IXLComment)

            Public Overloads Function Equals(x As IXLComment, y As IXLComment) As Boolean Implements IEqualityComparer(Of IXLComment).Equals
                Return x Is y
            End Function

            Public Overloads Function GetHashCode(obj As IXLComment) As Integer Implements IEqualityComparer(Of IXLComment).GetHashCode
                Return RuntimeHelpers.GetHashCode(obj)
            End Function
        End Class
    End Class

    Partial Public Class Comment
        ''' <summary>The note's box (fill, line, text frame); it stays with the note.</summary>
        Public ReadOnly Property Shape As Shape
            Get
                Return m_Cell.m_Sheet.NoteShape(XLComment, m_Cell)
            End Get
        End Property
    End Class

    Partial Public Class Shape
        Private m_TextFrame As TextFrame

        Public ReadOnly Property TextFrame As TextFrame
            Get
                If m_TextFrame Is Nothing Then m_TextFrame = New TextFrame()
                Return m_TextFrame
            End Get
        End Property
    End Class

    ''' <summary>The text frame of a shape or note: its size to fit and the font of its text (one font for the
    ''' whole text here).</summary>
    Public Class TextFrame
        Private ReadOnly m_Font As New Font()

        Public Property AutoSize As Boolean

        Public Function Characters(Optional Start As Object = Nothing, Optional Length As Object = Nothing) As Characters
            Return New Characters(m_Font)
        End Function
    End Class

    Public Class Characters
        Private ReadOnly m_Font As Font

        Friend Sub New(font As Font)
            m_Font = font
        End Sub

        Public ReadOnly Property Font As Font
            Get
                Return m_Font
            End Get
        End Property
    End Class

End Namespace
