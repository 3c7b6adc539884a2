' Stand-in for Microsoft.Office.Interop.PowerPoint's Application, _Application, DocumentWindows,
' DocumentWindow, Selection and View (PowerPoint's application object, its windows and what they show).
' No PowerPoint runs here: the application holds its presentations and windows in memory. A window shows
' one slide of its presentation (View.Slide) and keeps a selection (none, slides or shapes); Shape.Select
' and Slide.Select change it and raise WindowSelectionChange, as PowerPoint does; a window that becomes the
' active one raises WindowActivate.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.PowerPoint

    Public Class _Application

        Friend ReadOnly m_Presentations As Presentations
        Friend ReadOnly m_Windows As DocumentWindows
        Friend m_ActiveWindow As DocumentWindow
        Friend m_PickedUp As Shape

        ''' <summary>Raised when the selection in a document window changes (Sel: that window's selection).</summary>
        Public Event WindowSelectionChange(Sel As Selection)

        ''' <summary>Raised when a document window becomes the active one (opened, or another one left).</summary>
        Public Event WindowActivate(Pres As Presentation, Wn As DocumentWindow)

        Public Sub New()
            m_Presentations = New Presentations(Me)
            m_Windows = New DocumentWindows(Me, Nothing)
        End Sub

        Public ReadOnly Property Presentations As Presentations
            Get
                Return m_Presentations
            End Get
        End Property

        ''' <summary>The presentation of the active window; PowerPoint fails when no window is open.</summary>
        Public ReadOnly Property ActivePresentation As Presentation
            Get
                Return ActiveWindow.Presentation
            End Get
        End Property

        Public ReadOnly Property ActiveWindow As DocumentWindow
            Get
                If m_ActiveWindow Is Nothing Then
                    Throw New COMException("Application (unknown member) : Invalid request.  There is no currently active document window.")
                End If
                Return m_ActiveWindow
            End Get
        End Property

        Public ReadOnly Property Windows As DocumentWindows
            Get
                Return m_Windows
            End Get
        End Property

        Public Property DisplayAlerts As PpAlertLevel = PpAlertLevel.ppAlertsAll

        Public ReadOnly Property Version As String
            Get
                Return "16.0"
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return "Microsoft PowerPoint"
            End Get
        End Property

        Friend Sub OnSelectionChange(window As DocumentWindow)
            RaiseEvent WindowSelectionChange(window.Selection)
        End Sub

        ''' <summary>Makes a new window on the presentation and activates it.</summary>
        Friend Function OpenWindow(pres As Presentation) As DocumentWindow
            Dim win As New DocumentWindow(pres)
            m_Windows.m_Items.Add(win)
            Activate(win)
            Return win
        End Function

        ''' <summary>Makes the window (or none) the active one; a change to a window raises WindowActivate.</summary>
        Friend Sub Activate(win As DocumentWindow)
            If win Is m_ActiveWindow Then Return
            m_ActiveWindow = win
            If win IsNot Nothing Then RaiseEvent WindowActivate(win.Presentation, win)
        End Sub

        ''' <summary>Closes the presentation's windows; the last remaining window becomes active.</summary>
        Friend Sub CloseWindows(pres As Presentation)
            m_Windows.m_Items.RemoveAll(Function(w) w.m_Presentation Is pres)
            If m_ActiveWindow IsNot Nothing AndAlso m_ActiveWindow.m_Presentation Is pres Then
                Activate(m_Windows.m_Items.LastOrDefault())
            End If
        End Sub

        ''' <summary>The active window if it shows the presentation, else its first window.</summary>
        Friend Function WindowOf(pres As Presentation) As DocumentWindow
            If m_ActiveWindow IsNot Nothing AndAlso m_ActiveWindow.m_Presentation Is pres Then Return m_ActiveWindow
            Return m_Windows.m_Items.FirstOrDefault(Function(w) w.m_Presentation Is pres)
        End Function

    End Class

    <ProgId("PowerPoint.Application")>
    Public Class Application
        Inherits _Application
    End Class

    Public Class DocumentWindows
        Implements IEnumerable

        Private ReadOnly m_Application As _Application
        Private ReadOnly m_Presentation As Presentation
        Friend ReadOnly m_Items As New List(Of DocumentWindow)

        Friend Sub New(app As _Application, pres As Presentation)
            m_Application = app
            m_Presentation = pres
        End Sub

        ''' <summary>The application's windows, or those of one presentation.</summary>
        Private Function Current() As List(Of DocumentWindow)
            If m_Presentation Is Nothing Then Return m_Items
            Return m_Application.m_Windows.m_Items.Where(Function(w) w.m_Presentation Is m_Presentation).ToList()
        End Function

        Default Public ReadOnly Property Item(Index As Integer) As DocumentWindow
            Get
                Dim list = Current()
                If Index < 1 OrElse Index > list.Count Then Throw New COMException("DocumentWindows.Item : Integer out of range. " & Index & " is not in the valid range of 1 to " & list.Count & ".")
                Return list(Index - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return Current().Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Current().GetEnumerator()
        End Function

    End Class

    Public Class DocumentWindow

        Friend ReadOnly m_Presentation As Presentation
        Friend m_Slide As Slide
        Friend m_SelectionType As PpSelectionType = PpSelectionType.ppSelectionNone
        Friend ReadOnly m_SelectedShapes As New List(Of Shape)
        Friend ReadOnly m_SelectedSlides As New List(Of Slide)
        Private ReadOnly m_Selection As Selection
        Private ReadOnly m_View As View

        Friend Sub New(pres As Presentation)
            m_Presentation = pres
            m_Selection = New Selection(Me)
            m_View = New View(Me)
        End Sub

        Public ReadOnly Property Presentation As Presentation
            Get
                Return m_Presentation
            End Get
        End Property

        Public ReadOnly Property Selection As Selection
            Get
                Return m_Selection
            End Get
        End Property

        Public ReadOnly Property View As View
            Get
                Return m_View
            End Get
        End Property

        Public ReadOnly Property Caption As String
            Get
                Return m_Presentation.Name
            End Get
        End Property

        ''' <summary>The slide shown: the one last gone to while it is still in the presentation, else the first.</summary>
        Friend Function ShownSlide() As Slide
            If m_Slide Is Nothing OrElse m_Slide.m_Presentation IsNot m_Presentation Then
                m_Slide = m_Presentation.m_Slides.FirstOrDefault()
            End If
            Return m_Slide
        End Function

        ''' <summary>Shows a slide; the selection is cleared when the slide changes.</summary>
        Friend Sub Show(sld As Slide)
            If sld IsNot ShownSlide() Then
                m_Slide = sld
                ClearSelection()
            End If
        End Sub

        Friend Sub ClearSelection()
            m_SelectionType = PpSelectionType.ppSelectionNone
            m_SelectedShapes.Clear()
            m_SelectedSlides.Clear()
        End Sub

        Friend Sub SelectShape(shp As Shape, replace As Boolean)
            Show(shp.m_Slide)
            If replace OrElse m_SelectionType <> PpSelectionType.ppSelectionShapes Then ClearSelection()
            If Not m_SelectedShapes.Contains(shp) Then m_SelectedShapes.Add(shp)
            m_SelectionType = PpSelectionType.ppSelectionShapes
            m_Presentation.m_Application.Activate(Me)
            m_Presentation.m_Application.OnSelectionChange(Me)
        End Sub

        Friend Sub SelectSlide(sld As Slide)
            Show(sld)
            ClearSelection()
            m_SelectedSlides.Add(sld)
            m_SelectionType = PpSelectionType.ppSelectionSlides
            m_Presentation.m_Application.Activate(Me)
            m_Presentation.m_Application.OnSelectionChange(Me)
        End Sub

        ''' <summary>Drops a deleted shape or slide from the selection.</summary>
        Friend Sub Forget(item As Object)
            Dim shp = TryCast(item, Shape)
            If shp IsNot Nothing Then m_SelectedShapes.Remove(shp)
            Dim sld = TryCast(item, Slide)
            If sld IsNot Nothing Then
                m_SelectedSlides.Remove(sld)
                m_SelectedShapes.RemoveAll(Function(s) s.m_Slide Is sld)
                If m_Slide Is sld Then m_Slide = Nothing
            End If
            If m_SelectionType = PpSelectionType.ppSelectionShapes AndAlso m_SelectedShapes.Count = 0 Then m_SelectionType = PpSelectionType.ppSelectionNone
            If m_SelectionType = PpSelectionType.ppSelectionSlides AndAlso m_SelectedSlides.Count = 0 Then m_SelectionType = PpSelectionType.ppSelectionNone
        End Sub

    End Class

    Public Class Selection

        Private ReadOnly m_Window As DocumentWindow

        Friend Sub New(window As DocumentWindow)
            m_Window = window
        End Sub

        Public ReadOnly Property Type As PpSelectionType
            Get
                Return m_Window.m_SelectionType
            End Get
        End Property

        ''' <summary>The selected shapes; PowerPoint fails when the selection holds no shapes.</summary>
        Public ReadOnly Property ShapeRange As ShapeRange
            Get
                If m_Window.m_SelectionType <> PpSelectionType.ppSelectionShapes Then
                    Throw New COMException("Selection.ShapeRange : Invalid request.  Nothing appropriate is currently selected.")
                End If
                Return New ShapeRange(m_Window.m_SelectedShapes)
            End Get
        End Property

        ''' <summary>The selected slides, or the slide of the selected shapes.</summary>
        Public ReadOnly Property SlideRange As SlideRange
            Get
                Select Case m_Window.m_SelectionType
                    Case PpSelectionType.ppSelectionSlides
                        Return New SlideRange(m_Window.m_SelectedSlides)
                    Case PpSelectionType.ppSelectionShapes
                        Return New SlideRange({m_Window.ShownSlide()})
                    Case Else
                        Throw New COMException("Selection.SlideRange : Invalid request.  Nothing appropriate is currently selected.")
                End Select
            End Get
        End Property

    End Class

    Public Class View

        Private ReadOnly m_Window As DocumentWindow

        Friend Sub New(window As DocumentWindow)
            m_Window = window
        End Sub

        ''' <summary>The slide the window shows; PowerPoint fails when the presentation has none.</summary>
        Public ReadOnly Property Slide As Object
            Get
                Dim sld = m_Window.ShownSlide()
                If sld Is Nothing Then Throw New COMException("View.Slide : Invalid request.  No slide is currently in view.")
                Return sld
            End Get
        End Property

        ''' <summary>Shows the slide at Index; the selection is cleared (and the change raised) when the slide changes.</summary>
        Public Sub GotoSlide(Index As Integer)
            Dim target = m_Window.m_Presentation.Slides.Item(Index)
            If target Is m_Window.ShownSlide() Then Return
            m_Window.Show(target)
            m_Window.m_Presentation.m_Application.OnSelectionChange(m_Window)
        End Sub

    End Class

End Namespace
