' Stand-in for Microsoft.Office.Interop.PowerPoint's Slides, Slide and SlideRange (the slides of a
' presentation). Slides are kept in order in their presentation; Copy puts copies of them on the
' stand-in Office clipboard (Microsoft.Office.Core.OfficeClipboard) and Slides.Paste inserts copies of
' what it holds; Export writes the slide as a picture (its picture shapes drawn where they stand).
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.PowerPoint

    Public Class Slides
        Implements IEnumerable

        Private ReadOnly m_Presentation As Presentation

        Friend Sub New(pres As Presentation)
            m_Presentation = pres
        End Sub

        Private ReadOnly Property Items As List(Of Slide)
            Get
                m_Presentation.CheckOpen()
                Return m_Presentation.m_Slides
            End Get
        End Property

        ''' <summary>Inserts a new slide at Index (1 to Count + 1) with the master's layout for Layout.</summary>
        Public Function Add(Index As Integer, Layout As PpSlideLayout) As Slide
            Dim layoutName As String
            Select Case Layout
                Case PpSlideLayout.ppLayoutBlank
                    layoutName = "Blank"
                Case Else
                    Throw New COMException("Slides.Add : this stand-in knows no layout " & CInt(Layout) & ".")
            End Select
            Return AddSlide(Index, m_Presentation.m_Designs(0).SlideMaster.LayoutNamed(layoutName))
        End Function

        ''' <summary>Inserts a new slide at Index (1 to Count + 1) with the given layout.</summary>
        Public Function AddSlide(Index As Integer, pCustomLayout As CustomLayout) As Slide
            CheckInsertIndex("AddSlide", Index)
            If pCustomLayout Is Nothing Then Throw New COMException("Slides.AddSlide : Invalid request.  The layout is missing.")
            Dim sld As New Slide(m_Presentation) With {.m_Layout = pCustomLayout}
            Items.Insert(Index - 1, sld)
            m_Presentation.Changed()
            Return sld
        End Function

        ''' <summary>Inserts copies of the slides on the clipboard at Index (default: after the last slide).</summary>
        Public Function Paste(Optional Index As Integer = -1) As SlideRange
            Dim clip = TryCast(OfficeClipboard.Content, SlideRange)
            If clip Is Nothing Then Throw New COMException("Slides.Paste : Invalid request.  Clipboard is empty or contains data which may not be pasted here.")
            If Index = -1 Then Index = Items.Count + 1
            CheckInsertIndex("Paste", Index)
            Dim pasted As New List(Of Slide)
            For Each source In clip.m_Items
                Dim sld = source.CloneInto(m_Presentation)
                Items.Insert(Index - 1 + pasted.Count, sld)
                pasted.Add(sld)
            Next
            m_Presentation.Changed()
            Return New SlideRange(pasted)
        End Function

        ''' <summary>The slide at Index (1-based), or the slide with that name.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Slide
            Get
                If TypeOf Index Is String Then
                    Dim found = Items.FirstOrDefault(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If found Is Nothing Then Throw New COMException("Slides.Item : Item " & CStr(Index) & " not found in the Slides collection.")
                    Return found
                End If
                Dim i = CInt(Index)
                If i < 1 OrElse i > Items.Count Then Throw New COMException("Slides.Item : Integer out of range. " & i & " is not in the valid range of 1 to " & Items.Count & ".")
                Return Items(i - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Items.ToList().GetEnumerator()
        End Function

        Private Sub CheckInsertIndex(member As String, index As Integer)
            If index < 1 OrElse index > Items.Count + 1 Then
                Throw New COMException("Slides." & member & " : Index out of bounds. " & index & " is not in the valid range of 1 to " & (Items.Count + 1) & ".")
            End If
        End Sub

    End Class

    Public Class Slide

        ''' <summary>The presentation holding the slide; Nothing once deleted (or while a clipboard copy).</summary>
        Friend m_Presentation As Presentation
        Friend m_Layout As CustomLayout
        Friend m_SlideID As Integer
        Friend m_Name As String
        Friend ReadOnly m_Shapes As New List(Of Shape)
        Friend m_NextShapeId As Integer = 2
        Private ReadOnly m_ShapesObject As Shapes

        Friend Sub New(pres As Presentation)
            m_Presentation = pres
            m_ShapesObject = New Shapes(Me)
            If pres IsNot Nothing Then
                m_SlideID = pres.m_NextSlideId
                pres.m_NextSlideId += 1
                m_Name = "Slide" & m_SlideID
            End If
        End Sub

        Public ReadOnly Property Shapes As Shapes
            Get
                Return m_ShapesObject
            End Get
        End Property

        ''' <summary>The position of the slide in its presentation (1-based).</summary>
        Public ReadOnly Property SlideIndex As Integer
            Get
                Return Owner().m_Slides.IndexOf(Me) + 1
            End Get
        End Property

        ''' <summary>The number shown on the slide; the presentation's first slide number on the first slide.</summary>
        Public ReadOnly Property SlideNumber As Integer
            Get
                Return SlideIndex + Owner().PageSetup.FirstSlideNumber - 1
            End Get
        End Property

        Public ReadOnly Property SlideID As Integer
            Get
                Return m_SlideID
            End Get
        End Property

        Public Property Name As String
            Get
                Return m_Name
            End Get
            Set(value As String)
                m_Name = value
            End Set
        End Property

        Public ReadOnly Property CustomLayout As CustomLayout
            Get
                Return m_Layout
            End Get
        End Property

        ''' <summary>Puts a copy of the slide on the clipboard.</summary>
        Public Sub Copy()
            Owner()
            OfficeClipboard.SetContent(New SlideRange({CloneInto(Nothing)}), False)
        End Sub

        ''' <summary>Removes the slide; a window that showed it shows the slide that takes its place (or the last one).</summary>
        Public Sub Delete()
            Dim pres = Owner()
            Dim index = pres.m_Slides.IndexOf(Me)
            Dim showing = pres.m_Application.m_Windows.m_Items.Where(Function(w) w.m_Slide Is Me).ToList()
            For Each win As DocumentWindow In pres.m_Application.m_Windows.m_Items
                win.Forget(Me)
            Next
            pres.m_Slides.Remove(Me)
            For Each win In showing
                win.m_Slide = If(pres.m_Slides.Count = 0, Nothing, pres.m_Slides(Math.Min(index, pres.m_Slides.Count - 1)))
            Next
            m_Presentation = Nothing
            pres.Changed()
        End Sub

        ''' <summary>Selects the slide in its window (shown there too).</summary>
        Public Sub [Select]()
            Dim pres = Owner()
            Dim win = pres.m_Application.WindowOf(pres)
            If win Is Nothing Then Throw New COMException("Slide.Select : Invalid request.  The presentation has no window.")
            win.SelectSlide(Me)
        End Sub

        ''' <summary>Writes the slide as a picture: white, with its visible picture shapes drawn in z-order.
        ''' ScaleWidth/ScaleHeight are pixels (0 or omitted: the slide size at 96 dpi).</summary>
        Public Sub Export(FileName As String, FilterName As String, Optional ScaleWidth As Integer = 0, Optional ScaleHeight As Integer = 0)
            Dim pres = Owner()
            Dim w = If(ScaleWidth > 0, ScaleWidth, PictureData.PointsToPixels(pres.SlideWidth))
            Dim h = If(ScaleHeight > 0, ScaleHeight, PictureData.PointsToPixels(pres.SlideHeight))
            Using bmp As New Bitmap(w, h)
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    g.ScaleTransform(CSng(w / pres.SlideWidth), CSng(h / pres.SlideHeight))
                    For Each shp In m_Shapes
                        If shp.m_Visible Then shp.Draw(g)
                    Next
                End Using
                PictureData.Save(bmp, FileName, FilterName)
            End Using
        End Sub

        Friend Function Owner() As Presentation
            If m_Presentation Is Nothing Then Throw New COMException("Slide (unknown member) : Object does not exist.")
            m_Presentation.CheckOpen()
            Return m_Presentation
        End Function

        Friend Function NewShapeId() As Integer
            NewShapeId = m_NextShapeId
            m_NextShapeId += 1
        End Function

        ''' <summary>A copy of the slide and its shapes for a presentation (Nothing: a clipboard copy).
        ''' A copy pasted into another presentation takes the layout of the same name there.</summary>
        Friend Function CloneInto(pres As Presentation) As Slide
            Dim copy As New Slide(pres)
            copy.m_Layout = m_Layout
            If pres IsNot Nothing AndAlso m_Layout IsNot Nothing AndAlso pres.m_Designs.Count > 0 AndAlso m_Layout.m_Master IsNot pres.m_Designs(0).SlideMaster Then
                copy.m_Layout = If(pres.m_Designs(0).SlideMaster.LayoutNamed(m_Layout.Name), m_Layout)
            End If
            If pres Is Nothing Then copy.m_Name = m_Name
            For Each shp In m_Shapes
                copy.m_Shapes.Add(shp.CloneInto(copy, keepName:=True))
            Next
            Return copy
        End Function

    End Class

    Public Class SlideRange
        Implements IEnumerable

        Friend ReadOnly m_Items As List(Of Slide)

        Friend Sub New(items As IEnumerable(Of Slide))
            m_Items = items.ToList()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Slide
            Get
                Dim i = CInt(Index)
                If i < 1 OrElse i > m_Items.Count Then Throw New COMException("SlideRange.Item : Integer out of range. " & i & " is not in the valid range of 1 to " & m_Items.Count & ".")
                Return m_Items(i - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

        ''' <summary>A range of one slide stands for that slide, as PowerPoint's SlideRange does when the
        ''' code assigns it to a Slide (e.g. the result of Slides.Paste).</summary>
        Public Shared Widening Operator CType(range As SlideRange) As Slide
            If range Is Nothing Then Return Nothing
            If range.m_Items.Count <> 1 Then Throw New InvalidCastException("A SlideRange of " & range.m_Items.Count & " slides is not one Slide.")
            Return range.m_Items(0)
        End Operator

    End Class

End Namespace
