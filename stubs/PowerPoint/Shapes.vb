' Stand-in for Microsoft.Office.Interop.PowerPoint's Shapes, Shape, ShapeRange and Tags (the shapes on a
' slide and the name/value tags PowerPoint keeps on each shape). A shape keeps its name, id, position,
' size, rotation, flips, visibility, z-order and tags; a picture keeps the image it was made from (the file
' given to AddPicture or the picture pasted). Copy and Paste go through the stand-in Office clipboard
' (Microsoft.Office.Core.OfficeClipboard): Shapes.Paste takes copied PowerPoint shapes, or the picture of
' what Excel copied (a chart copied without CopyPicture comes in as a chart shape showing that picture).
Imports System.Drawing
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.PowerPoint

    Public Class Shapes
        Implements IEnumerable

        Private ReadOnly m_Slide As Slide

        Friend Sub New(sld As Slide)
            m_Slide = sld
        End Sub

        ''' <summary>Adds a picture from a file. Width/Height -1 (omitted): the picture's own size, or scaled
        ''' from the other one given. A picture neither linked nor saved with the document is refused.</summary>
        Public Function AddPicture(FileName As String, LinkToFile As MsoTriState, SaveWithDocument As MsoTriState, Left As Single, Top As Single, Optional Width As Single = -1, Optional Height As Single = -1) As Shape
            If LinkToFile = MsoTriState.msoFalse AndAlso SaveWithDocument = MsoTriState.msoFalse Then
                Throw New COMException("Shapes.AddPicture : Invalid request.  A picture that is not linked must be saved with the document.")
            End If
            If Not File.Exists(FileName) Then Throw New COMException("Shapes.AddPicture : The specified file wasn't found.")
            Dim bytes = File.ReadAllBytes(FileName)
            Dim size = PictureData.SizeInPoints(bytes)
            If Width < 0 AndAlso Height < 0 Then
                Width = size.Width : Height = size.Height
            ElseIf Width < 0 Then
                Width = size.Width * Height / size.Height
            ElseIf Height < 0 Then
                Height = size.Height * Width / size.Width
            End If
            Return NewPicture(bytes, Left, Top, Width, Height)
        End Function

        ''' <summary>Adds an AutoShape (msoShapeRectangle: "Rectangle N"), as the host or a test draws one.</summary>
        Public Function AddShape(Type As MsoAutoShapeType, Left As Single, Top As Single, Width As Single, Height As Single) As Shape
            m_Slide.Owner()
            If Type <> MsoAutoShapeType.msoShapeRectangle Then Throw New COMException("Shapes.AddShape : this stand-in draws rectangles only (type " & CInt(Type) & ").")
            Dim shp As New Shape(m_Slide, MsoShapeTypeAutoShape) With {.m_Left = Left, .m_Top = Top, .m_Width = Width, .m_Height = Height}
            shp.m_Name = "Rectangle " & (shp.m_Id - 1)
            m_Slide.m_Shapes.Add(shp)
            m_Slide.m_Presentation.Changed()
            Return shp
        End Function

        ''' <summary>Pastes the clipboard on top of the slide's shapes: copied PowerPoint shapes keep their
        ''' place, size and name; a picture comes in at its own size, centred on the slide.</summary>
        Public Function Paste() As ShapeRange
            Dim pres = m_Slide.Owner()
            Dim clip = OfficeClipboard.Content
            Dim pasted As New List(Of Shape)
            If TypeOf clip Is ShapeRange Then
                For Each source In DirectCast(clip, ShapeRange).m_Items
                    Dim shp = source.CloneInto(m_Slide, keepName:=Not m_Slide.m_Shapes.Any(Function(s) s.m_Name = source.m_Name))
                    m_Slide.m_Shapes.Add(shp)
                    pasted.Add(shp)
                Next
            Else
                Dim bytes = PictureData.FromClipboard(If(CObj(OfficeClipboard.Image), clip))
                If bytes Is Nothing Then Throw New COMException("Shapes.Paste : Invalid request.  Clipboard is empty or contains data which may not be pasted here.")
                Dim size = PictureData.SizeInPoints(bytes)
                Dim shp = NewPicture(bytes, (pres.SlideWidth - size.Width) / 2, (pres.SlideHeight - size.Height) / 2, size.Width, size.Height)
                If Not OfficeClipboard.AsPicture AndAlso clip IsNot Nothing AndAlso Microsoft.VisualBasic.Information.TypeName(clip).StartsWith("Chart") Then
                    shp.m_Type = MsoShapeTypeChart
                    shp.m_Name = "Chart " & (shp.m_Id - 1)
                End If
                pasted.Add(shp)
            End If
            pres.Changed()
            Return New ShapeRange(pasted)
        End Function

        ''' <summary>The shape at Index (1-based, back to front), or the shape with that name.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Shape
            Get
                m_Slide.Owner()
                If TypeOf Index Is String Then
                    Dim found = m_Slide.m_Shapes.FirstOrDefault(Function(s) String.Equals(s.m_Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If found Is Nothing Then Throw New COMException("Shapes.Item : Item " & CStr(Index) & " not found. The specified shape name is not in the collection.")
                    Return found
                End If
                Dim i = CInt(Index)
                If i < 1 OrElse i > m_Slide.m_Shapes.Count Then Throw New COMException("Shapes.Item : Integer out of range. " & i & " is not in the valid range of 1 to " & m_Slide.m_Shapes.Count & ".")
                Return m_Slide.m_Shapes(i - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return m_Slide.m_Shapes.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Slide.m_Shapes.ToList().GetEnumerator()
        End Function

        Private Function NewPicture(bytes As Byte(), left As Single, top As Single, width As Single, height As Single) As Shape
            Dim shp As New Shape(m_Slide, MsoShapeTypePicture) With {.m_Image = bytes, .m_Left = left, .m_Top = top, .m_Width = width, .m_Height = height, .m_LockAspectRatio = True}
            shp.m_Name = "Picture " & (shp.m_Id - 1)
            m_Slide.m_Shapes.Add(shp)
            Return shp
        End Function

        ''' <summary>MsoShapeType.msoPicture, msoChart and msoAutoShape.</summary>
        Friend Const MsoShapeTypePicture As Integer = 13, MsoShapeTypeChart As Integer = 3, MsoShapeTypeAutoShape As Integer = 1

    End Class

    Public Class Shape

        Friend m_Slide As Slide
        Friend m_Id As Integer
        Friend m_Type As Integer
        Friend m_Name As String
        Friend m_Left, m_Top, m_Width, m_Height, m_Rotation As Single
        Friend m_HorizontalFlip, m_VerticalFlip As Boolean
        Friend m_Visible As Boolean = True
        Friend m_LockAspectRatio As Boolean
        Friend m_Image As Byte()
        Friend ReadOnly m_Tags As New Tags()

        ''' <summary>A shape on a slide, with the slide's next id (sld Nothing: a clipboard copy).</summary>
        Friend Sub New(sld As Slide, type As Integer)
            m_Slide = sld
            m_Type = type
            If sld IsNot Nothing Then m_Id = sld.NewShapeId()
        End Sub

        Public ReadOnly Property Parent As Object
            Get
                Return m_Slide
            End Get
        End Property

        Public ReadOnly Property Tags As Tags
            Get
                Return m_Tags
            End Get
        End Property

        Public ReadOnly Property Id As Integer
            Get
                Return m_Id
            End Get
        End Property

        Public ReadOnly Property Type As MsoShapeType
            Get
                Return CType(m_Type, MsoShapeType)
            End Get
        End Property

        Public Property Name As String
            Get
                Return m_Name
            End Get
            Set(value As String)
                m_Name = value
                Changed()
            End Set
        End Property

        Public Property Left As Single
            Get
                Return m_Left
            End Get
            Set(value As Single)
                m_Left = value
                Changed()
            End Set
        End Property

        Public Property Top As Single
            Get
                Return m_Top
            End Get
            Set(value As Single)
                m_Top = value
                Changed()
            End Set
        End Property

        ''' <summary>With the aspect ratio locked, setting the width scales the height (and the other way round).</summary>
        Public Property Width As Single
            Get
                Return m_Width
            End Get
            Set(value As Single)
                If m_LockAspectRatio AndAlso m_Width > 0 Then m_Height = m_Height * value / m_Width
                m_Width = value
                Changed()
            End Set
        End Property

        Public Property Height As Single
            Get
                Return m_Height
            End Get
            Set(value As Single)
                If m_LockAspectRatio AndAlso m_Height > 0 Then m_Width = m_Width * value / m_Height
                m_Height = value
                Changed()
            End Set
        End Property

        ''' <summary>Degrees clockwise, kept from 0 to below 360.</summary>
        Public Property Rotation As Single
            Get
                Return m_Rotation
            End Get
            Set(value As Single)
                value = value Mod 360
                If value < 0 Then value += 360
                m_Rotation = value
                Changed()
            End Set
        End Property

        Public Property LockAspectRatio As MsoTriState
            Get
                Return TriState(m_LockAspectRatio)
            End Get
            Set(value As MsoTriState)
                m_LockAspectRatio = value <> MsoTriState.msoFalse
                Changed()
            End Set
        End Property

        Public Property Visible As MsoTriState
            Get
                Return TriState(m_Visible)
            End Get
            Set(value As MsoTriState)
                m_Visible = value <> MsoTriState.msoFalse
                Changed()
            End Set
        End Property

        Public ReadOnly Property HorizontalFlip As MsoTriState
            Get
                Return TriState(m_HorizontalFlip)
            End Get
        End Property

        Public ReadOnly Property VerticalFlip As MsoTriState
            Get
                Return TriState(m_VerticalFlip)
            End Get
        End Property

        ''' <summary>Flips the shape: each call toggles the state on that axis.</summary>
        Public Sub Flip(FlipCmd As MsoFlipCmd)
            Select Case CInt(FlipCmd)
                Case 0 ' msoFlipHorizontal
                    m_HorizontalFlip = Not m_HorizontalFlip
                Case 1 ' msoFlipVertical
                    m_VerticalFlip = Not m_VerticalFlip
                Case Else
                    Throw New COMException("Shape.Flip : Invalid enumeration value " & CInt(FlipCmd) & ".")
            End Select
            Changed()
        End Sub

        ''' <summary>The position in the slide's z-order: 1 is the back.</summary>
        Public ReadOnly Property ZOrderPosition As Integer
            Get
                Return Owner().m_Shapes.IndexOf(Me) + 1
            End Get
        End Property

        ''' <summary>Moves the shape in the slide's z-order (msoBringToFront 0, msoSendToBack 1,
        ''' msoBringForward 2, msoSendBackward 3).</summary>
        Public Sub ZOrder(ZOrderCmd As MsoZOrderCmd)
            Dim list = Owner().m_Shapes
            Dim i = list.IndexOf(Me)
            Dim target As Integer
            Select Case CInt(ZOrderCmd)
                Case 0 : target = list.Count - 1
                Case 1 : target = 0
                Case 2 : target = Math.Min(i + 1, list.Count - 1)
                Case 3 : target = Math.Max(i - 1, 0)
                Case Else
                    Throw New COMException("Shape.ZOrder : Invalid enumeration value " & CInt(ZOrderCmd) & ".")
            End Select
            list.RemoveAt(i)
            list.Insert(target, Me)
            Changed()
        End Sub

        ''' <summary>Puts a copy of the shape on the clipboard.</summary>
        Public Sub Copy()
            Owner()
            OfficeClipboard.SetContent(New ShapeRange({CloneInto(Nothing, keepName:=True)}), False, If(m_Image Is Nothing, Nothing, PictureData.Load(m_Image)))
        End Sub

        Public Sub Delete()
            Dim sld = Owner()
            For Each win As DocumentWindow In sld.m_Presentation.m_Application.m_Windows.m_Items
                win.Forget(Me)
            Next
            sld.m_Shapes.Remove(Me)
            Changed()
            m_Slide = Nothing
        End Sub

        ''' <summary>Selects the shape in the window showing its presentation (that window shows its slide);
        ''' Replace msoFalse adds it to the shapes already selected.</summary>
        Public Sub [Select](Optional Replace As MsoTriState = MsoTriState.msoTrue)
            Dim sld = Owner()
            Dim win = sld.m_Presentation.m_Application.WindowOf(sld.m_Presentation)
            If win Is Nothing Then Throw New COMException("Shape.Select : Invalid request.  The presentation has no window.")
            win.SelectShape(Me, Replace <> MsoTriState.msoFalse)
        End Sub

        ''' <summary>Takes the shape's formatting for Apply. This stand-in models no fill, line or effect
        ''' formatting, so what is taken is the fact that a format was picked up.</summary>
        Public Sub PickUp()
            Owner().m_Presentation.m_Application.m_PickedUp = Me
        End Sub

        ''' <summary>Applies the formatting picked up; fails when nothing was picked up.</summary>
        Public Sub Apply()
            If Owner().m_Presentation.m_Application.m_PickedUp Is Nothing Then
                Throw New COMException("Shape.Apply : Invalid request.  No formatting has been picked up.")
            End If
            Changed()
        End Sub

        ''' <summary>Writes the shape as a PNG picture. ScaleWidth/ScaleHeight are pixels (0 or omitted: the
        ''' shape's size at 96 dpi).</summary>
        Public Sub Export(PathName As String, Filter As PpShapeFormat, Optional ScaleWidth As Integer = 0, Optional ScaleHeight As Integer = 0, Optional ExportMode As PpExportMode = PpExportMode.ppRelativeToSlide)
            Owner()
            If Filter <> PpShapeFormat.ppShapeFormatPNG Then Throw New COMException("Shape.Export : this stand-in writes PNG only (format " & CInt(Filter) & ").")
            Dim w = If(ScaleWidth > 0, ScaleWidth, PictureData.PointsToPixels(m_Width))
            Dim h = If(ScaleHeight > 0, ScaleHeight, PictureData.PointsToPixels(m_Height))
            Using bmp As New Bitmap(Math.Max(w, 1), Math.Max(h, 1))
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.Transparent)
                    g.ScaleTransform(CSng(w / Math.Max(m_Width, 0.01F)), CSng(h / Math.Max(m_Height, 0.01F)))
                    g.TranslateTransform(-m_Left, -m_Top)
                    Draw(g)
                End Using
                PictureData.Save(bmp, PathName, "PNG")
            End Using
        End Sub

        ''' <summary>Draws the shape with its rotation and flips: a picture as its image, a rectangle in
        ''' PowerPoint's default fill colour (other shapes have nothing to draw here).</summary>
        Friend Sub Draw(g As Graphics)
            If m_Image Is Nothing AndAlso m_Type <> Shapes.MsoShapeTypeAutoShape Then Return
            Dim state = g.Save()
            g.TranslateTransform(m_Left + m_Width / 2, m_Top + m_Height / 2)
            g.RotateTransform(m_Rotation)
            g.ScaleTransform(If(m_HorizontalFlip, -1, 1), If(m_VerticalFlip, -1, 1))
            If m_Image IsNot Nothing Then
                Using img = PictureData.Load(m_Image)
                    g.DrawImage(img, -m_Width / 2, -m_Height / 2, m_Width, m_Height)
                End Using
            Else
                Using brush As New SolidBrush(Color.FromArgb(&H44, &H72, &HC4))
                    g.FillRectangle(brush, -m_Width / 2, -m_Height / 2, m_Width, m_Height)
                End Using
            End If
            g.Restore(state)
        End Sub

        Friend Function Owner() As Slide
            If m_Slide Is Nothing Then Throw New COMException("Shape (unknown member) : Object does not exist.")
            m_Slide.Owner()
            Return m_Slide
        End Function

        Private Sub Changed()
            If m_Slide IsNot Nothing AndAlso m_Slide.m_Presentation IsNot Nothing Then m_Slide.m_Presentation.Changed()
        End Sub

        ''' <summary>A copy of the shape for a slide (Nothing: a clipboard copy), with a new id there.</summary>
        Friend Function CloneInto(sld As Slide, keepName As Boolean) As Shape
            Dim copy As New Shape(sld, m_Type) With {
                .m_Left = m_Left, .m_Top = m_Top, .m_Width = m_Width, .m_Height = m_Height, .m_Rotation = m_Rotation,
                .m_HorizontalFlip = m_HorizontalFlip, .m_VerticalFlip = m_VerticalFlip, .m_Visible = m_Visible,
                .m_LockAspectRatio = m_LockAspectRatio, .m_Image = m_Image}
            If sld Is Nothing Then copy.m_Id = m_Id
            copy.m_Name = If(keepName OrElse sld Is Nothing, m_Name, If(m_Type = Shapes.MsoShapeTypePicture, "Picture ", If(m_Type = Shapes.MsoShapeTypeAutoShape, "Rectangle ", "Shape ")) & (copy.m_Id - 1))
            For i = 1 To m_Tags.Count
                copy.m_Tags.Add(m_Tags.Name(i), m_Tags.Value(i))
            Next
            Return copy
        End Function

        Private Shared Function TriState(value As Boolean) As MsoTriState
            Return If(value, MsoTriState.msoTrue, MsoTriState.msoFalse)
        End Function

    End Class

    Public Class ShapeRange
        Implements IEnumerable

        Friend ReadOnly m_Items As List(Of Shape)

        Friend Sub New(items As IEnumerable(Of Shape))
            m_Items = items.ToList()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Default Public ReadOnly Property _Default(Index As Object) As Shape
            Get
                Return Item(Index)
            End Get
        End Property

        ''' <summary>The shape at Index (1-based), or the one with that name.</summary>
        Public Function Item(Index As Object) As Shape
            If TypeOf Index Is String Then
                Dim found = m_Items.FirstOrDefault(Function(s) String.Equals(s.m_Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                If found Is Nothing Then Throw New COMException("ShapeRange.Item : Item " & CStr(Index) & " not found.")
                Return found
            End If
            Dim i = CInt(Index)
            If i < 1 OrElse i > m_Items.Count Then Throw New COMException("ShapeRange.Item : Integer out of range. " & i & " is not in the valid range of 1 to " & m_Items.Count & ".")
            Return m_Items(i - 1)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

    End Class

    ''' <summary>A shape's tags in the order they were added. PowerPoint keeps tag names in capitals and
    ''' finds them whatever their case; Item of a missing name is "".</summary>
    Public Class Tags

        Private ReadOnly m_Names As New List(Of String)
        Private ReadOnly m_Values As New List(Of String)

        Friend Sub New()
        End Sub

        ''' <summary>Adds a tag, or sets the value of the tag of that name where it stands.</summary>
        Public Sub Add(Name As String, Value As String)
            If String.IsNullOrEmpty(Name) Then Throw New COMException("Tags.Add : Invalid request.  The tag name is empty.")
            Dim i = IndexOf(Name)
            If i >= 0 Then
                m_Values(i) = If(Value, "")
            Else
                m_Names.Add(Name.ToUpperInvariant())
                m_Values.Add(If(Value, ""))
            End If
        End Sub

        Default Public ReadOnly Property Item(Name As String) As String
            Get
                Dim i = IndexOf(Name)
                Return If(i >= 0, m_Values(i), "")
            End Get
        End Property

        Public Function Name(Index As Integer) As String
            Return m_Names(CheckIndex("Name", Index))
        End Function

        Public Function Value(Index As Integer) As String
            Return m_Values(CheckIndex("Value", Index))
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return m_Names.Count
            End Get
        End Property

        ''' <summary>Removes the tag of that name; a name not there changes nothing.</summary>
        Public Sub Delete(Name As String)
            Dim i = IndexOf(Name)
            If i >= 0 Then
                m_Names.RemoveAt(i)
                m_Values.RemoveAt(i)
            End If
        End Sub

        Private Function IndexOf(tagName As String) As Integer
            If tagName Is Nothing Then Return -1
            Return m_Names.FindIndex(Function(n) String.Equals(n, tagName, StringComparison.OrdinalIgnoreCase))
        End Function

        Private Function CheckIndex(member As String, index As Integer) As Integer
            If index < 1 OrElse index > m_Names.Count Then Throw New COMException("Tags." & member & " : Integer out of range. " & index & " is not in the valid range of 1 to " & m_Names.Count & ".")
            Return index - 1
        End Function

    End Class

End Namespace
