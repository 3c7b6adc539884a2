' Takes snapshots of Excel shapes, keeping only their integer IDs, and of workbook names, keeping
' only their strings, in plain .NET lists. Each COM item is read, wrapped and released at once, so
' no live Excel object stays in a snapshot. Two snapshots can then be compared with
' GetMissingShapes or GetMissingNames to find entries in one that the other lacks. An exception
' during enumeration is swallowed, so a snapshot may hold only the items read before the failure.
Imports Microsoft.Office.Interop
Imports PelreZo.Definitions
Imports NLog

Namespace ChartDeleteEventClasses
Public Class CustomShapes
    ''' <summary>
    ''' Every constructor assigns this list. The list-taking constructor stores the caller's
    ''' reference, so a later Add also changes the caller's list.
    ''' </summary>
    Private MyCustomShapes As List(Of CustomShape) = Nothing

    Public Sub New()
        MyCustomShapes = New List(Of CustomShape)
    End Sub

    Public Sub New(ByVal shps As List(Of CustomShape))
        MyCustomShapes = shps
    End Sub

    Public Sub New(ByVal ShapeSource As Excel._Workbook)
        ShapesInitializationWorkbook(ShapeSource)
    End Sub

    Public Sub New(ByVal ShapeSource As Excel._Worksheet)
        ShapesInitialization(ShapeSource.Shapes)
    End Sub

    Public Sub New(ByVal ShapeSource As Excel._Chart)
        ShapesInitialization(ShapeSource.Shapes)
    End Sub

    ''' <summary>
    ''' Shapes is 1-based, so the loop runs 1 to Count. This routine also releases the Shapes object
    ''' it is given, so the caller must not use it afterwards.
    ''' </summary>
    Private Sub ShapesInitialization(ByVal shps As Excel.Shapes)
        MyCustomShapes = New List(Of CustomShape)

        Dim shp As Excel.Shape
        Try
            For i As Integer = 1 To shps.Count
                shp = shps.Item(i)
                Dim MyCustomShape As New CustomShape(shp)
                MyCustomShapes.Add(MyCustomShape)
                ' Only the ID survives in CustomShape, so the COM shape can be released right
                ' away.
                VELBENO_COM.Release(shp)
                shp = Nothing
            Next
        Catch ex As Exception

        End Try


        ' After a normal run shp is Nothing, but after an exception it may still hold the item
        ' being read, so it is released here.
        VELBENO_COM.Release(shp)
        VELBENO_COM.Release(shps)

    End Sub

    Private Sub ShapesInitializationWorkbook(ByVal wb As Excel._Workbook)

        MyCustomShapes = New List(Of CustomShape)

        Dim shts As Excel.Sheets
        Dim sht As Excel.Worksheet
        Dim shps As Excel.Shapes
        Dim shp As Excel.Shape

        Try
            shts = wb.Worksheets
            ' Walks worksheets from last to first, so shapes of the last sheet come first in the
            ' list. Only Worksheets are read; chart sheets are not included.
            For i As Integer = shts.Count To 1 Step -1
                sht = shts.Item(i)
                shps = sht.Shapes
                For j As Integer = 1 To shps.Count
                    shp = shps.Item(j)
                    Dim MyCustomShape As New CustomShape(shp)

                    MyCustomShapes.Add(MyCustomShape)
                    VELBENO_COM.Release(shp)
                    shp = Nothing
                Next
                VELBENO_COM.Release(shps)
                shps = Nothing
                VELBENO_COM.Release(sht)
                sht = Nothing
            Next
        Catch ex As Exception

        End Try
        VELBENO_COM.Release(shp)
        VELBENO_COM.Release(shps)
        VELBENO_COM.Release(sht)
        VELBENO_COM.Release(shts)

    End Sub

    Public Sub Add(ByVal shapeToAdd As CustomShape)
        MyCustomShapes.Add(shapeToAdd)
    End Sub

    ''' <summary>
    ''' Linear scan, so GetMissingShapes costs the product of both counts.
    ''' </summary>
    Public Function Contains(ByVal id As Integer) As Boolean
        For Each item As CustomShape In MyCustomShapes
            If item.ID = id Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Example: this holds IDs {1,2,3} and shapesToCheck holds {2}, so the result is {1,3}. If
    ''' shapesToCheck is Nothing, every item is returned.
    ''' </summary>
    Public Function GetMissingShapes(ByVal shapesToCheck As CustomShapes) As CustomShapes
        Dim missingList As New CustomShapes
        For Each item As CustomShape In MyCustomShapes
            If shapesToCheck Is Nothing Then
                missingList.Add(item)
            Else
                If Not shapesToCheck.Contains(item.ID) Then missingList.Add(item)
            End If

        Next
        Return missingList
    End Function

    Public ReadOnly Property Count As Integer
        Get
            Return MyCustomShapes.Count
        End Get
    End Property
End Class

''' <summary>
''' Captures the ID once at construction and keeps no link to the shape.
''' </summary>
Public Class CustomShape
    Private ID_No As Integer
    Public Sub New(ByVal shape As Excel.Shape)
        ID_No = shape.ID
    End Sub
    Public ReadOnly Property ID As Integer
        Get
            Return ID_No
        End Get

    End Property
