' Stand-in for Microsoft.Office.Interop.Excel.Chart (_Chart) and its object model: ChartArea, PlotArea,
' ChartTitle, SeriesCollection/Series (Formula =SERIES(name,x,y,order) kept as given; Values/XValues read from
' the cells or names it refers to), Points/Point, DataLabels/DataLabel, Axes/Axis (scales worked out from the
' data unless set), TickLabels, ErrorBars, ChartGroup. Nothing is drawn: a chart is its object model.
Imports System.Runtime.InteropServices
Imports Core = Microsoft.Office.Core

Namespace Microsoft.Office.Interop.Excel

    Public Class _Chart
        Friend m_Shape As Shape
        Private m_ChartArea As ChartArea
        Private m_PlotArea As PlotArea
        Private m_Title As ChartTitle
        Private m_Shapes As Shapes
        Friend ReadOnly m_Series As New List(Of Series)
        Friend ReadOnly m_HasAxis As New Dictionary(Of Integer, Boolean)
        Friend ReadOnly m_Axes As New Dictionary(Of Integer, Axis)
        Friend ReadOnly m_Groups As New Dictionary(Of Integer, ChartGroup)
        Private m_ChartType As XlChartType = XlChartType.xlColumnClustered
        Private m_HasTitle As Boolean
        Friend m_NextSeries As Integer = 1

        Friend Sub Init(sh As Shape)
            m_Shape = sh
            m_HasAxis(AxisKey(XlAxisType.xlCategory, XlAxisGroup.xlPrimary)) = True
            m_HasAxis(AxisKey(XlAxisType.xlValue, XlAxisGroup.xlPrimary)) = True
        End Sub

        Friend Shared Function AxisKey(type As Integer, group As Integer) As Integer
            Return type * 10 + group
        End Function

        Friend ReadOnly Property Sheet As Worksheet
            Get
                Return m_Shape.m_Owner.Sheet
            End Get
        End Property

        Friend ReadOnly Property App As Application
            Get
                Return Sheet.App
            End Get
        End Property

        Friend ReadOnly Property Shape As Shape
            Get
                Return m_Shape
            End Get
        End Property

        Friend ReadOnly Property IsDeleted As Boolean
            Get
                Return m_Shape.IsDeleted
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return New ChartObject(m_Shape)
            End Get
        End Property

        ''' <summary>"Sheet1 Chart 1" for an embedded chart; setting it renames the chart object.</summary>
        Public Property Name As String
            Get
                Return Sheet.Name & " " & m_Shape.Name
            End Get
            Set(value As String)
                m_Shape.Name = value
            End Set
        End Property

        Public ReadOnly Property ChartArea As ChartArea
            Get
                If m_ChartArea Is Nothing Then m_ChartArea = New ChartArea(CType(Me, Chart))
                Return m_ChartArea
            End Get
        End Property

        Public ReadOnly Property PlotArea As PlotArea
            Get
                If m_PlotArea Is Nothing Then m_PlotArea = New PlotArea(CType(Me, Chart))
                Return m_PlotArea
            End Get
        End Property

        ''' <summary>The chart object resized by these factors: the plot area's box with it.</summary>
        Friend Sub Resized(fx As Double, fy As Double)
            If m_PlotArea IsNot Nothing Then m_PlotArea.Scale(fx, fy)
        End Sub

        Public Property HasTitle As Boolean
            Get
                Return m_HasTitle
            End Get
            Set(value As Boolean)
                m_HasTitle = value
                If value AndAlso m_Title Is Nothing Then m_Title = New ChartTitle(CType(Me, Chart))
            End Set
        End Property

        Public ReadOnly Property ChartTitle As ChartTitle
            Get
                If Not m_HasTitle Then Throw New COMException("Unable to get the ChartTitle property: the chart has no title.")
                Return m_Title
            End Get
        End Property

        Public Property HasLegend As Boolean = True
        Public Property PlotVisibleOnly As Boolean = True
        Public Property DisplayBlanksAs As Integer = 1

        ''' <summary>Setting the chart type sets it for every series.</summary>
        Public Property ChartType As XlChartType
            Get
                Return m_ChartType
            End Get
            Set(value As XlChartType)
                m_ChartType = value
                For Each s In m_Series
                    s.m_ChartType = value
                Next
            End Set
        End Property

        Friend ReadOnly Property IsScatter As Boolean
            Get
                Select Case m_ChartType
                    Case XlChartType.xlXYScatter, XlChartType.xlXYScatterLines, XlChartType.xlXYScatterLinesNoMarkers, XlChartType.xlXYScatterSmooth, XlChartType.xlXYScatterSmoothNoMarkers
                        Return True
                End Select
                Return False
            End Get
        End Property

        Public Property HasAxis(Optional Index1 As Object = Nothing, Optional Index2 As Object = Nothing) As Object
            Get
                Dim t = If(IsOmitted(Index1), XlAxisType.xlValue, CInt(Index1)), g = If(IsOmitted(Index2), XlAxisGroup.xlPrimary, CInt(Index2))
                Dim v As Boolean
                Return m_HasAxis.TryGetValue(AxisKey(t, g), v) AndAlso v
            End Get
            Set(value As Object)
                Dim t = If(IsOmitted(Index1), XlAxisType.xlValue, CInt(Index1)), g = If(IsOmitted(Index2), XlAxisGroup.xlPrimary, CInt(Index2))
                m_HasAxis(AxisKey(t, g)) = CBool(value)
            End Set
        End Property

        ''' <summary>Without a type the chart's Axes; with one, that Axis (which must be there).</summary>
        Public Function Axes(Optional Type As Object = Nothing, Optional AxisGroup As XlAxisGroup = XlAxisGroup.xlPrimary) As Object
            Dim ax As New Axes(CType(Me, Chart))
            If IsOmitted(Type) Then Return ax
            Return ax._Default(CType(CInt(Type), XlAxisType), AxisGroup)
        End Function

        Friend Function GetAxis(type As XlAxisType, group As XlAxisGroup) As Axis
            If Not CBool(HasAxis(type, group)) Then Throw New COMException("Unable to get the Axes property of the Chart class: the chart has no such axis.")
            Dim key = AxisKey(type, group)
            Dim a As Axis = Nothing
            If Not m_Axes.TryGetValue(key, a) Then
                a = New Axis(CType(Me, Chart), type, group)
                m_Axes(key) = a
            End If
            Return a
        End Function

        ''' <summary>Without an index the SeriesCollection; with one, that Series (by name or position).</summary>
        Public Function SeriesCollection(Optional Index As Object = Nothing) As Object
            Dim sc As New SeriesCollection(CType(Me, Chart))
            If IsOmitted(Index) Then Return sc
            Return sc.Item(Index)
        End Function

        Public Function ChartGroups(Optional Index As Object = Nothing) As Object
            ' Without an index this returns a plain List of the groups GroupFor has created so
            ' far, not a ChartGroups collection as in Excel. On a new chart the list is empty even
            ' when the chart has series, whereas Excel lists a group for the series it plots.
            If IsOmitted(Index) Then Return m_Groups.Values.ToList()
            Return GroupFor(CType(CInt(Index), XlAxisGroup))
        End Function

        Friend Function GroupFor(group As XlAxisGroup) As ChartGroup
            Dim g As ChartGroup = Nothing
            If Not m_Groups.TryGetValue(group, g) Then
                g = New ChartGroup(CType(Me, Chart))
                m_Groups(group) = g
            End If
            Return g
        End Function

        Public ReadOnly Property Shapes As Shapes
            Get
                If m_Shapes Is Nothing Then m_Shapes = New Shapes(Nothing, CType(Me, Chart))
                Return m_Shapes
            End Get
        End Property

        Public Function Activate() As Object
            Sheet.Activate()
            App.ActivateChart(CType(Me, Chart))
            Return True
        End Function

        Public Function [Select](Optional Replace As Object = Nothing) As Object
            Return Activate()
        End Function

        Public Sub Refresh()
            ' nothing is drawn: the values are read from the cells whenever asked
        End Sub

        ''' <summary>Series from a block of cells: one per column (or row, PlotBy:=xlRows); a text first row/column gives names/categories.</summary>
        Public Sub SetSourceData(Source As Range, Optional PlotBy As Object = Nothing)
            For Each s In m_Series.ToList()
                s.Delete()
            Next
            AddSeriesFrom(Source, If(IsOmitted(PlotBy), If(Source.First.Rows >= Source.First.Cols, XlRowCol.xlColumns, XlRowCol.xlRows), CInt(PlotBy)) = XlRowCol.xlColumns)
        End Sub

        Friend Sub AddSeriesFrom(src As Range, byColumns As Boolean)
            Dim a = src.First
            Dim ws = src.m_Sheet
            Dim isText = Function(r As Integer, c As Integer) TypeOf src.CellValue(r, c, True) Is String
            Dim hasHeader As Boolean, hasCats As Boolean
            If byColumns Then
                hasHeader = a.Rows > 1 AndAlso Enumerable.Range(a.C1, a.Cols).Any(Function(c) isText(a.R1, c))
                hasCats = a.Cols > 1 AndAlso Enumerable.Range(a.R1, a.Rows).Skip(If(hasHeader, 1, 0)).All(Function(r) isText(r, a.C1) OrElse src.XL.Cell(r, a.C1).IsEmpty())
            Else
                hasHeader = a.Cols > 1 AndAlso Enumerable.Range(a.R1, a.Rows).Any(Function(r) isText(r, a.C1))
                hasCats = a.Rows > 1 AndAlso Enumerable.Range(a.C1, a.Cols).Skip(If(hasHeader, 1, 0)).All(Function(c) isText(a.R1, c) OrElse src.XL.Cell(a.R1, c).IsEmpty())
            End If
            Dim addr = Function(r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer) New Range(ws, New XlArea(r1, c1, r2, c2)).SheetAddress
            If byColumns Then
                Dim r0 = a.R1 + If(hasHeader, 1, 0)
                For c = a.C1 + If(hasCats, 1, 0) To a.C2
                    Dim s = NewSeriesInternal()
                    If hasHeader Then s.m_NameRef = addr(a.R1, c, a.R1, c)
                    If hasCats Then s.m_XRef = addr(r0, a.C1, a.R2, a.C1)
                    s.m_YRef = addr(r0, c, a.R2, c)
                Next
            Else
                Dim c0 = a.C1 + If(hasHeader, 1, 0)
                For r = a.R1 + If(hasCats, 1, 0) To a.R2
                    Dim s = NewSeriesInternal()
                    If hasHeader Then s.m_NameRef = addr(r, a.C1, r, a.C1)
                    If hasCats Then s.m_XRef = addr(a.R1, c0, a.R1, a.C2)
                    s.m_YRef = addr(r, c0, r, a.C2)
                Next
            End If
        End Sub

        Friend Function NewSeriesInternal() As Series
            Dim s As New Series(CType(Me, Chart))
            s.m_ChartType = m_ChartType
            s.m_DefaultName = "Series" & m_NextSeries
            m_NextSeries += 1
            m_Series.Add(s)
            Return s
        End Function

        ' ---------------------------------------------------------------- clipboard and files

        Public Sub CopyPicture(Optional Appearance As XlPictureAppearance = XlPictureAppearance.xlScreen, Optional Format As XlCopyPictureFormat = XlCopyPictureFormat.xlPicture, Optional Size As XlPictureAppearance = XlPictureAppearance.xlScreen)
            ' Appearance, Format and Size are ignored, so the clipboard always gets the one bitmap
            ' from Render: a white box holding only the pasted pictures. Excel copies the drawn
            ' chart, as a picture or as a bitmap depending on Format.
            Core.OfficeClipboard.SetContent(Me, True, Render())
        End Sub

        Public Function Copy() As Object
            Core.OfficeClipboard.SetContent(Me, False)
            Return True
        End Function

        ''' <summary>Pastes the clipboard into the chart: cells become new series, a picture goes onto the chart.</summary>
        Public Sub Paste(Optional Type As Object = Nothing)
            ' Type is ignored here: cells always become new series. In Excel, Type can paste only
            ' the formats or only the formulas.
            Dim content = Core.OfficeClipboard.Content
            If content Is Nothing Then Throw New COMException("Paste method of Chart class failed (the clipboard is empty).")
            If Core.OfficeClipboard.AsPicture OrElse TypeOf content Is Shape Then
                Dim pic = Shapes.AddPictureOf(content, 0, 0)
                If TypeOf content Is Shape AndAlso Not Core.OfficeClipboard.AsPicture Then pic.Image = CType(content, Shape).Image
                Return
            End If
            If TypeOf content Is Range Then
                Dim r = CType(content, Range)
                AddSeriesFrom(r, r.First.Rows >= r.First.Cols)
                Return
            End If
            Throw New COMException("Paste method of Chart class failed.")
        End Sub

        ''' <summary>The chart's picture: its size, white, with what was pasted onto it (nothing is drawn).</summary>
        Friend Function Render() As System.Drawing.Bitmap
            ' Excel's picture of a chart shows its series, axes and labels. This bitmap has only
            ' the white background and the pasted pictures, sized from points divided by 0.75; for
            ' example, a 300 by 225 point chart area gives 400 by 300 pixels.
            Dim bmp As New System.Drawing.Bitmap(Math.Max(1, CInt(ChartArea.Width / 0.75)), Math.Max(1, CInt(ChartArea.Height / 0.75)))
            Using g = System.Drawing.Graphics.FromImage(bmp)
                g.Clear(System.Drawing.Color.White)
                For Each sh In Shapes.List
                    If sh.Image IsNot Nothing Then g.DrawImage(sh.Image, sh.Left / 0.75F, sh.Top / 0.75F, sh.Width / 0.75F, sh.Height / 0.75F)
                Next
            End Using
            Return bmp
        End Function

        ''' <summary>Writes the chart's picture to a file (PNG, or JPG/GIF/BMP by FilterName or extension).</summary>
        Public Function Export(Filename As String, Optional FilterName As Object = Nothing, Optional Interactive As Object = Nothing) As Boolean
            ' Interactive is ignored; in Excel, True shows the graphic filter's options dialog.
            Dim f = If(IsOmitted(FilterName), IO.Path.GetExtension(Filename).TrimStart("."c), CStr(FilterName)).ToUpperInvariant()
            Dim fmt = System.Drawing.Imaging.ImageFormat.Png
            If f = "JPG" OrElse f = "JPEG" Then fmt = System.Drawing.Imaging.ImageFormat.Jpeg
            If f = "GIF" Then fmt = System.Drawing.Imaging.ImageFormat.Gif
            If f = "BMP" Then fmt = System.Drawing.Imaging.ImageFormat.Bmp
            Using bmp = Render()
                bmp.Save(Filename, fmt)
            End Using
            Return True
        End Function

        Public Sub ExportAsFixedFormat(Type As XlFixedFormatType, Optional Filename As Object = Nothing, Optional Quality As Object = Nothing, Optional IncludeDocProperties As Object = Nothing, Optional IgnorePrintAreas As Object = Nothing, Optional From As Object = Nothing, Optional [To] As Object = Nothing, Optional OpenAfterPublish As Object = Nothing, Optional FixedFormatExtClassPtr As Object = Nothing)
            ' Excel publishes the drawn chart as PDF or XPS, depending on Type. Here Type,
            ' Quality, IncludeDocProperties, IgnorePrintAreas, From, To and OpenAfterPublish are
            ' ignored, and only the chart's name and each series formula go to PdfWriter as lines.
            PdfWriter.WriteLines(CStr(Filename), {Name}.Concat(m_Series.Select(Function(s) s.Formula)))
        End Sub

        ''' <summary>A copy of this chart's object model for another chart shape.</summary>
        Friend Function CloneFor(sh As Shape) As Chart
            Dim c As New Chart(sh)
            c.m_ChartType = m_ChartType
            c.HasTitle = m_HasTitle
            If m_HasTitle Then c.ChartTitle.Text = ChartTitle.Text
            c.HasLegend = HasLegend
            c.PlotVisibleOnly = PlotVisibleOnly
            For Each kv In m_HasAxis
                c.m_HasAxis(kv.Key) = kv.Value
            Next
            For Each kv In m_Axes
                c.m_Axes(kv.Key) = kv.Value.CloneFor(c)
            Next
            For Each kv In m_Groups
                c.GroupFor(CType(kv.Key, XlAxisGroup)).GapWidth = kv.Value.GapWidth
                c.GroupFor(CType(kv.Key, XlAxisGroup)).Overlap = kv.Value.Overlap
            Next
            For Each s In m_Series
                Dim n = c.NewSeriesInternal()
                n.m_NameRef = s.m_NameRef : n.m_XRef = s.m_XRef : n.m_YRef = s.m_YRef
                n.m_ChartType = s.m_ChartType : n.m_AxisGroup = s.m_AxisGroup : n.MarkerStyle = s.MarkerStyle
                n.m_DefaultName = s.m_DefaultName
            Next
            c.m_NextSeries = m_NextSeries
            If m_PlotArea IsNot Nothing Then c.PlotArea.CopyFrom(m_PlotArea)
            Return c
        End Function
    End Class

    Public Class Chart
        Inherits _Chart

        Friend Sub New(sh As Shape)
            Init(sh)
        End Sub
    End Class

    Public Class ChartArea
        Private ReadOnly m_Chart As Chart
        Private ReadOnly m_Format As New ChartFormat()
        Private ReadOnly m_Font As New Font()

        Friend Sub New(ch As Chart)
            m_Chart = ch
        End Sub

        Public ReadOnly Property Parent As Object
            Get
                Return m_Chart
            End Get
        End Property

        Public ReadOnly Property Format As ChartFormat
            Get
                Return m_Format
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return m_Font
            End Get
        End Property

        ''' <summary>The chart area is as big as the chart object.</summary>
        Public Property Width As Double
            Get
                Return m_Chart.m_Shape.Width
            End Get
            Set(value As Double)
                m_Chart.m_Shape.Width = CSng(value)
            End Set
        End Property

        Public Property Height As Double
            Get
                Return m_Chart.m_Shape.Height
            End Get
            Set(value As Double)
                m_Chart.m_Shape.Height = CSng(value)
            End Set
        End Property

        Public Property Left As Double
        Public Property Top As Double

        Public Function [Select]() As Object
            m_Chart.Activate()
            m_Chart.App.m_Selection = Me
            Return True
        End Function
    End Class

    ''' <summary>The plot area: its outer box and its inner box (inside the axis labels); changing one moves the other with it.</summary>
    Public Class PlotArea
        Private ReadOnly m_Chart As Chart
        Private ReadOnly m_Format As New ChartFormat()
        Private m_Left, m_Top, m_Width, m_Height As Double
        Private m_InL, m_InT, m_InR, m_InB As Double   ' margins between outer and inner box

        Friend Sub New(ch As Chart)
            m_Chart = ch
            m_Left = 7 : m_Top = 7
            m_Width = Math.Max(0, ch.ChartArea.Width - 14) : m_Height = Math.Max(0, ch.ChartArea.Height - 14)
            ' These margins to the inner box are fixed numbers in this stub, whereas Excel works
            ' them out from the tick labels and titles, so InsideLeft, InsideTop, InsideWidth and
            ' InsideHeight can differ from Excel's.
            m_InL = 25 : m_InT = 5 : m_InR = 5 : m_InB = 20
        End Sub

        Friend Sub Scale(fx As Double, fy As Double)
            m_Left *= fx : m_Width *= fx : m_Top *= fy : m_Height *= fy
        End Sub

        Friend Sub CopyFrom(p As PlotArea)
            m_Left = p.m_Left : m_Top = p.m_Top : m_Width = p.m_Width : m_Height = p.m_Height
            m_InL = p.m_InL : m_InT = p.m_InT : m_InR = p.m_InR : m_InB = p.m_InB
        End Sub

        Public ReadOnly Property Parent As Object
            Get
                Return m_Chart
            End Get
        End Property

        Public ReadOnly Property Format As ChartFormat
            Get
                Return m_Format
            End Get
        End Property

        Public Property Left As Double
            Get
                Return m_Left
            End Get
            Set(value As Double)
                m_Left = value
            End Set
        End Property

        Public Property Top As Double
            Get
                Return m_Top
            End Get
            Set(value As Double)
                m_Top = value
            End Set
        End Property

        Public Property Width As Double
            Get
                Return m_Width
            End Get
            Set(value As Double)
                m_Width = Math.Max(0, value)
            End Set
        End Property

        Public Property Height As Double
            Get
                Return m_Height
            End Get
            Set(value As Double)
                m_Height = Math.Max(0, value)
            End Set
        End Property

        Public Property InsideLeft As Double
            Get
                Return m_Left + m_InL
            End Get
            Set(value As Double)
                m_Left = value - m_InL
            End Set
        End Property

        Public Property InsideTop As Double
            Get
                Return m_Top + m_InT
            End Get
            Set(value As Double)
                m_Top = value - m_InT
            End Set
        End Property

        Public Property InsideWidth As Double
            Get
                Return Math.Max(0, m_Width - m_InL - m_InR)
            End Get
            Set(value As Double)
                m_Width = Math.Max(0, value) + m_InL + m_InR
            End Set
        End Property

        Public Property InsideHeight As Double
            Get
                Return Math.Max(0, m_Height - m_InT - m_InB)
            End Get
            Set(value As Double)
                m_Height = Math.Max(0, value) + m_InT + m_InB
            End Set
        End Property

        Public Function [Select]() As Object
            m_Chart.Activate()
            m_Chart.App.m_Selection = Me
            Return True
        End Function
    End Class

    Public Class ChartTitle
        Private ReadOnly m_Chart As Chart
        Private ReadOnly m_Format As New ChartFormat()
        Private ReadOnly m_Font As New Font()

        Friend Sub New(ch As Chart)
            m_Chart = ch
        End Sub

        Public Property Text As String = ""

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public ReadOnly Property Format As ChartFormat
            Get
                Return m_Format
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return m_Font
            End Get
        End Property

        Public Function Delete() As Object
            m_Chart.HasTitle = False
            Return True
        End Function
    End Class

    Public Class ChartGroup
        Private ReadOnly m_Chart As Chart

        Friend Sub New(ch As Chart)
            m_Chart = ch
        End Sub

        Public ReadOnly Property Parent As Object
            Get
                Return m_Chart
            End Get
        End Property

        Public Property GapWidth As Integer = 150
        Public Property Overlap As Integer
    End Class

    ' ---------------------------------------------------------------- series

    Public Class SeriesCollection
        Implements IEnumerable
        Private ReadOnly m_Chart As Chart

        Friend Sub New(ch As Chart)
            m_Chart = ch
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_Chart.m_Series.Count
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return m_Chart
            End Get
        End Property

        ''' <summary>By name or 1-based position; an unknown one throws.</summary>
        Public Function Item(Index As Object) As Series
            If TypeOf Index Is String Then
                Dim s = m_Chart.m_Series.FirstOrDefault(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                If s Is Nothing Then Throw New COMException("Invalid parameter: no series '" & CStr(Index) & "'.")
                Return s
            End If
            Dim i = CInt(Index)
            If i < 1 OrElse i > m_Chart.m_Series.Count Then Throw New COMException("Invalid parameter: series index " & i & ".")
            Return m_Chart.m_Series(i - 1)
        End Function

        Default Public ReadOnly Property _Default(Index As Object) As Series
            Get
                Return Item(Index)
            End Get
        End Property

        Public Function NewSeries() As Series
            Return m_Chart.NewSeriesInternal()
        End Function

        ''' <summary>Series from cells, as Chart.Paste / SetSourceData make them.</summary>
        Public Function Add(Source As Object, Optional Rowcol As Object = Nothing, Optional SeriesLabels As Object = Nothing, Optional CategoryLabels As Object = Nothing, Optional Replace As Object = Nothing) As Series
            Dim r = If(TypeOf Source Is Range, CType(Source, Range), m_Chart.App.Range(Source))
            ' SeriesLabels, CategoryLabels and Replace are ignored, and AddSeriesFrom guesses
            ' names and categories from text cells. Excel takes them from SeriesLabels and
            ' CategoryLabels when they are given.
            m_Chart.AddSeriesFrom(r, If(IsOmitted(Rowcol), r.First.Rows >= r.First.Cols, CInt(Rowcol) = XlRowCol.xlColumns))
            Return m_Chart.m_Series.Last()
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Chart.m_Series.ToList().GetEnumerator()
        End Function
    End Class

    Public Class Series
        Private ReadOnly m_Chart As Chart
        Friend m_NameRef As String = ""      ' formula text: "Sheet1!$B$1" or a quoted literal
        Friend m_XRef As String = ""
        Friend m_YRef As String = ""
        Friend m_DefaultName As String
        Friend m_ChartType As XlChartType
        Friend m_AxisGroup As XlAxisGroup = XlAxisGroup.xlPrimary
        Private ReadOnly m_Points As New Dictionary(Of Integer, Point)
        Private ReadOnly m_Format As New ChartFormat()
        Private m_ErrorBars As ErrorBars
        Private m_HasDataLabels As Boolean
        Private m_DataLabels As DataLabels

        Friend Sub New(ch As Chart)
            m_Chart = ch
        End Sub

        Friend ReadOnly Property Chart As Chart
            Get
                Return m_Chart
            End Get
        End Property

        ''' <summary>The chart group the series belongs to (its axis group's), as in Excel.</summary>
        Public ReadOnly Property Parent As Object
            Get
                Return m_Chart.GroupFor(m_AxisGroup)
            End Get
        End Property

        Public ReadOnly Property Format As ChartFormat
            Get
                Return m_Format
            End Get
        End Property

        Public Property ChartType As XlChartType
            Get
                Return m_ChartType
            End Get
            Set(value As XlChartType)
                m_ChartType = value
            End Set
        End Property

        ''' <summary>Moving a series to the secondary group gives the chart a secondary value axis, as Excel does.</summary>
        Public Property AxisGroup As XlAxisGroup
            Get
                Return m_AxisGroup
            End Get
            Set(value As XlAxisGroup)
                m_AxisGroup = value
                If value = XlAxisGroup.xlSecondary Then m_Chart.HasAxis(XlAxisType.xlValue, XlAxisGroup.xlSecondary) = True
            End Set
        End Property

        Public Property MarkerStyle As XlMarkerStyle = XlMarkerStyle.xlMarkerStyleAutomatic
        Public Property MarkerSize As Integer = 5
        Public Property HasLeaderLines As Boolean
        Public Property HasErrorBars As Boolean
        Public Property PlotOrder As Integer
            Get
                Return m_Chart.m_Series.IndexOf(Me) + 1
            End Get
            Set(value As Integer)
                m_Chart.m_Series.Remove(Me)
                m_Chart.m_Series.Insert(Math.Max(0, Math.Min(m_Chart.m_Series.Count, value - 1)), Me)
            End Set
        End Property

        ' ---------------------------------------------------------------- references and values

        ''' <summary>What a Values/XValues/Name argument refers to, as formula text (no '='): a sheet address,
        ''' a name (kept as the name), or a literal array.</summary>
        Friend Shared Function RefText(v As Object) As String
            If v Is Nothing Then Return ""
            If TypeOf v Is Range Then
                Dim r = CType(v, Range)
                If r.m_Areas.Count > 1 Then Return "(" & r.SheetAddress & ")"
                Return r.SheetAddress
            End If
            If TypeOf v Is String Then
                Dim s = CStr(v).Trim()
                If s.StartsWith("=") Then Return s.Substring(1).Trim()
                If s.StartsWith("{") Then Return s
                Return "{" & Literal(s) & "}"
            End If
            If TypeOf v Is Array Then
                Dim items As New List(Of String)
                For Each o In CType(v, Array)
                    items.Add(Literal(o))
                Next
                Return "{" & String.Join(",", items) & "}"
            End If
            Return "{" & Literal(v) & "}"
        End Function

        ''' <summary>The values a reference text stands for, in order (with formats given, their cells' number formats).</summary>
        Friend Function Evaluate(text As String, Optional depth As Integer = 0, Optional formats As List(Of String) = Nothing) As List(Of Object)
            Dim t = If(text, "").Trim()
            If t.Length = 0 Then Return New List(Of Object)
            If t.StartsWith("(") AndAlso t.EndsWith(")") Then t = t.Substring(1, t.Length - 2)
            If t.StartsWith("{") Then Return ParseLiteralArray(t)
            If t.StartsWith("""") Then Return New List(Of Object) From {ParseLiteral(t)}
            Dim app = m_Chart.App
            Dim r = Worksheet.TryResolve(app, m_Chart.Sheet, t)
            If r IsNot Nothing Then
                Dim res As New List(Of Object)
                For Each a In r.m_Areas
                    For rr = a.R1 To a.R2
                        For cc = a.C1 To a.C2
                            Dim ws = r.m_Sheet
                            If PlotVisibleOnlyHides(ws, rr, cc) Then Continue For
                            res.Add(r.CellValue(rr, cc, True))
                            If formats IsNot Nothing Then formats.Add(FormatCode(ws.XL.Cell(rr, cc).Style.NumberFormat))
                        Next
                    Next
                Next
                Return res
            End If
            ' a name that is no range (an array or a formula): what it refers to
            If depth < 5 Then
                Dim wb = m_Chart.Sheet.Workbook
                Dim n = wb.Names.Find(StripBook(t, wb))
                If n IsNot Nothing Then Return Evaluate(CStr(n.RefersTo).Substring(1), depth + 1, formats)
            End If
            Try
                Return New List(Of Object) From {FromXL(m_Chart.Sheet.XL.Evaluate(t), True)}
            Catch ex As Exception
                Throw New COMException("Unable to get the Values property of the Series class: '" & t & "' is no reference.")
            End Try
        End Function

        Private Function PlotVisibleOnlyHides(ws As Worksheet, r As Integer, c As Integer) As Boolean
            If Not m_Chart.PlotVisibleOnly Then Return False
            Return ws.RowIsHidden(r) OrElse ws.ColumnIsHidden(c)
        End Function

        Private Shared Function StripBook(t As String, wb As Workbook) As String
            Dim book As String = Nothing, sheet As String = Nothing, rest As String = Nothing
            SplitSheet(t, book, sheet, rest)
            If sheet IsNot Nothing AndAlso (String.Equals(sheet, wb.Name, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(sheet, IO.Path.GetFileNameWithoutExtension(wb.Name), StringComparison.OrdinalIgnoreCase)) Then Return rest
            Return t
        End Function

        Private Shared Function OneBasedArray(list As List(Of Object)) As Object
            Dim arr = Array.CreateInstance(GetType(Object), {Math.Max(list.Count, 0)}, {1})
            For i = 0 To list.Count - 1
                arr.SetValue(list(i), i + 1)
            Next
            Return arr
        End Function

        ''' <summary>A 1-based array of the values; set a Range, "=Sheet1!$A$1:$A$3", "=Book.xlsx!Name", an array or a number.</summary>
        Public Property Values As Object
            Get
                Return OneBasedArray(Evaluate(m_YRef))
            End Get
            Set(value As Object)
                m_YRef = RefText(value)
            End Set
        End Property

        ''' <summary>A 1-based array of the categories (1, 2, 3... when none are given).</summary>
        Public Property XValues As Object
            Get
                If m_XRef.Length = 0 Then
                    Dim n = Evaluate(m_YRef).Count
                    Return OneBasedArray(Enumerable.Range(1, n).Select(Function(i) CObj(CDbl(i))).ToList())
                End If
                Return OneBasedArray(Evaluate(m_XRef))
            End Get
            Set(value As Object)
                m_XRef = RefText(value)
            End Set
        End Property

        Friend ReadOnly Property PointCount As Integer
            Get
                Return Evaluate(m_YRef).Count
            End Get
        End Property

        ''' <summary>The literal name, or the text of the cell it refers to, or "SeriesN".</summary>
        Public Property Name As String
            Get
                If m_NameRef.Length = 0 Then Return m_DefaultName
                If m_NameRef.StartsWith("""") Then Return CStr(ParseLiteral(m_NameRef))
                Try
                    Return String.Join(" ", Evaluate(m_NameRef).Select(Function(o) Convert.ToString(o, Globalization.CultureInfo.CurrentCulture)))
                Catch ex As COMException
                    Return m_NameRef
                End Try
            End Get
            Set(value As String)
                If value IsNot Nothing AndAlso value.StartsWith("=") Then
                    m_NameRef = value.Substring(1).Trim()
                Else
                    m_NameRef = Literal(If(value, ""))
                End If
            End Set
        End Property

        ''' <summary>=SERIES(name,categories,values,order) with the references as they were given (names stay names).</summary>
        Public Property Formula As String
            Get
                Return "=SERIES(" & m_NameRef & "," & m_XRef & "," & m_YRef & "," & PlotOrder & ")"
            End Get
            Set(value As String)
                Dim t = If(value, "").Trim()
                If t.StartsWith("=") Then t = t.Substring(1).Trim()
                If Not t.StartsWith("SERIES(", StringComparison.OrdinalIgnoreCase) OrElse Not t.EndsWith(")") Then
                    Throw New COMException("Unable to set the Formula property of the Series class: '" & value & "'.")
                End If
                Dim args = SplitTop(t.Substring(7, t.Length - 8), ","c)
                If args.Count < 3 Then Throw New COMException("Unable to set the Formula property of the Series class: '" & value & "'.")
                m_NameRef = args(0).Trim() : m_XRef = args(1).Trim() : m_YRef = args(2).Trim()
                If args.Count >= 4 AndAlso IsNumeric(args(3).Trim()) Then PlotOrder = CInt(args(3).Trim())
            End Set
        End Property

        Public ReadOnly Property FormulaLocal As String
            Get
                ' Returns the same text as Formula whatever the locale, whereas Excel gives
                ' FormulaLocal in the user's language, with local list separators.
                Return Formula
            End Get
        End Property

        ' ---------------------------------------------------------------- points, labels, error bars

        Friend Function GetPoint(i As Integer) As Point
            Dim p As Point = Nothing
            If Not m_Points.TryGetValue(i, p) Then
                p = New Point(Me, i)
                p.m_HasDataLabel = m_HasDataLabels
                m_Points(i) = p
            End If
            Return p
        End Function

        ''' <summary>Without an index the Points; with one, that Point (1..number of values).</summary>
        Public Function Points(Optional Index As Object = Nothing) As Object
            Dim ps As New Points(Me)
            If IsOmitted(Index) Then Return ps
            Return ps.Item(CInt(Index))
        End Function

        Public Property HasDataLabels As Boolean
            Get
                Return m_HasDataLabels
            End Get
            Set(value As Boolean)
                m_HasDataLabels = value
                For i = 1 To PointCount
                    GetPoint(i).m_HasDataLabel = value
                Next
            End Set
        End Property

        ''' <summary>Without an index the series' DataLabels; with one, that point's DataLabel.</summary>
        Public Function DataLabels(Optional Index As Object = Nothing) As Object
            If IsOmitted(Index) Then
                If m_DataLabels Is Nothing Then m_DataLabels = New DataLabels(Me)
                Return m_DataLabels
            End If
            Dim p = GetPoint(CInt(Index))
            p.HasDataLabel = True
            Return p.DataLabel
        End Function

        Public ReadOnly Property ErrorBars As ErrorBars
            Get
                If Not HasErrorBars OrElse m_ErrorBars Is Nothing Then Throw New COMException("Unable to get the ErrorBars property: the series has no error bars.")
                Return m_ErrorBars
            End Get
        End Property

        Public Function ErrorBar(Direction As XlErrorBarDirection, Include As XlErrorBarInclude, Type As XlErrorBarType, Optional Amount As Object = Nothing, Optional MinusValues As Object = Nothing) As Object
            If m_ErrorBars Is Nothing Then m_ErrorBars = New ErrorBars()
            m_ErrorBars.Direction = Direction : m_ErrorBars.Include = Include : m_ErrorBars.Type = Type
            m_ErrorBars.AmountRef = If(IsOmitted(Amount), "", RefText(Amount))
            m_ErrorBars.MinusValuesRef = If(IsOmitted(MinusValues), "", RefText(MinusValues))
            HasErrorBars = True
            Return True
        End Function

        Public Function Delete() As Object
            m_Chart.m_Series.Remove(Me)
            Return True
        End Function

        Public Function [Select]() As Object
            m_Chart.Activate()
            m_Chart.App.m_Selection = Me
            Return True
        End Function
    End Class

    Public Class Points
        Implements IEnumerable
        Private ReadOnly m_Series As Series

        Friend Sub New(s As Series)
            m_Series = s
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_Series.PointCount
            End Get
        End Property

        Public Function Item(Index As Integer) As Point
            If Index < 1 OrElse Index > Count Then Throw New COMException("Invalid parameter: point " & Index & " of " & Count & ".")
            Return m_Series.GetPoint(Index)
        End Function

        Default Public ReadOnly Property _Default(Index As Integer) As Point
            Get
                Return Item(Index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Enumerable.Range(1, Count).Select(Function(i) m_Series.GetPoint(i)).ToList().GetEnumerator()
        End Function
    End Class

    Public Class Point
        Private ReadOnly m_Series As Series
        Private ReadOnly m_Index As Integer
        Private ReadOnly m_Format As New ChartFormat()
        Private m_DataLabel As DataLabel
        Friend m_HasDataLabel As Boolean

        Friend Sub New(s As Series, i As Integer)
            m_Series = s : m_Index = i
        End Sub

        Friend ReadOnly Property Index As Integer
            Get
                Return m_Index
            End Get
        End Property

        Friend ReadOnly Property Series As Series
            Get
                Return m_Series
            End Get
        End Property

        Public ReadOnly Property Parent As Object
            Get
                Return m_Series
            End Get
        End Property

        Public ReadOnly Property Format As ChartFormat
            Get
                Return m_Format
            End Get
        End Property

        Public Property HasDataLabel As Boolean
            Get
                Return m_HasDataLabel
            End Get
            Set(value As Boolean)
                m_HasDataLabel = value
            End Set
        End Property

        ''' <summary>The point's label (there must be one).</summary>
        Public ReadOnly Property DataLabel As DataLabel
            Get
                If Not m_HasDataLabel Then Throw New COMException("Unable to get the DataLabel property of the Point class: the point has no label.")
                If m_DataLabel Is Nothing Then m_DataLabel = New DataLabel(Me)
                Return m_DataLabel
            End Get
        End Property

        Friend Function LabelIfAny() As DataLabel
            If m_DataLabel Is Nothing Then m_DataLabel = New DataLabel(Me)
            Return m_DataLabel
        End Function

        Public Property MarkerStyle As XlMarkerStyle = XlMarkerStyle.xlMarkerStyleAutomatic
        Public Property MarkerSize As Integer = 5
        Public Property MarkerBackgroundColor As Integer
        Public Property MarkerForegroundColor As Integer

        Public Function Delete() As Object
            Format.Fill.Visible = Core.MsoTriState.msoFalse
            Format.Line.Visible = Core.MsoTriState.msoFalse
            Return True
        End Function

        Public Function [Select]() As Object
            m_Series.Chart.Activate()
            m_Series.Chart.App.m_Selection = Me
            Return True
        End Function
    End Class

    Public Class DataLabels
        Implements IEnumerable
        Private ReadOnly m_Series As Series
        Private ReadOnly m_Format As New ChartFormat()
        Private ReadOnly m_Font As New Font()
        Private m_Position As XlDataLabelPosition = XlDataLabelPosition.xlLabelPositionBestFit
        Private m_Orientation As Object = XlOrientation.xlHorizontal
        Private m_ShowValue As Boolean = True, m_ShowCategoryName As Boolean, m_ShowRange As Boolean, m_ShowSeriesName As Boolean
        Private m_NumberFormat As String = "General"

        Friend Sub New(s As Series)
            m_Series = s
            m_Font.m_FanOut = Function() Labels().Select(Function(l) l.Font)
        End Sub

        Private Function Labels() As IEnumerable(Of DataLabel)
            Return Enumerable.Range(1, m_Series.PointCount).Select(Function(i) m_Series.GetPoint(i).LabelIfAny()).ToList()
        End Function

        Public ReadOnly Property Parent As Object
            Get
                Return m_Series
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return m_Series.PointCount
            End Get
        End Property

        Public Function Item(Index As Object) As DataLabel
            Dim i = CInt(Index)
            If i < 1 OrElse i > Count Then Throw New COMException("Invalid parameter: label " & i & ".")
            Dim p = m_Series.GetPoint(i)
            p.m_HasDataLabel = True
            Return p.DataLabel
        End Function

        Public ReadOnly Property Font As Font
            Get
                Return m_Font
            End Get
        End Property

        Public ReadOnly Property Format As ChartFormat
            Get
                Return m_Format
            End Get
        End Property

        Public Property Position As XlDataLabelPosition
            Get
                Return m_Position
            End Get
            Set(value As XlDataLabelPosition)
                m_Position = value
                For Each l In Labels()
                    l.Position = value
                Next
            End Set
        End Property

        ''' <summary>Horizontal labels (0 or xlHorizontal written) read xlHorizontal, as in Excel.</summary>
        Public Property Orientation As Object
            Get
                Return If(CDbl(m_Orientation) = 0, XlOrientation.xlHorizontal, m_Orientation)
            End Get
            Set(value As Object)
                m_Orientation = value
                For Each l In Labels()
                    l.Orientation = value
                Next
            End Set
        End Property

        Public Property ShowValue As Boolean
            Get
                Return m_ShowValue
            End Get
            Set(value As Boolean)
                m_ShowValue = value
                For Each l In Labels()
                    l.ShowValue = value
                Next
            End Set
        End Property

        Public Property ShowCategoryName As Boolean
            Get
                Return m_ShowCategoryName
            End Get
            Set(value As Boolean)
                m_ShowCategoryName = value
                For Each l In Labels()
                    l.ShowCategoryName = value
                Next
            End Set
        End Property

        Public Property ShowSeriesName As Boolean
            Get
                Return m_ShowSeriesName
            End Get
            Set(value As Boolean)
                m_ShowSeriesName = value
                For Each l In Labels()
                    l.ShowSeriesName = value
                Next
            End Set
        End Property

        Public Property ShowRange As Boolean
            Get
                Return m_ShowRange
            End Get
            Set(value As Boolean)
                m_ShowRange = value
                For Each l In Labels()
                    l.ShowRange = value
                Next
            End Set
        End Property

        Public Property NumberFormat As String
            Get
                Return m_NumberFormat
            End Get
            Set(value As String)
                m_NumberFormat = value
                For Each l In Labels()
                    l.NumberFormat = value
                Next
            End Set
        End Property

        Public Function Delete() As Object
            m_Series.HasDataLabels = False
            Return True
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Labels().GetEnumerator()
        End Function
    End Class

    Public Class DataLabel
        Private ReadOnly m_Point As Point
        Private ReadOnly m_Format As New ChartFormat()
        Private ReadOnly m_Font As New Font()
        Private m_Text As String

        ''' <summary>A new label shows what the series' labels show, in their font, as the label of a point added to a labelled series does.</summary>
        Friend Sub New(p As Point)
            m_Point = p
            Dim all = CType(p.Series.DataLabels(), DataLabels)
            ShowValue = all.ShowValue : ShowCategoryName = all.ShowCategoryName : ShowSeriesName = all.ShowSeriesName : ShowRange = all.ShowRange
            m_Font.CopySet(all.Font)
        End Sub

        Public ReadOnly Property Parent As Object
            Get
                Return m_Point
            End Get
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return m_Font
            End Get
        End Property

        Public ReadOnly Property Format As ChartFormat
            Get
                Return m_Format
            End Get
        End Property

        ''' <summary>A label linked to a cell: "=Sheet1!$A$1" ("" when not linked).</summary>
        Public Property Formula As String = ""
        Public Property Left As Double
        Public Property Top As Double
        Private m_Orientation As Object = XlOrientation.xlHorizontal
        Private m_Position As XlDataLabelPosition = XlDataLabelPosition.xlLabelPositionBestFit

        ''' <summary>A horizontal label (0 or xlHorizontal written) reads xlHorizontal, as in Excel.</summary>
        Public Property Orientation As Object
            Get
                Return If(CDbl(m_Orientation) = 0, XlOrientation.xlHorizontal, m_Orientation)
            End Get
            Set(value As Object)
                m_Orientation = value
            End Set
        End Property

        ''' <summary>Setting a position puts the label back at that position's own place (Left/Top 0 here), as Excel
        ''' drops a label's custom place when its position is set.</summary>
        Public Property Position As XlDataLabelPosition
            Get
                Return m_Position
            End Get
            Set(value As XlDataLabelPosition)
                m_Position = value
                Left = 0 : Top = 0
            End Set
        End Property

        Public Property ShowValue As Boolean = True
        Public Property ShowCategoryName As Boolean
        Public Property ShowSeriesName As Boolean
        Public Property ShowRange As Boolean
        Private m_NumberFormat As String = "General", m_NumberFormatLinked As Boolean = True

        ''' <summary>The label's own number format; setting one unlinks the label from its source cells' formats.</summary>
        Public Property NumberFormat As String
            Get
                Return m_NumberFormat
            End Get
            Set(value As String)
                m_NumberFormat = value
                m_NumberFormatLinked = False
            End Set
        End Property

        ''' <summary>What the label shows: the linked cell's text, text set, or the value (and category / series name).</summary>
        Public Property Text As String
            Get
                If Not String.IsNullOrEmpty(Formula) Then
                    Dim r = Worksheet.TryResolve(m_Point.Series.Chart.App, m_Point.Series.Chart.Sheet, Formula.TrimStart("="c))
                    If r IsNot Nothing Then Return CStr(r.Text)
                End If
                If m_Text IsNot Nothing Then Return m_Text
                Dim parts As New List(Of String)
                Dim s = m_Point.Series
                If ShowSeriesName Then parts.Add(s.Name)
                If ShowCategoryName Then parts.Add(Shown(s.XValues, s.m_XRef))
                If ShowValue Then parts.Add(Shown(s.Values, s.m_YRef))
                Return String.Join(", ", parts)
            End Get
            Set(value As String)
                m_Text = value
                Formula = ""
            End Set
        End Property

        ''' <summary>The point's value of a source, a number in its cell's number format while the label's format is
        ''' linked (as a new label's is), else in the label's own.</summary>
        Private Function Shown(values As Object, ref As String) As String
            Dim formats As New List(Of String)
            m_Point.Series.Evaluate(ref, 0, formats)
            Dim v = CType(values, Array).GetValue(m_Point.Index)
            If Not (TypeOf v Is Double OrElse TypeOf v Is Date) Then Return Convert.ToString(v, Globalization.CultureInfo.CurrentCulture)
            Dim f = If(Not m_NumberFormatLinked, m_NumberFormat, If(m_Point.Index <= formats.Count, formats(m_Point.Index - 1), "General"))
            Return New ExcelNumberFormat.NumberFormat(f).Format(v, Globalization.CultureInfo.CurrentCulture)
        End Function

        Public Property Caption As String
            Get
                Return Text
            End Get
            Set(value As String)
                Text = value
            End Set
        End Property

        Public Function Delete() As Object
            m_Point.HasDataLabel = False
            Return True
        End Function

        Public Function [Select]() As Object
            m_Point.Series.Chart.Activate()
            m_Point.Series.Chart.App.m_Selection = Me
            Return True
        End Function
    End Class

    Public Class ErrorBars
        Private ReadOnly m_Format As New ChartFormat()

        Public Property EndStyle As XlEndStyleCap = XlEndStyleCap.xlCap
        Public Property Direction As XlErrorBarDirection
        Public Property Include As XlErrorBarInclude
        Public Property Type As XlErrorBarType
        ''' <summary>The amounts as formula text (a reference or a literal array).</summary>
        Public Property AmountRef As String = ""
        Public Property MinusValuesRef As String = ""

        Public ReadOnly Property Format As ChartFormat
            Get
                Return m_Format
            End Get
        End Property
    End Class

    ' ---------------------------------------------------------------- axes

    Public Class Axes
        Implements IEnumerable
        Private ReadOnly m_Chart As Chart

        Friend Sub New(ch As Chart)
            m_Chart = ch
        End Sub

        Default Public ReadOnly Property _Default(Type As XlAxisType, Optional AxisGroup As XlAxisGroup = XlAxisGroup.xlPrimary) As Axis
            Get
                Return m_Chart.GetAxis(Type, AxisGroup)
            End Get
        End Property

        Public Function Item(Type As XlAxisType, Optional AxisGroup As XlAxisGroup = XlAxisGroup.xlPrimary) As Axis
            Return m_Chart.GetAxis(Type, AxisGroup)
        End Function

        Private Function List() As List(Of Axis)
            Dim res As New List(Of Axis)
            ' Only the primary and secondary category and value axes are listed, so the series
            ' axis (xlSeriesAxis) of a 3-D chart never appears, whereas Excel's Axes includes it.
            For Each g In {XlAxisGroup.xlPrimary, XlAxisGroup.xlSecondary}
                For Each t In {XlAxisType.xlCategory, XlAxisType.xlValue}
                    If CBool(m_Chart.HasAxis(t, g)) Then res.Add(m_Chart.GetAxis(t, g))
                Next
            Next
            Return res
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return List().Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List().GetEnumerator()
        End Function
    End Class

    ''' <summary>An axis: scales set by the code, or worked out from the data like Excel's automatic ones.</summary>
    Public Class Axis
        Private ReadOnly m_Chart As Chart
        Private ReadOnly m_Type As XlAxisType
        Private ReadOnly m_Group As XlAxisGroup
        Private ReadOnly m_Format As New ChartFormat()
        Private ReadOnly m_TickLabels As New TickLabels()
        Private m_Min, m_Max, m_Major, m_Minor As Double
        Private m_MinAuto As Boolean = True, m_MaxAuto As Boolean = True, m_MajorAuto As Boolean = True, m_MinorAuto As Boolean = True

        Friend Sub New(ch As Chart, type As XlAxisType, group As XlAxisGroup)
            m_Chart = ch : m_Type = type : m_Group = group
            HasMajorGridlines = (type = XlAxisType.xlValue AndAlso group = XlAxisGroup.xlPrimary)
        End Sub

        Friend Function CloneFor(ch As Chart) As Axis
            Dim a As New Axis(ch, m_Type, m_Group)
            a.m_Min = m_Min : a.m_Max = m_Max : a.m_Major = m_Major : a.m_Minor = m_Minor
            a.m_MinAuto = m_MinAuto : a.m_MaxAuto = m_MaxAuto : a.m_MajorAuto = m_MajorAuto : a.m_MinorAuto = m_MinorAuto
            a.HasMajorGridlines = HasMajorGridlines : a.HasMinorGridlines = HasMinorGridlines
            a.ReversePlotOrder = ReversePlotOrder : a.TickLabelPosition = TickLabelPosition
            a.MajorTickMark = MajorTickMark : a.MinorTickMark = MinorTickMark
            Return a
        End Function

        Public ReadOnly Property Parent As Object
            Get
                Return m_Chart
            End Get
        End Property

        Public ReadOnly Property Type As XlAxisType
            Get
                Return m_Type
            End Get
        End Property

        Public ReadOnly Property AxisGroup As XlAxisGroup
            Get
                Return m_Group
            End Get
        End Property

        Public ReadOnly Property Format As ChartFormat
            Get
                Return m_Format
            End Get
        End Property

        Public ReadOnly Property TickLabels As TickLabels
            Get
                Return m_TickLabels
            End Get
        End Property

        Public Property HasMajorGridlines As Boolean
        Public Property HasMinorGridlines As Boolean
        Public Property HasTitle As Boolean
        Public Property MajorTickMark As XlTickMark = XlTickMark.xlTickMarkOutside
        Public Property MinorTickMark As XlTickMark = XlTickMark.xlTickMarkNone
        Public Property ReversePlotOrder As Boolean
        Public Property TickLabelPosition As XlTickLabelPosition = XlTickLabelPosition.xlTickLabelPositionNextToAxis
        Public Property Crosses As Integer = -4105
        Public Property CrossesAt As Double

        ''' <summary>Excel only hides a deleted axis: its scale still governs the plot and shows again with HasAxis = True.</summary>
        Public Function Delete() As Object
            m_Chart.HasAxis(m_Type, m_Group) = False
            Return True
        End Function

        ' ---- automatic scale: from 0 (or the negative minimum) to the maximum rounded up to the major unit
        Private Function Data() As List(Of Double)
            Dim res As New List(Of Double)
            Dim useX = m_Type = XlAxisType.xlCategory
            For Each s In m_Chart.m_Series.Where(Function(x) x.AxisGroup = m_Group)
                Dim arr As Array
                Try
                    arr = CType(If(useX, s.XValues, s.Values), Array)
                Catch ex As COMException
                    Continue For
                End Try
                For Each v In arr
                    If v IsNot Nothing AndAlso Not TypeOf v Is String AndAlso Not TypeOf v Is Boolean AndAlso IsNumeric(v) Then
                        If Not (TypeOf v Is Integer AndAlso CInt(v) <= ErrNull + 100 AndAlso CInt(v) >= ErrNull) Then res.Add(Convert.ToDouble(v))
                    End If
                Next
            Next
            Return res
        End Function

        Private Sub AutoScale(ByRef lo As Double, ByRef hi As Double, ByRef major As Double)
            If m_Type = XlAxisType.xlCategory AndAlso Not m_Chart.IsScatter Then
                Dim n = m_Chart.m_Series.Select(Function(s) s.PointCount).DefaultIfEmpty(0).Max()
                lo = 1 : hi = Math.Max(1, n) : major = 1
                Return
            End If
            Dim d = Data()
            Dim dMin = If(d.Count = 0, 0.0, d.Min()), dMax = If(d.Count = 0, 1.0, d.Max())
            If Not m_MinAuto Then dMin = m_Min
            If Not m_MaxAuto Then dMax = m_Max
            Dim low = Math.Min(0, dMin), high = Math.Max(0, dMax)
            If dMin > 0 AndAlso (dMax - dMin) / dMax < 1 / 6.0 Then low = dMin ' Excel leaves out zero for tightly packed values
            If high = low Then high = low + 1
            Dim unit = If(m_MajorAuto, NiceUnit(high - low), m_Major)
            major = unit
            ' Excel leaves about 5% of the span free beyond the data before the next unit
            lo = If(low = 0, 0, Math.Floor((low - If(dMin < 0, 0.05 * (high - low), 0)) / unit) * unit)
            hi = If(high = 0, 0, Math.Ceiling((high + 0.05 * (high - low)) / unit) * unit)
        End Sub

        Private Shared Function NiceUnit(span As Double) As Double
            Dim mag = Math.Pow(10, Math.Floor(Math.Log10(span)))
            For Each f In {0.1, 0.2, 0.25, 0.5, 1.0, 2.0, 2.5, 5.0, 10.0}
                If span / (f * mag) <= 10 Then Return f * mag
            Next
            Return 10 * mag
        End Function

        Public Property MinimumScale As Double
            Get
                If Not m_MinAuto Then Return m_Min
                Dim lo, hi, mj As Double
                AutoScale(lo, hi, mj)
                Return lo
            End Get
            Set(value As Double)
                m_Min = value : m_MinAuto = False
            End Set
        End Property

        Public Property MaximumScale As Double
            Get
                If Not m_MaxAuto Then Return m_Max
                Dim lo, hi, mj As Double
                AutoScale(lo, hi, mj)
                Return hi
            End Get
            Set(value As Double)
                m_Max = value : m_MaxAuto = False
            End Set
        End Property

        Public Property MajorUnit As Double
            Get
                If Not m_MajorAuto Then Return m_Major
                Dim lo, hi, mj As Double
                AutoScale(lo, hi, mj)
                Return mj
            End Get
            Set(value As Double)
                If value <= 0 Then Throw New COMException("Unable to set the MajorUnit property of the Axis class.")
                m_Major = value : m_MajorAuto = False
            End Set
        End Property

        Public Property MinorUnit As Double
            Get
                If Not m_MinorAuto Then Return m_Minor
                Return MajorUnit / 5
            End Get
            Set(value As Double)
                If value <= 0 Then Throw New COMException("Unable to set the MinorUnit property of the Axis class.")
                m_Minor = value : m_MinorAuto = False
            End Set
        End Property

        Public Property MinimumScaleIsAuto As Boolean
            Get
                Return m_MinAuto
            End Get
            Set(value As Boolean)
                If m_MinAuto AndAlso Not value Then m_Min = MinimumScale ' turned off, the axis keeps what it shows
                m_MinAuto = value
            End Set
        End Property

        Public Property MaximumScaleIsAuto As Boolean
            Get
                Return m_MaxAuto
            End Get
            Set(value As Boolean)
                If m_MaxAuto AndAlso Not value Then m_Max = MaximumScale ' turned off, the axis keeps what it shows
                m_MaxAuto = value
            End Set
        End Property

        Public Property MajorUnitIsAuto As Boolean
            Get
                Return m_MajorAuto
            End Get
            Set(value As Boolean)
                If m_MajorAuto AndAlso Not value Then m_Major = MajorUnit ' turned off, the axis keeps what it shows
                m_MajorAuto = value
            End Set
        End Property

        Public Property MinorUnitIsAuto As Boolean
            Get
                Return m_MinorAuto
            End Get
            Set(value As Boolean)
                m_MinorAuto = value
            End Set
        End Property
    End Class

    Public Class TickLabels
        Private ReadOnly m_Font As New Font()

        Public ReadOnly Property Font As Font
            Get
                Return m_Font
            End Get
        End Property

        Private m_Orientation As XlTickLabelOrientation = XlTickLabelOrientation.xlTickLabelOrientationHorizontal
        ''' <summary>Horizontal tick labels (0 or xlTickLabelOrientationHorizontal written) read xlTickLabelOrientationHorizontal, as in Excel.</summary>
        Public Property Orientation As XlTickLabelOrientation
            Get
                Return If(m_Orientation = 0, XlTickLabelOrientation.xlTickLabelOrientationHorizontal, m_Orientation)
            End Get
            Set(value As XlTickLabelOrientation)
                m_Orientation = value
            End Set
        End Property
        Public Property NumberFormat As String = "General"
        Public Property Offset As Integer = 100
    End Class

End Namespace
