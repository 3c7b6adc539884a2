' Stand-in for Microsoft.Office.Interop.PowerPoint's Presentations, Presentation, PageSetup, Designs, Design,
' Master, CustomLayouts and CustomLayout (PowerPoint's open presentations and their slide design).
' A presentation holds its slides in memory; Open, Save, SaveAs and SaveCopyAs read and write real .pptx
' packages (PptxFile.vb), so files the code round-trips are read back as they were written.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.PowerPoint

    Public Class Presentations
        Implements IEnumerable

        Private ReadOnly m_Application As _Application
        Friend ReadOnly m_Items As New List(Of Presentation)
        Private m_Untitled As Integer

        Friend Sub New(app As _Application)
            m_Application = app
        End Sub

        ''' <summary>A new, empty presentation named PresentationN, shown in a new active window unless WithWindow is msoFalse.</summary>
        Public Function Add(Optional WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation
            Dim pres As New Presentation(m_Application, NextUntitledName())
            pres.AddDesign()
            Register(pres, WithWindow)
            Return pres
        End Function

        ''' <summary>Opens a .pptx file: its slides, shapes, pictures and tags.</summary>
        Public Function Open(FileName As String, Optional [ReadOnly] As MsoTriState = MsoTriState.msoFalse, Optional Untitled As MsoTriState = MsoTriState.msoFalse, Optional WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation
            Dim fullPath = System.IO.Path.GetFullPath(FileName)
            If Not File.Exists(fullPath) Then
                Throw New COMException("Presentations.Open : PowerPoint can't open the file " & FileName & ".")
            End If
            Dim pres As Presentation
            If Untitled <> MsoTriState.msoFalse Then
                pres = New Presentation(m_Application, NextUntitledName())
            Else
                pres = New Presentation(m_Application, Presentation.FileNameOf(fullPath))
                pres.m_FullName = fullPath
            End If
            pres.m_ReadOnly = [ReadOnly] <> MsoTriState.msoFalse
            pres.AddDesign()
            Try
                PptxFile.Read(fullPath, pres)
            Catch ex As Exception When Not TypeOf ex Is COMException
                Throw New COMException("Presentations.Open : PowerPoint can't read " & FileName & ". " & ex.Message)
            End Try
            pres.Saved = MsoTriState.msoTrue
            Register(pres, WithWindow)
            Return pres
        End Function

        Default Public ReadOnly Property Item(Index As Object) As Presentation
            Get
                If TypeOf Index Is String Then
                    Dim found = m_Items.FirstOrDefault(Function(p) String.Equals(p.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) OrElse String.Equals(p.FullName, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If found Is Nothing Then Throw New COMException("Presentations.Item : Item " & CStr(Index) & " not found in the Presentations collection.")
                    Return found
                End If
                Dim i = CInt(Index)
                If i < 1 OrElse i > m_Items.Count Then Throw New COMException("Presentations.Item : Integer out of range. " & i & " is not in the valid range of 1 to " & m_Items.Count & ".")
                Return m_Items(i - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.ToList().GetEnumerator()
        End Function

        Private Function NextUntitledName() As String
            m_Untitled += 1
            Return "Presentation" & m_Untitled
        End Function

        Private Sub Register(pres As Presentation, withWindow As MsoTriState)
            m_Items.Add(pres)
            If withWindow <> MsoTriState.msoFalse Then m_Application.OpenWindow(pres)
        End Sub

    End Class

    ''' <summary>
    ''' This PageSetup holds only FirstSlideNumber. PowerPoint's PageSetup also carries SlideWidth,
    ''' SlideHeight, SlideSize and orientation, which here live as read-only values on Presentation
    ''' and cannot be changed.
    ''' </summary>
    Public Class PageSetup
        Public Property FirstSlideNumber As Integer = 1
    End Class

    Public Class Presentation

        ''' <summary>16:9, as PowerPoint's default: 960 x 540 points.</summary>
        Friend Const DefaultSlideWidth As Single = 960, DefaultSlideHeight As Single = 540

        Friend ReadOnly m_Application As _Application
        Friend ReadOnly m_Slides As New List(Of Slide)
        Friend ReadOnly m_Designs As New List(Of Design)
        Friend m_Name As String
        Friend m_FullName As String
        Friend m_ReadOnly As Boolean
        Friend m_Closed As Boolean
        Friend m_NextSlideId As Integer = 256
        Friend m_SlideWidth As Single = DefaultSlideWidth
        Friend m_SlideHeight As Single = DefaultSlideHeight
        Private ReadOnly m_SlidesObject As Slides

        Friend Sub New(app As _Application, name As String)
            m_Application = app
            m_Name = name
            m_SlidesObject = New Slides(Me)
        End Sub

        Friend Sub AddDesign()
            m_Designs.Add(New Design("Office Theme"))
        End Sub

        Public ReadOnly Property Application As _Application
            Get
                Return m_Application
            End Get
        End Property

        Public ReadOnly Property Slides As Slides
            Get
                CheckOpen()
                Return m_SlidesObject
            End Get
        End Property

        Public ReadOnly Property Designs As Designs
            Get
                CheckOpen()
                Return New Designs(m_Designs)
            End Get
        End Property

        Public ReadOnly Property Windows As DocumentWindows
            Get
                CheckOpen()
                Return New DocumentWindows(m_Application, Me)
            End Get
        End Property

        Public ReadOnly Property [ReadOnly] As MsoTriState
            Get
                Return If(m_ReadOnly, MsoTriState.msoTrue, MsoTriState.msoFalse)
            End Get
        End Property

        ''' <summary>msoTrue while nothing changed since the last save (or since it was opened).</summary>
        Public Property Saved As MsoTriState = MsoTriState.msoFalse

        ''' <summary>The file name, or PresentationN while it has never been saved.</summary>
        Public ReadOnly Property Name As String
            Get
                Return m_Name
            End Get
        End Property

        Public ReadOnly Property FullName As String
            Get
                Return If(m_FullName, m_Name)
            End Get
        End Property

        ''' <summary>The folder of the file; empty while it has never been saved.</summary>
        Public ReadOnly Property Path As String
            Get
                If m_FullName Is Nothing Then Return ""
                Return m_FullName.Substring(0, m_FullName.Length - FileNameOf(m_FullName).Length).TrimEnd("/"c, "\"c)
            End Get
        End Property

        Public ReadOnly Property SlideWidth As Single
            Get
                Return m_SlideWidth
            End Get
        End Property

        Public ReadOnly Property SlideHeight As Single
            Get
                Return m_SlideHeight
            End Get
        End Property

        ''' <summary>Holds the number of the first slide (1 unless set).</summary>
        Public ReadOnly Property PageSetup As New PageSetup

        ''' <summary>Saves to its file; a never-saved presentation goes to the Documents folder, as PowerPoint does.</summary>
        Public Sub Save()
            CheckOpen()
            Dim target = m_FullName
            If target Is Nothing Then
                target = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), m_Name & ".pptx")
            ElseIf m_ReadOnly Then
                Throw New COMException("Presentation.Save : " & m_Name & " is read-only.")
            End If
            SaveAs(target)
        End Sub

        ''' <summary>Writes a .pptx file (".pptx" is added when FileName has no extension) and renames the presentation after it.</summary>
        Public Sub SaveAs(FileName As String, Optional FileFormat As PpSaveAsFileType = PpSaveAsFileType.ppSaveAsDefault, Optional EmbedTrueTypeFonts As MsoTriState = MsoTriState.msoTriStateMixed)
            ' SaveAs ignores EmbedTrueTypeFonts here, so no fonts are ever embedded in the written
            ' package, whereas PowerPoint embeds the presentation's TrueType fonts when this
            ' argument is msoTrue.
            Dim target = Write(FileName, FileFormat)
            m_FullName = target
            m_Name = FileNameOf(target)
            m_ReadOnly = False
            Saved = MsoTriState.msoTrue
        End Sub

        ''' <summary>Writes a .pptx copy; the presentation keeps its name and file.</summary>
        Public Sub SaveCopyAs(FileName As String, Optional FileFormat As PpSaveAsFileType = PpSaveAsFileType.ppSaveAsDefault, Optional EmbedTrueTypeFonts As MsoTriState = MsoTriState.msoTriStateMixed)
            Write(FileName, FileFormat)
        End Sub

        ''' <summary>Closes the presentation and its windows, without saving.</summary>
        Public Sub Close()
            If m_Closed Then Return
            m_Application.CloseWindows(Me)
            m_Application.m_Presentations.m_Items.Remove(Me)
            m_Closed = True
        End Sub

        Private Function Write(fileName As String, fileFormat As PpSaveAsFileType) As String
            CheckOpen()
            ' Only ppSaveAsDefault and ppSaveAsOpenXMLPresentation are accepted, and every other
            ' format throws a COMException. PowerPoint itself also writes the other
            ' PpSaveAsFileType formats, such as PDF, images and older .ppt files.
            If fileFormat <> PpSaveAsFileType.ppSaveAsDefault AndAlso fileFormat <> PpSaveAsFileType.ppSaveAsOpenXMLPresentation Then
                Throw New COMException("Presentation.SaveAs : this stand-in writes .pptx only (format " & CInt(fileFormat) & ").")
            End If
            Dim target = System.IO.Path.GetFullPath(fileName)
            If Not FileNameOf(target).Contains(".") Then target &= ".pptx"
            PptxFile.Write(target, Me)
            Return target
        End Function

        ''' <summary>The file name in a path; "\" ends a folder name too (the add-in writes Windows paths).</summary>
        Friend Shared Function FileNameOf(path As String) As String
            Return path.Substring(Math.Max(path.LastIndexOf("/"c), path.LastIndexOf("\"c)) + 1)
        End Function

        Friend Sub CheckOpen()
            If m_Closed Then Throw New COMException("Presentation (unknown member) : Object does not exist.")
        End Sub

        Friend Sub Changed()
            Saved = MsoTriState.msoFalse
        End Sub

    End Class

    Public Class Designs
        Implements IEnumerable

        Private ReadOnly m_Items As List(Of Design)

        Friend Sub New(items As List(Of Design))
            m_Items = items
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As Design
            Get
                Dim i = CInt(Index)
                If i < 1 OrElse i > m_Items.Count Then Throw New COMException("Designs.Item : Integer out of range. " & i & " is not in the valid range of 1 to " & m_Items.Count & ".")
                Return m_Items(i - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

    End Class

    Public Class Design

        Private ReadOnly m_Master As Master

        Friend Sub New(name As String)
            Me.Name = name
            m_Master = New Master()
        End Sub

        Public Property Name As String

        Public ReadOnly Property SlideMaster As Master
            Get
                Return m_Master
            End Get
        End Property

    End Class

    Public Class Master

        ''' <summary>The layouts of PowerPoint's default "Office Theme" master, in its order.</summary>
        Friend Shared ReadOnly DefaultLayoutNames As String() = {"Title Slide", "Title and Content", "Section Header", "Two Content", "Comparison", "Title Only", "Blank", "Content with Caption", "Picture with Caption", "Title and Vertical Text", "Vertical Title and Text"}

        Friend ReadOnly m_Layouts As New List(Of CustomLayout)

        Friend Sub New()
            For Each layoutName In DefaultLayoutNames
                m_Layouts.Add(New CustomLayout(Me, layoutName))
            Next
        End Sub

        Public ReadOnly Property CustomLayouts As CustomLayouts
            Get
                Return New CustomLayouts(m_Layouts)
            End Get
        End Property

        Friend Function LayoutNamed(layoutName As String) As CustomLayout
            Return m_Layouts.FirstOrDefault(Function(l) l.Name = layoutName)
        End Function

    End Class

    Public Class CustomLayouts
        Implements IEnumerable

        Private ReadOnly m_Items As List(Of CustomLayout)

        Friend Sub New(items As List(Of CustomLayout))
            m_Items = items
        End Sub

        Default Public ReadOnly Property Item(Index As Object) As CustomLayout
            Get
                Dim i = CInt(Index)
                If i < 1 OrElse i > m_Items.Count Then Throw New COMException("CustomLayouts.Item : Integer out of range. " & i & " is not in the valid range of 1 to " & m_Items.Count & ".")
                Return m_Items(i - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function

    End Class

    Public Class CustomLayout

        Friend ReadOnly m_Master As Master

        Friend Sub New(master As Master, name As String)
            m_Master = master
            Me.Name = name
        End Sub

        Public Property Name As String

    End Class

End Namespace