End Class

Public Class CustomNames
    Private MyCustomNames As List(Of CustomName) = Nothing

    Public Sub New()
        MyCustomNames = New List(Of CustomName)
    End Sub

    Public Sub New(ByVal nms As List(Of CustomName))
        MyCustomNames = nms
    End Sub

    Public Sub New(ByVal NameSource As Excel._Workbook)
        NamesInitialization(NameSource.Names)
    End Sub

    Private Sub NamesInitialization(ByVal nms As Excel.Names)
        MyCustomNames = New List(Of CustomName)

        Dim nm As Excel.Name
        Try
            For i As Integer = 1 To nms.Count
                nm = nms.Item(i)
                Dim MyCustomName As New CustomName(nm)
                MyCustomNames.Add(MyCustomName)
                VELBENO_COM.Release(nm)
                nm = Nothing
            Next
        Catch ex As Exception

        End Try
        VELBENO_COM.Release(nms)

    End Sub

    Public Sub Add(ByVal NameToAdd As CustomName)
        MyCustomNames.Add(NameToAdd)
    End Sub

    ''' <summary>
    ''' Exact string equality on the stored name, with the same linear cost as the shape version.
    ''' </summary>
    Public Function Contains(ByVal str As String) As Boolean
        For Each item As CustomName In MyCustomNames
            If item.NAME = str Then Return True
        Next
        Return False
    End Function

    Public Function GetMissingNames(ByVal namesToCheck As CustomNames) As CustomNames
        Dim missingList As New CustomNames
        For Each item As CustomName In MyCustomNames
            If namesToCheck Is Nothing Then
                missingList.Add(item)
            Else
                If Not namesToCheck.Contains(item.NAME) Then missingList.Add(item)
            End If

        Next
        Return missingList
    End Function
    ''' <summary>
    ''' Filters this instance's own names and ignores the argument. Left returns the whole string
    ''' when it is shorter than the prefix, so shorter names never match.
    ''' </summary>
    Public Function ConvertToList(ByVal CustomNamesToConvert As CustomNames) As List(Of String)
        Dim Mylist As New List(Of String)
        For Each item As CustomName In MyCustomNames
            If Microsoft.VisualBasic.Left(item.NAME, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then Mylist.Add(item.NAME)
        Next
        Return Mylist
    End Function

    ''' <summary>
    ''' Same filter as ConvertToList, but with Prefix instead of PrefixCht.
    ''' </summary>
    Public Function ConvertToListForDeletion(ByVal CustomNamesToConvert As CustomNames) As List(Of String)
        Dim Mylist As New List(Of String)
        For Each item As CustomName In MyCustomNames
            If Microsoft.VisualBasic.Left(item.NAME, VELBENO_Language.Prefix.Length) = VELBENO_Language.Prefix Then Mylist.Add(item.NAME)
        Next
        Return Mylist
    End Function

    Public ReadOnly Property Count As Integer
        Get
            Return MyCustomNames.Count
        End Get
    End Property
End Class

Public Class CustomName
    Private NameStr As String
    Public Sub New(ByVal nm As Excel.Name)
        NameStr = nm.Name
    End Sub
    Public ReadOnly Property NAME As String
        Get
            Return NameStr
        End Get
    End Property
End Class

End Namespace
