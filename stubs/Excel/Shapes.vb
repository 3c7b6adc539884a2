' Stand-in for Microsoft.Office.Interop.Excel.Shapes / Shape / ShapeRange / ChartObjects / ChartObject and
' the drawing objects Excel hands out as its Selection (Picture, DrawingObjects, Rectangle, TextBox, ...):
' the shapes of a sheet (or of a chart) with their geometry, formats and, for charts, their Chart.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.Excel.SelectionObjects
Imports Core = Microsoft.Office.Core

Namespace Microsoft.Office.Interop.Excel

    Public Class Shapes
        Implements IEnumerable

        Friend ReadOnly m_Sheet As Worksheet
        Friend ReadOnly m_Chart As Chart
        Friend ReadOnly List As New List(Of Shape)
        Private m_NextId As Integer = 1

        Friend Sub New(sheet As Worksheet, chart As Chart)
            m_Sheet = sheet : m_Chart = chart
        End Sub

        Friend ReadOnly Property Sheet As Worksheet
            Get
                If m_Sheet IsNot Nothing Then Return m_Sheet
                Return m_Chart.Sheet
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return If(CObj(m_Sheet), m_Chart)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        ''' <summary>By name or 1-based position; an unknown one throws.</summary>
        Default Public ReadOnly Property _Default(Index As Object) As Shape
            Get
                Return Item(Index)
            End Get
        End Property

        Public Function Item(Index As Object) As Shape
            If TypeOf Index Is String Then
                Dim s = List.FirstOrDefault(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                If s Is Nothing Then Throw New COMException("The item with the specified name wasn't found: '" & CStr(Index) & "'.")
                Return s
            End If
            Dim i = CInt(Index)
            If i < 1 OrElse i > List.Count Then Throw New COMException("The index into the specified collection is out of bounds.")
            Return List(i - 1)
        End Function

        ''' <summary>A ShapeRange of the shapes named or numbered (one, or an array of them).</summary>
        Public ReadOnly Property Range(Index As Object) As ShapeRange
            Get
                Dim res As New List(Of Shape)
                If TypeOf Index Is Array AndAlso Not TypeOf Index Is String Then
                    For Each i In CType(Index, Array)
                        res.Add(Item(i))
                    Next
                Else
                    res.Add(Item(Index))
                End If
                Return New ShapeRange(res)
            End Get
        End Property

        Friend Function Add(type As Core.MsoShapeType, baseName As String, left As Single, top As Single, width As Single, height As Single) As Shape
            Dim id = m_NextId
            m_NextId += 1
            Dim sh As New Shape(Me, type, id, baseName & " " & id) With {.Left = left, .Top = top, .Width = width, .Height = height}
            List.Add(sh)
            If Sheet IsNot Nothing Then Sheet.Workbook.Saved = False
            Return sh
        End Function

        Public Function AddShape(Type As Core.MsoAutoShapeType, Left As Single, Top As Single, Width As Single, Height As Single) As Shape
            ' Only a rectangle is named after its type here; every other autoshape becomes
            ' "AutoShape N", where Excel names a new autoshape after its kind (an oval becomes
            ' "Oval N").
            Dim sh = Add(Core.MsoShapeType.msoAutoShape, If(Type = Core.MsoAutoShapeType.msoShapeRectangle, "Rectangle", "AutoShape"), Left, Top, Width, Height)
            sh.AutoShapeType = Type
            Return sh
        End Function

        Public Function AddTextbox(Orientation As Core.MsoTextOrientation, Left As Single, Top As Single, Width As Single, Height As Single) As Shape
            ' Orientation is ignored in this stub, and the new text box always gets the default
            ' text direction, while Excel gives the text box the direction passed in.
            Return Add(Core.MsoShapeType.msoTextBox, "TextBox", Left, Top, Width, Height)
        End Function

        ''' <summary>A picture from a file (the file must exist); width/height -1 keep the image's own size.</summary>
        Public Function AddPicture(Filename As String, LinkToFile As Core.MsoTriState, SaveWithDocument As Core.MsoTriState, Left As Single, Top As Single, Width As Single, Height As Single) As Shape
            ' LinkToFile and SaveWithDocument are ignored in this stub, and the image is always
            ' read into the shape; in Excel these two arguments decide whether the picture is
            ' linked to the file, embedded in the workbook, or both.
            If Not IO.File.Exists(Filename) Then Throw New COMException("The specified file wasn't found: " & Filename)
            Dim img As System.Drawing.Image = Nothing
            Try
                Using fs = IO.File.OpenRead(Filename), tmp = System.Drawing.Image.FromStream(fs)
                    img = New System.Drawing.Bitmap(tmp)
                End Using
            Catch ex As Exception
                Throw New COMException("Unable to insert the picture '" & Filename & "': " & ex.Message)
            End Try
            Dim w = If(Width < 0, img.Width * 0.75F, Width), h = If(Height < 0, img.Height * 0.75F, Height)
            Dim sh = Add(Core.MsoShapeType.msoPicture, "Picture", Left, Top, w, h)
            sh.Image = img
            sh.SourceFile = Filename
            Return sh
        End Function

        ''' <summary>A picture of what was copied (CopyPicture), the size of the original.</summary>
        Friend Function AddPictureOf(content As Object, left As Single, top As Single) As Shape
            Dim w As Single = 100, h As Single = 100
            If TypeOf content Is Range Then
                w = CSng(CDbl(CType(content, Range).Width)) : h = CSng(CDbl(CType(content, Range).Height))
            ElseIf TypeOf content Is Chart Then
                w = CSng(CType(content, Chart).ChartArea.Width) : h = CSng(CType(content, Chart).ChartArea.Height)
            ElseIf TypeOf content Is Shape Then
                w = CType(content, Shape).Width : h = CType(content, Shape).Height
            End If
            Dim sh = Add(Core.MsoShapeType.msoPicture, "Picture", left, top, w, h)
            sh.Image = Core.OfficeClipboard.Image
            sh.PictureOf = content
            Return sh
        End Function

        ''' <summary>A copy of a shape (a chart with its whole object model), placed where the original is.</summary>
        Friend Function AddCopy(src As Shape) As Shape
            Dim baseName = src.Name
            Dim sp = baseName.LastIndexOf(" "c)
            If sp > 0 AndAlso IsNumeric(baseName.Substring(sp + 1)) Then baseName = baseName.Substring(0, sp)
            Dim sh = Add(src.Type, baseName, src.Left, src.Top, src.Width, src.Height)
            sh.CopyFormatFrom(src)
            If src.m_Chart IsNot Nothing Then sh.AttachChart(src.m_Chart.CloneFor(sh))
            Return sh
        End Function

        Friend Function AddChart(left As Double, top As Double, width As Double, height As Double) As Shape
            Dim sh = Add(Core.MsoShapeType.msoChart, "Chart", CSng(left), CSng(top), CSng(width), CSng(height))
            sh.AttachChart(New Chart(sh))
            Return sh
        End Function

        Public Function SelectAll() As Object
            Dim sr As New ShapeRange(List.ToList())
            sr.Select()
            Return True
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.ToList().GetEnumerator()
        End Function
    End Class

    Public Class Shape
        Friend ReadOnly m_Owner As Shapes
        Friend m_Chart As Chart
        Private ReadOnly m_Type As Core.MsoShapeType
        Private ReadOnly m_Id As Integer
        Private m_Fill As FillFormat
        Private m_Line As LineFormat
        Private m_TextFrame2 As TextFrame2
        Private m_Deleted As Boolean

        Friend Sub New(owner As Shapes, type As Core.MsoShapeType, id As Integer, name As String)
            m_Owner = owner : m_Type = type : m_Id = id : Me.Name = name
        End Sub

        Friend Sub AttachChart(ch As Chart)
            m_Chart = ch
        End Sub

        Friend Sub CopyFormatFrom(src As Shape)
            AlternativeText = src.AlternativeText
            AutoShapeType = src.AutoShapeType
            Image = src.Image
            SourceFile = src.SourceFile
            PictureOf = src.PictureOf
            Visible = src.Visible
            Text = src.Text
            If src.m_Fill IsNot Nothing Then
                Fill.ForeColor.RGB = src.m_Fill.ForeColor.RGB : Fill.BackColor.RGB = src.m_Fill.BackColor.RGB
                Fill.Visible = src.m_Fill.Visible : Fill.Transparency = src.m_Fill.Transparency
            End If
            If src.m_Line IsNot Nothing Then
                Line.ForeColor.RGB = src.m_Line.ForeColor.RGB : Line.Visible = src.m_Line.Visible
                Line.Weight = src.m_Line.Weight : Line.DashStyle = src.m_Line.DashStyle
            End If
        End Sub

        Public Property Name As String
        Public Property AlternativeText As String = ""
        Public Property Left As Single
        Public Property Top As Single
        Private m_Width, m_Height As Single

        ''' <summary>A chart's plot area grows and shrinks with the chart object, as in Excel.</summary>
        Public Property Width As Single
            Get
                Return m_Width
            End Get
            Set(value As Single)
                If m_Chart IsNot Nothing AndAlso m_Width > 0 Then m_Chart.Resized(value / m_Width, 1)
                m_Width = value
            End Set
        End Property

        Public Property Height As Single
            Get
                Return m_Height
            End Get
            Set(value As Single)
                If m_Chart IsNot Nothing AndAlso m_Height > 0 Then m_Chart.Resized(1, value / m_Height)
                m_Height = value
            End Set
        End Property

        Public Property Visible As Core.MsoTriState = Core.MsoTriState.msoTrue
        Public Property AutoShapeType As Core.MsoAutoShapeType
        Public Property Placement As XlPlacement = XlPlacement.xlMoveAndSize
        ''' <summary>
        ''' This flag is only stored: the Width and Height setters never read it, whereas in Excel,
        ''' with msoTrue, setting one of them rescales the other to keep the shape's proportions.
        ''' </summary>
        Public Property LockAspectRatio As Core.MsoTriState = Core.MsoTriState.msoFalse
        Public Property Rotation As Single

        ''' <summary>The text of a text box or autoshape.</summary>
        Public Property Text As String = ""

        ''' <summary>A picture's image (from its file, or a blank one of the copied object's size).</summary>
        Public Property Image As System.Drawing.Image
        Public Property SourceFile As String
        ''' <summary>For a picture made by CopyPicture and Paste: the object it shows.</summary>
        Public Property PictureOf As Object

        Public ReadOnly Property Type As Core.MsoShapeType
            Get
                Return m_Type
            End Get
        End Property

        Public ReadOnly Property ID As Integer
            Get
                Return m_Id
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return m_Owner.Parent
            End Get
        End Property

        Public ReadOnly Property HasChart As Core.MsoTriState
            Get
                Return If(m_Chart IsNot Nothing, Core.MsoTriState.msoTrue, Core.MsoTriState.msoFalse)
            End Get
        End Property

        ''' <summary>The chart of a chart shape; other shapes have none and throw, as in Excel.</summary>
        Public ReadOnly Property Chart As Chart
            Get
                If m_Chart Is Nothing Then Throw New COMException("This member can only be accessed for a chart object.")
                Return m_Chart
            End Get
        End Property

        Public ReadOnly Property Fill As FillFormat
            Get
                If m_Fill Is Nothing Then m_Fill = New FillFormat()
                Return m_Fill
            End Get
        End Property

        Public ReadOnly Property Line As LineFormat
            Get
                If m_Line Is Nothing Then m_Line = New LineFormat()
                Return m_Line
            End Get
        End Property

        Public ReadOnly Property TextFrame2 As TextFrame2
            Get
                If m_TextFrame2 Is Nothing Then m_TextFrame2 = New TextFrame2()
                Return m_TextFrame2
            End Get
        End Property

        Public ReadOnly Property TopLeftCell As Range
            Get
                Dim ws = m_Owner.Sheet
                Dim r = 1, c = 1, acc As Double = 0
                While r < MaxRows AndAlso acc + ws.XL.Row(r).Height <= Top
                    acc += ws.XL.Row(r).Height : r += 1
                End While
                acc = 0
                While c < MaxCols AndAlso acc + Global.Microsoft.Office.Interop.Excel.Range.ColumnPoints(ws.XL.Column(c).Width) <= Left
                    acc += Global.Microsoft.Office.Interop.Excel.Range.ColumnPoints(ws.XL.Column(c).Width) : c += 1
                End While
                Return New Range(ws, New XlArea(r, c, r, c))
            End Get
        End Property

        Friend ReadOnly Property IsDeleted As Boolean
            Get
                Return m_Deleted
            End Get
        End Property

        Public Sub Delete()
            m_Owner.List.Remove(Me)
            m_Deleted = True
            If m_Owner.Sheet IsNot Nothing Then
                m_Owner.Sheet.Workbook.Saved = False
                Dim app = m_Owner.Sheet.App
                If m_Chart IsNot Nothing AndAlso app.m_ActiveChart Is m_Chart Then app.m_ActiveChart = Nothing : app.m_Selection = Nothing
            End If
        End Sub

        ''' <summary>The object Excel's Selection gives for this shape alone.</summary>
        Friend Function SelectionObject() As Object
            Select Case m_Type
                Case Core.MsoShapeType.msoChart : Return New ChartObject(Me)
                Case Core.MsoShapeType.msoPicture : Return New Picture(Me)
                Case Core.MsoShapeType.msoTextBox : Return New TextBox(Me)
                Case Core.MsoShapeType.msoLine : Return New Line(Me)
                Case Core.MsoShapeType.msoGroup : Return New GroupObject(Me)
                Case Core.MsoShapeType.msoAutoShape
                    If AutoShapeType = Core.MsoAutoShapeType.msoShapeOval Then Return New Oval(Me)
                    If AutoShapeType = Core.MsoAutoShapeType.msoShapeArc Then Return New Arc(Me)
                    Return New Rectangle(Me)
                Case Else : Return New DrawingObjects({Me})
            End Select
        End Function

        ''' <summary>
        ''' Replace is ignored, so the shape always replaces the whole selection; in Excel, passing
        ''' False adds the shape to the current selection instead. ShapeRange.Select and
        ''' ChartObject.Select below ignore Replace in the same way.
        ''' </summary>
        Public Sub [Select](Optional Replace As Object = Nothing)
            Dim ws = m_Owner.Sheet
            ws.Activate()
            ws.App.m_ActiveChart = Nothing
            ws.App.m_Selection = SelectionObject()
        End Sub

        Public Sub Copy()
            Core.OfficeClipboard.SetContent(Me, False)
        End Sub

        Public Sub CopyPicture(Optional Appearance As Object = Nothing, Optional Format As Object = Nothing)
            ' Appearance and Format are ignored, and the clipboard gets a blank bitmap sized in
            ' pixels at 0.75 points each (a shape 75 points wide gives 100 pixels), whereas Excel
            ' copies an image of the shape as it is drawn.
            Core.OfficeClipboard.SetContent(Me, True, New System.Drawing.Bitmap(Math.Max(1, CInt(Width / 0.75F)), Math.Max(1, CInt(Height / 0.75F))))
        End Sub
    End Class

    Public Class ShapeRange
        Implements IEnumerable

        Friend ReadOnly m_List As List(Of Shape)

        Friend Sub New(list As List(Of Shape))
            m_List = list
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Default Public ReadOnly Property _Default(Index As Object) As Shape
            Get
                Return Item(Index)
            End Get
        End Property

        Public Function Item(Index As Object) As Shape
            If TypeOf Index Is String Then
                Dim s = m_List.FirstOrDefault(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                If s Is Nothing Then Throw New COMException("The item with the specified name wasn't found.")
                Return s
            End If
            Dim i = CInt(Index)
            If i < 1 OrElse i > m_List.Count Then Throw New COMException("The index into the specified collection is out of bounds.")
            Return m_List(i - 1)
        End Function

        Public Property Name As String
            Get
                Return m_List(0).Name
            End Get
            Set(value As String)
                m_List(0).Name = value
            End Set
        End Property

        Public ReadOnly Property Type As Core.MsoShapeType
            Get
                If m_List.Count = 1 Then Return m_List(0).Type
                Return CType(-2, Core.MsoShapeType)
            End Get
        End Property

        Public Sub [Select](Optional Replace As Object = Nothing)
            If m_List.Count = 0 Then Return
            Dim ws = m_List(0).m_Owner.Sheet
            ws.Activate()
            ws.App.m_ActiveChart = Nothing
            ws.App.m_Selection = If(m_List.Count = 1, m_List(0).SelectionObject(), New DrawingObjects(m_List))
        End Sub

        Public Sub Delete()
            For Each s In m_List.ToList()
                s.Delete()
            Next
        End Sub

        Public Sub Copy()
            Core.OfficeClipboard.SetContent(If(m_List.Count = 1, CObj(m_List(0)), Me), False)
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_List.ToList().GetEnumerator()
        End Function
    End Class

    Public Class ChartObjects
        Implements IEnumerable

        Private ReadOnly m_Sheet As Worksheet

        Friend Sub New(sheet As Worksheet)
            m_Sheet = sheet
        End Sub

        Private Function List() As List(Of ChartObject)
            Return m_Sheet.m_Shapes.List.Where(Function(s) s.m_Chart IsNot Nothing).Select(Function(s) New ChartObject(s)).ToList()
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return List().Count
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return m_Sheet
            End Get
        End Property

        ''' <summary>A new, empty embedded chart (a clustered column chart, as Excel makes by default).</summary>
        Public Function Add(Left As Double, Top As Double, Width As Double, Height As Double) As ChartObject
            Return New ChartObject(m_Sheet.m_Shapes.AddChart(Left, Top, Width, Height))
        End Function

        ''' <summary>By name or 1-based position; an unknown one throws.</summary>
        Public Function Item(Index As Object) As Object
            Dim l = List()
            If TypeOf Index Is String Then
                Dim co = l.FirstOrDefault(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                If co Is Nothing Then Throw New COMException("Unable to get the ChartObjects property of the Worksheet class: no chart '" & CStr(Index) & "'.")
                Return co
            End If
            Dim i = CInt(Index)
            If i < 1 OrElse i > l.Count Then Throw New COMException("Unable to get the ChartObjects property of the Worksheet class.")
            Return l(i - 1)
        End Function

        Default Public ReadOnly Property _Default(Index As Object) As Object
            Get
                Return Item(Index)
            End Get
        End Property

        Public Function Delete() As Object
            For Each co In List()
                co.Delete()
            Next
            Return True
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List().GetEnumerator()
        End Function
    End Class

    ''' <summary>An embedded chart's container: the chart shape seen as a ChartObject.</summary>
    Public Class ChartObject
        Friend ReadOnly m_Shape As Shape

        Friend Sub New(sh As Shape)
            m_Shape = sh
        End Sub

        Public Overrides Function Equals(obj As Object) As Boolean
            Dim o = TryCast(obj, ChartObject)
            Return o IsNot Nothing AndAlso o.m_Shape Is m_Shape
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return m_Shape.GetHashCode()
        End Function

        Public Property Name As String
            Get
                Return m_Shape.Name
            End Get
            Set(value As String)
                m_Shape.Name = value
            End Set
        End Property

        Public ReadOnly Property Chart As Chart
            Get
                Return m_Shape.m_Chart
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return m_Shape.m_Owner.Sheet
            End Get
        End Property

        Public ReadOnly Property Index As Integer
            Get
                Return m_Shape.m_Owner.List.Where(Function(s) s.m_Chart IsNot Nothing).ToList().IndexOf(m_Shape) + 1
            End Get
        End Property

        Public Property Left As Double
            Get
                Return m_Shape.Left
            End Get
            Set(value As Double)
                m_Shape.Left = CSng(value)
            End Set
        End Property

        Public Property Top As Double
            Get
                Return m_Shape.Top
            End Get
            Set(value As Double)
                m_Shape.Top = CSng(value)
            End Set
        End Property

        Public Property Width As Double
            Get
                Return m_Shape.Width
            End Get
            Set(value As Double)
                m_Shape.Width = CSng(value)
            End Set
        End Property

        Public Property Height As Double
            Get
                Return m_Shape.Height
            End Get
            Set(value As Double)
                m_Shape.Height = CSng(value)
            End Set
        End Property

        Public Property Placement As Object
            Get
                Return m_Shape.Placement
            End Get
            Set(value As Object)
                m_Shape.Placement = CType(CInt(value), XlPlacement)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return m_Shape.Visible <> Core.MsoTriState.msoFalse
            End Get
            Set(value As Boolean)
                m_Shape.Visible = If(value, Core.MsoTriState.msoTrue, Core.MsoTriState.msoFalse)
            End Set
        End Property

        Public ReadOnly Property ShapeRange As ShapeRange
            Get
                Return New ShapeRange(New List(Of Shape) From {m_Shape})
            End Get
        End Property

        ''' <summary>Makes the chart the active chart (its chart area selected).</summary>
        Public Function Activate() As Object
            Dim ws = m_Shape.m_Owner.Sheet
            ws.Activate()
            ws.App.ActivateChart(m_Shape.m_Chart)
            Return True
        End Function

        Public Function [Select](Optional Replace As Object = Nothing) As Object
            m_Shape.Select()
            Return True
        End Function

        Public Function Delete() As Object
            m_Shape.Delete()
            Return True
        End Function

        Public Function Copy() As Object
            m_Shape.Copy()
            Return True
        End Function

        Public Function CopyPicture(Optional Appearance As Object = Nothing, Optional Format As Object = Nothing) As Object
            m_Shape.CopyPicture()
            Return True
        End Function
    End Class

    ' ---------------------------------------------------------------- legacy drawing objects (what Selection gives)

    Public Class TextBox
        Inherits ShapeSelection

        Friend Sub New(sh As Shape)
            MyBase.New({sh})
        End Sub

        Public Property Text As String
            Get
                Return Shapes(0).Text
            End Get
            Set(value As String)
                Shapes(0).Text = value
            End Set
        End Property
    End Class

    Public Class Rectangle
        Inherits ShapeSelection

        Friend Sub New(sh As Shape)
            MyBase.New({sh})
        End Sub
    End Class

    Public Class Drawing
        Inherits ShapeSelection

        Friend Sub New(sh As Shape)
            MyBase.New({sh})
        End Sub
    End Class

    Public Class Oval
        Inherits ShapeSelection

        Friend Sub New(sh As Shape)
            MyBase.New({sh})
        End Sub
    End Class

    Public Class Arc
        Inherits ShapeSelection

        Friend Sub New(sh As Shape)
            MyBase.New({sh})
        End Sub
    End Class

    Public Class Line
        Inherits ShapeSelection

        Friend Sub New(sh As Shape)
            MyBase.New({sh})
        End Sub
    End Class

    Public Class GroupObject
        Inherits ShapeSelection

        Friend Sub New(sh As Shape)
            MyBase.New({sh})
        End Sub
    End Class

End Namespace

' The selection objects the code finds only through TypeName(Application.Selection); kept out of the Excel
' namespace so that their names (Picture...) don't shadow System.Drawing / WinForms types in the add-in's files.
Namespace Microsoft.Office.Interop.Excel.SelectionObjects

    Public MustInherit Class ShapeSelection
        Friend ReadOnly Shapes As List(Of Shape)

        Friend Sub New(shapes As IEnumerable(Of Shape))
            Me.Shapes = shapes.ToList()
        End Sub

        Public ReadOnly Property ShapeRange As ShapeRange
            Get
                Return New ShapeRange(Shapes.ToList())
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Shapes.Count
            End Get
        End Property

        Public Property Name As String
            Get
                Return Shapes(0).Name
            End Get
            Set(value As String)
                Shapes(0).Name = value
            End Set
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return Shapes(0).Parent
            End Get
        End Property

        Public Function Copy() As Object
            ShapeRange.Copy()
            Return True
        End Function

        Public Function CopyPicture(Optional Appearance As Object = Nothing, Optional Format As Object = Nothing) As Object
            Shapes(0).CopyPicture()
            Return True
        End Function

        Public Function Delete() As Object
            ShapeRange.Delete()
            Return True
        End Function

        Public Function [Select](Optional Replace As Object = Nothing) As Object
            ShapeRange.Select()
            Return True
        End Function
    End Class

    ''' <summary>A picture as Excel's Selection gives it.</summary>
    Public Class Picture
        Inherits ShapeSelection

        Friend Sub New(sh As Shape)
            MyBase.New({sh})
        End Sub
    End Class

    ''' <summary>Several drawing objects selected together.</summary>
    Public Class DrawingObjects
        Inherits ShapeSelection

        Friend Sub New(shapes As IEnumerable(Of Shape))
            MyBase.New(shapes)
        End Sub

        Public Function Item(Index As Object) As Object
            Return ShapeRange.Item(Index).SelectionObject()
        End Function
    End Class

End Namespace
