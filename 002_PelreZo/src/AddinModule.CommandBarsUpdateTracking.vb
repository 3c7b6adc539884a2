' Reacts to Excel activity in the add-in and keeps workbook state in step with the charts, pivot
' tables and defined names it tracks. The CommandBarsUpdate handler is the frequent entry point:
' while isWorking is set it moves the ShapesNow snapshot into ShapesPrevious, rebuilds ShapesNow,
' calls DeleteShapes and refreshes the start task pane's context menu, then reloads the chart size
' globals from settings. CheckPivotNamesAndUpdate compares pivot table names with the previous
' scan and rewrites workbook names when it sees a rename, while ChartDeleteEventNEW removes the
' helper sheet, names and rows left behind by deleted charts. CheckSelection_NEW reads the current
' selection to decide whether the main context menu is shown. Every COM object these methods
' obtain is handed to VELBENO_COM.Release in a Finally block, and shared flags and sizes live on
' VELBENO_Language.
Imports ObroVik.OL
Imports ObroVik.MSO
Imports ObroVik.PP
Imports ObroVik.XL

Imports System.ComponentModel
Imports System.Windows.Forms
Imports Excel = Microsoft.Office.Interop.Excel
Imports ComTypes = System.Runtime.InteropServices.ComTypes
Imports Office = Microsoft.Office.Core
Imports System.Runtime.InteropServices

Imports VB_Language
Imports System.Security.Permissions
Imports System.Linq
Imports PelreZo.ChartDeleteEventClasses

Partial Public Class AddinModule
    Inherits ADXAddinModule


    ''' <summary>
    ''' The shape snapshot work runs only while isWorking is set, but the chart size globals are
    ''' refreshed on every event. Any exception is logged and not rethrown.
    ''' </summary>
    Private Sub AdxExcelAppEvents1_CommandBarsUpdate(sender As Object, e As EventArgs) Handles AdxExcelAppEvents1.CommandBarsUpdate
        Try
            If isWorking Then
                ' GetShapes assigns whatever GetExistingShapesNEW returns to ShapesNow, so this
                ' keeps the older snapshot for the comparison below. If GetShapes fails, it only
                ' logs the error and both fields refer to the same object.
                ShapesPrevious = ShapesNow
                GetShapes()
                DeleteShapes()
                If ShapesNow.Count > 0 Then
                    If TaskPaneChartStart IsNot Nothing Then
                        CheckSel_TP_START_ContextMenu_show(TaskPaneChartStart)
                    End If
                Else
                    ' ShapesNow.Count is already 0 in this branch, so the test only passes when
                    ' the previous snapshot held shapes. This means the context menu is refreshed
                    ' once, when the last tracked shape disappears.
                    If Not ShapesPrevious Is Nothing AndAlso (ShapesNow.Count = 0 And ShapesNow.Count < ShapesPrevious.Count) Then
                        CheckSel_TP_START_ContextMenu_show(TaskPaneChartStart)
                    End If
                End If
            End If
            VELBENO_Language.ChtSizeFront = My.Settings.StyleActiveChartSize
            ' The back size is derived from the front size, for example a front size of 10 gives a
            ' back size of 12.
            VELBENO_Language.ChtSizeBack = VELBENO_Language.ChtSizeFront * 1.2
            VELBENO_Language.ChtHeight = My.Settings.StyleActiveChartHeightWidth
        Catch ex As Exception
            Log.Error(ex, "Error while processing command bars events")
        End Try
    End Sub

    ''' <summary>
    ''' Finds a single pivot table rename by comparing name lists. For example, if PivotsPrevious is
    ''' {PT1, PT2} and the scan finds {PT1, Sales}, then every name ending in _PT whose RefersTo
    ''' contains [PT2] is rewritten to use [Sales].
    ''' </summary>
    Private Sub CheckPivotNamesAndUpdate()
        Dim sheets As Excel.Sheets = Nothing
        Dim sheet As Excel.Worksheet = Nothing
        Dim pivottables As Excel.PivotTables = Nothing
        Dim pivottable As Excel.PivotTable = Nothing
        Dim workbook As Excel.Workbook = Nothing
        Dim names As Excel.Names = Nothing
        Dim name As Excel.Name = Nothing

        Try
            PivotsNow.Clear()
            workbook = ExcelApp.ActiveWorkbook
            sheets = workbook.Worksheets
            For j As Integer = sheets.Count To 1 Step -1
                sheet = sheets(j)
                ' An exception from PivotTables is ignored so that one sheet cannot stop the scan
                ' of the others.
                Try
                    pivottables = sheet.PivotTables
                Catch ex As Exception
                End Try
                If pivottables IsNot Nothing Then
                    If pivottables.Count > 0 Then
                        For i As Integer = 1 To pivottables.Count
                            pivottable = pivottables(i)
                            PivotsNow.Add(pivottable.Name)
                            VELBENO_COM.Release(pivottable)
                        Next
                    End If
                End If
                VELBENO_COM.Release(pivottables)
                VELBENO_COM.Release(sheet)
            Next

            ' PivotsPrevious is updated only when at least one pivot table exists. If every pivot
            ' table is removed, the old list stays as the baseline.
            If PivotsNow.Count > 0 Then
                ' Only the first difference on each side is used, so if several pivot tables are
                ' renamed between two scans, only one pair is handled.
                Dim pivotNameOld As String = PivotsPrevious.Except(PivotsNow.ToList()).FirstOrDefault()
                Dim pivotNameNew As String = PivotsNow.Except(PivotsPrevious).FirstOrDefault()
                PivotsPrevious = New List(Of String)(PivotsNow)
                ' FirstOrDefault gives Nothing when there is no difference, and VB string
                ' comparison treats Nothing as equal to an empty string. As a result, a pure
                ' addition or a pure removal leaves one side empty and skips the rewrite.
                If pivotNameOld <> "" And pivotNameNew <> "" And pivotNameNew <> pivotNameOld Then
                    'Pokreni update svih formula
                    names = workbook.Names
                    ' Matching the name inside square brackets restricts the replacement to the
                    ' bracketed pivot reference, not to any text that happens to contain the name.
                    Dim pivotNameOldtext As String = "[" + pivotNameOld + "]"
                    Dim pivotNameNewtext As String = "[" + pivotNameNew + "]"
                    ' The loop runs backwards over the Names collection, releasing each Name as it
                    ' goes.
                    For j As Integer = names.Count To 1 Step -1
                        name = names.Item(j)
                        ' Right gives at most three characters, so in practice this test selects
                        ' names that end exactly in _PT.
                        If Right(name.Name, 3).Contains("_PT") Then
                            If name.RefersTo.ToString.Contains(pivotNameOldtext) Then
                                ' String.Replace changes every bracketed occurrence in the
                                ' formula, and assigning RefersTo writes the new formula back to
                                ' the workbook.
                                name.RefersTo = name.RefersTo.ToString().Replace(pivotNameOldtext, pivotNameNewtext)
                            End If
                        End If
                        VELBENO_COM.Release(name)
                    Next
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error checking pivot names on active sheet")
        Finally
            VELBENO_COM.Release(name)
            VELBENO_COM.Release(names)
            VELBENO_COM.Release(workbook)
            VELBENO_COM.Release(pivottable)
            VELBENO_COM.Release(pivottables)
            VELBENO_COM.Release(sheet)
            VELBENO_COM.Release(sheets)
        End Try
    End Sub

    ''' <summary>
    ''' Records the current foreground window handle in a shared field so that
    ''' RestoreLastActiveWindow can bring that window forward later.
    ''' </summary>
    Public Sub TrackLastActiveWindow()
        Try
            VELBENO_Language.lastActiveWindow = WinAPI.GetForegroundWindow()
        Catch ex As Exception
            Log.Error(ex, "Error in TrackLastWindow on add-in module")
        End Try
    End Sub

    Public Sub RestoreLastActiveWindow()
        Try
            ' A zero handle means no window was recorded or no window was in the foreground, so
            ' nothing is activated.
            If Not VELBENO_Language.lastActiveWindow = IntPtr.Zero Then
                WinAPI.SetForegroundWindow(VELBENO_Language.lastActiveWindow)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in RestoreLastWindow on add-in module")
        End Try
    End Sub


    ''' <summary>
    ''' Cleans up after charts are removed. isSpecialProcedureOn is raised for the whole run and
    ''' cleared in Finally even if an error occurs. If no chart objects remain in any worksheet, the
    ''' calculation sheet and every name with the Prefix prefix are deleted. Otherwise, names that
    ''' belong to no remaining chart are removed, along with their rows.
    ''' </summary>
    Private Sub ChartDeleteEventNEW()

        Dim app As Excel.Application = CurrentInstance.ExcelApp
        Dim wbActive As Excel.Workbook = Nothing
        Dim wss As Excel.Sheets = Nothing
        Dim ws1 As Excel.Worksheet = Nothing
        Dim chartObjects As Excel.ChartObjects = Nothing
        Dim ws As Excel.Worksheet = Nothing
        Dim ws2 As Excel.Worksheet = Nothing
        Dim chartObjects2 As Excel.ChartObjects = Nothing
        Dim ws3 As Excel.Worksheet = Nothing
        Dim names As Excel.Names = Nothing
        Dim name As Excel.Name = Nothing
        Dim chartObject As Excel.ChartObject = Nothing
        Dim chart As Excel.Chart = Nothing
        Dim shapes As Excel.Shapes = Nothing
        Dim shape1 As Excel.Shape = Nothing
        Dim rng As Excel.Range = Nothing

        Dim chartShapeCount As Integer

        Try
            VELBENO_Language.isSpecialProcedureOn = True

            wbActive = app.ActiveWorkbook
            names = wbActive.Names
            wss = wbActive.Worksheets

            ' GetExistingNames passes its argument to VELBENO_COM.Release; names and wss were
            ' already taken from wbActive on the lines above.
            NamesNow = GetExistingNames(wbActive)

            Dim NamesNowList As New List(Of String)

            NamesNowList = NamesNow.ConvertToList(NamesNow)

            ' Adds up the chart objects on every worksheet. A sheet whose ChartObjects call throws
            ' counts as having none. For example, sheets holding 2 and 0 charts give a total of 2,
            ' so the cleanup branch is skipped.
            For i As Integer = 1 To wss.Count
                ws2 = wss.Item(i)
                Try
                    chartObjects2 = ws2.ChartObjects()
                Catch ex As Exception
                    chartObjects2 = Nothing
                End Try
                If Not IsNothing(chartObjects2) Then
                    chartShapeCount = chartShapeCount + chartObjects2.Count
                End If
                VELBENO_COM.Release(chartObjects2)
                chartObjects2 = Nothing
                VELBENO_COM.Release(ws2)
                ws2 = Nothing
            Next

            If chartShapeCount = 0 Then
                For i As Integer = wss.Count To 1 Step -1
                    ws3 = wss.Item(i)
                    If ws3.Name = VELBENO_Language.CalcSheetName Then
                        ' DisplayAlerts is turned off around Delete, and the inner Finally
                        ' restores it even if Delete throws.
                        app.DisplayAlerts = False
                        Try
                            ws3.Visible = Excel.XlSheetVisibility.xlSheetVisible
                            ws3.Delete()
                        Finally
                            app.DisplayAlerts = True
                        End Try
                    End If
                    VELBENO_COM.Release(ws3)
                    ws3 = Nothing
                Next
                If IsNothing(ws) Then
                    ' Names are deleted from the highest index down, so removing one never shifts
                    ' the index of an entry still to be visited.
                    For i As Integer = names.Count To 1 Step -1
                        If Not names.Item(i, Type.Missing, Type.Missing) Is Nothing Then
                            name = names.Item(i, Type.Missing, Type.Missing)
                            If Not name Is Nothing And Left(name.Name, VELBENO_Language.Prefix.Length) = VELBENO_Language.Prefix Then
                                name.Delete()
                            End If
                        End If
                        VELBENO_COM.Release(name)
                    Next
                End If
            Else

                ' Collects, for every chart whose first embedded shape starts with PrefixCht, the
                ' part of that shape's name before the first #. For example, a shape named
                ' PrefixCht & "7#Title" yields PrefixCht & "7".
                Dim prefCharts As New List(Of String)

                For i As Integer = wss.Count To 1 Step -1
                    ws1 = wss.Item(i)
                    chartObjects = ws1.ChartObjects
                    For c As Integer = 1 To chartObjects.Count
                        chartObject = chartObjects.Item(c)
                        chart = chartObject.Chart
                        shapes = chart.Shapes
                        If shapes.Count > 0 Then
                            shape1 = shapes.Item(1)
                            If Left(shape1.Name, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                                ' If the first shape starts with the prefix but has no #, IndexOf
                                ' returns -1. Left then throws on the negative length, which ends
                                ' the whole method in the outer Catch.
                                Dim hashIndex As Integer = shape1.Name.IndexOf("#")
                                Dim prefshort As String = Left(shape1.Name, hashIndex)

                                prefCharts.Add(prefshort)

                            End If
                        End If ' >0
                        VELBENO_COM.Release(shape1)
                        shape1 = Nothing
                        VELBENO_COM.Release(shapes)
                        shapes = Nothing
                        VELBENO_COM.Release(chart)
                        chart = Nothing
                        VELBENO_COM.Release(chartObject)
                        chartObject = Nothing
                    Next 'ChartObject
                    VELBENO_COM.Release(chartObjects)
                    chartObjects = Nothing
                    VELBENO_COM.Release(ws1)
                    ws1 = Nothing
                Next 'Worksheet...

                ' nameList starts as every existing name that is not itself a chart prefix. Names
                ' that contain any live prefix are then moved out of it. For example, with
                ' prefCharts {C1} and names {C1, C1_a, C2_a}, only C2_a is left to delete. Because
                ' the match is by substring, a chart C1 also protects names such as C10_a.
                Dim nameList As New List(Of String)
                Dim namesToKeep As New List(Of String)

                For Each item In NamesNowList
                    If Not prefCharts.Contains(item) Then
                        nameList.Add(item)
                    End If
                Next

                For Each item In prefCharts
                    For Each item2 In nameList
                        If item2.Contains(item) Then
                            namesToKeep.Add(item2)
                        End If
                    Next
                Next

                For Each item In namesToKeep
                    If nameList.Contains(item) Then
                        nameList.Remove(item)
                    End If
                Next
                ' Deletes the entire rows that each orphaned name refers to before deleting the
                ' name itself. A name that does not refer to a range makes RefersToRange throw and
                ' ends the method in the outer Catch.
                For Each item In nameList
                    If Not names.Item(item, Type.Missing, Type.Missing) Is Nothing Then
                        name = names.Item(item, Type.Missing, Type.Missing)
                        rng = name.RefersToRange
                        rng.EntireRow.Delete()
                        VELBENO_COM.Release(rng)
                        name.Delete()
                    End If
                Next

                Dim NamesNowListForDeletion As New List(Of String)
                NamesNowListForDeletion = NamesNow.ConvertToListForDeletion(NamesNow)

                For Each item1 In nameList
                    Dim replaced As String
                    ' Each orphaned name is converted from the PrefixCht form to the Prefix form
                    ' with a case-sensitive replacement. Every name in the deletion list that
                    ' contains the converted text is then deleted.
                    replaced = Replace(item1, VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, , , CompareMethod.Binary)

                    For Each item In NamesNowListForDeletion
                        If item.Contains(replaced) Then
                            name = names.Item(item, Type.Missing, Type.Missing)
                            name.Delete()
                            VELBENO_COM.Release(name)
                        End If
                    Next


                Next

            End If

        Catch ex As Exception
            Log.Error(ex, "Error chart event - ChartDeleteEventNEW")
        Finally
            VELBENO_Language.isSpecialProcedureOn = False
            VELBENO_COM.Release(rng)
            VELBENO_COM.Release(shape1)
            VELBENO_COM.Release(shapes)
            VELBENO_COM.Release(chart)
            VELBENO_COM.Release(chartObject)
            VELBENO_COM.Release(name)
            VELBENO_COM.Release(names)
            VELBENO_COM.Release(ws)
            VELBENO_COM.Release(ws3)
            VELBENO_COM.Release(chartObjects2)
            VELBENO_COM.Release(ws2)
            VELBENO_COM.Release(chartObjects)
            VELBENO_COM.Release(ws1)
            VELBENO_COM.Release(wss)
            VELBENO_COM.Release(wbActive)
        End Try


    End Sub

    ''' <summary>
    ''' Returns an empty CustomNames when wb is Nothing, is not a Workbook, or the constructor
    ''' throws, because the assignment on the next line never runs in those cases.
    ''' </summary>
    Private Function GetExistingNames(wb As Object) As CustomNames
        Dim Names As New CustomNames
        Try
            If wb IsNot Nothing Then
                If TypeOf wb Is Excel.Workbook Then
                    Names = New CustomNames(TryCast(wb, Excel.Workbook))
                End If
                ' wb is handed to VELBENO_COM.Release here, so callers should not rely on it
                ' afterwards.
                VELBENO_COM.Release(wb)
            End If
        Catch ex As Exception
            Log.Error(ex, "Error name event - GetExistingNames")
        End Try
        Return Names
    End Function

    ''' <summary>
    ''' Calls DeleteShapes only when GetMissingShapes finds at least one shape from the previous
    ''' snapshot that is absent from the current one.
    ''' </summary>
    Private Sub CheckExistingShapes()
        Try
            If ShapesPrevious IsNot Nothing Then
                If ShapesPrevious.GetMissingShapes(ShapesNow).Count > 0 Then
                    DeleteShapes()
                End If
            End If
        Catch ex As Exception
            Log.Error(ex, "Error chart event - CheckExistingShapes")
        End Try
    End Sub

    ''' <summary>
    ''' If reading the active workbook fails, the error is logged and ShapesNow keeps its previous
    ''' value.
    ''' </summary>
    Private Sub GetShapes()
        Try
            ShapesNow = GetExistingShapesNEW(ExcelApp.ActiveWorkbook)
        Catch ex As Exception
            Log.Error(ex, "Error chart event - GetShapes")
        End Try
    End Sub

    ''' <summary>
    ''' Decides from the current selection whether the main context menu is shown. The result is
    ''' returned as a boxed Boolean and is also stored in isCheckSelectionTrue. Only a chart whose
    ''' first embedded shape name contains PrefixCht gives True. Every other selection, and any path
    ''' that never clears TryExit, gives False.
    ''' </summary>
    Private Function CheckSelection_NEW() As Object
        '===================================================
        '       OPIS PROCEDURE:
        'Provjerava se je li shape na koji je primijenjeno makro
        'ujedno i radni list aktivni

        Dim selected As Object = Nothing
        Dim carea As Excel.ChartArea = Nothing
        Dim parea As Excel.PlotArea = Nothing
        Dim _chart As Excel.Chart = Nothing
        Dim shapes As Excel.Shapes = Nothing
        Dim shp1 As Excel.Shape = Nothing
        Dim carea1 As Excel.ChartArea = Nothing
        Dim point As Excel.Point = Nothing
        Dim shp2 As Excel.Shape = Nothing
        Dim series As Excel.Series = Nothing
        Dim chartgroup As Excel.ChartGroup = Nothing
        Dim chartObject1 As Excel.ChartObject = Nothing
        Dim ShapeRanges As Excel.ShapeRange = Nothing
        Dim ShapeItem As Object = Nothing
        ' Starting as True means that any selection type, or any error, that does not explicitly
        ' clear this flag ends with the menu hidden.
        Dim TryExit As Boolean = True
        Dim TheRangeIsChart As Boolean = False

        Try
            selected = ExcelApp.Selection
            Dim PreviousCodeName As String = ""
            Select Case TypeName(selected)
                Case "ChartArea", "PlotArea"
                    If TypeName(selected) = "ChartArea" Then
                        carea = CType(selected, Excel.ChartArea)
                        _chart = carea.Parent
                    Else
                        parea = CType(selected, Excel.PlotArea)
                        _chart = parea.Parent
                    End If
                    shapes = _chart.Shapes
                    carea1 = _chart.ChartArea
                    ' Math.Round with zero digits rounds half to even, so a height of 240.6
                    ' becomes 241 while 240.5 becomes 240.
                    VELBENO_Language.ChtSizeHeight = CInt(Math.Round(carea1.Height, 0))
                    VELBENO_Language.ChtSizeWidth = CInt(Math.Round(carea1.Width, 0))
                    Try
                        If shapes.Item(1) IsNot Nothing Then
                            shp1 = shapes.Item(1) 'getting the first shape name
                            PreviousCodeName = shp1.Name
                            If Left(PreviousCodeName, VELBENO_Language.PrefixCht.Length) = VELBENO_Language.PrefixCht Then
                                ' The task pane is hidden when a different tagged chart is
                                ' selected and left alone when the same chart is selected again.
                                ' The tagged name is then remembered for the next comparison.
                                If VELBENO_Language.ChtPrevCodeName <> PreviousCodeName Then
                                    HideTP()
                                End If
                                VELBENO_Language.ChtPrevCodeName = PreviousCodeName
                            Else
                                HideTP()
                            End If
                        Else
                            HideTP()
                        End If
                    Catch ex As Exception
                        HideTP()
                    End Try
                    Try
                        shp1 = shapes.Item(1)
                        ' This check looks for PrefixCht anywhere in the name, whereas the check
                        ' above requires it at the start. A name with the prefix in the middle
                        ' therefore shows the menu even though it also triggered HideTP above.
                        If Not shp1.Name.Contains(VELBENO_Language.PrefixCht) Then
                            TryExit = True
                        Else
                            TryExit = False
                        End If
                    Catch ex As Exception
                        TryExit = True
                    End Try
                    If TryExit = True Then
                        GoTo TryExit
                    Else
                        GoTo NoExit
                    End If


                Case "DrawingObjects"
                    ' The task pane is hidden when both task panes exist and are enabled but
                    ' neither is currently visible.
                    If TaskPaneDataLabels.TaskPaneInstance IsNot Nothing AndAlso TaskPaneGeneral.TaskPaneInstance IsNot Nothing Then

                        If TaskPaneDataLabels.Enabled = True And TaskPaneDataLabels.TaskPaneInstance.Visible = False Then
                            If TaskPaneGeneral.Enabled = True And TaskPaneGeneral.TaskPaneInstance.Visible = False Then
                                HideTP()
                            End If
                        End If
                    End If
                    Try
                        ' If reading ShapeRange throws, the loop below is skipped and TryExit
                        ' stays True, so the menu is hidden.
                        ShapeRanges = selected.ShapeRange
                    Catch ex As Exception
                        TheRangeIsChart = True
                    End Try
                    ' AndAlso keeps ShapeRanges from being read when it was never set. The pane is
                    ' hidden when more shapes are selected than DrawingObjectCount while either
                    ' task pane is showing.
                    If TheRangeIsChart = False AndAlso (ShapeRanges.Count > DrawingObjectCount And ((TaskPaneDataLabels.Enabled = True _
                        And TaskPaneDataLabels.TaskPaneInstance.Visible = True) Or ((TaskPaneGeneral.Enabled = True _
                        And TaskPaneGeneral.TaskPaneInstance.Visible = True)))) Then
                        HideTP()
                    End If

                    If TheRangeIsChart = False Then
                        ' Only the first item that can be read decides the outcome, because both
                        ' branches below leave the loop through GoTo. An item whose lookup throws
                        ' is skipped.
                        For i As Integer = 1 To ShapeRanges.Count
                            Try
                                ShapeItem = ShapeRanges.Item(i)
                            Catch ex As Exception

                            End Try

                            If ShapeItem IsNot Nothing Then
                                ' ShapeItem is typed as Object, so Type and Chart are resolved by
                                ' late binding at run time.
                                If ShapeItem.Type = Office.MsoShapeType.msoChart Then
                                    _chart = ShapeItem.Chart
                                    shapes = _chart.Shapes
                                    Try
                                        shp1 = shapes.Item(1)
                                        If Not shp1.Name.Contains(VELBENO_Language.PrefixCht) Then
                                            TryExit = True
                                        Else
                                            TryExit = False
                                        End If
                                    Catch ex As Exception
                                        TryExit = True
                                    End Try

                                    If TryExit = True Then
                                        GoTo TryExit
                                    Else
                                        GoTo NoExit
                                    End If
                                Else
                                    ' If the first readable shape is not a chart, the menu is
                                    ' hidden.
                                    TryExit = True
                                    GoTo TryExit
                                End If

                            End If
                            VELBENO_COM.Release(ShapeItem)
                            VELBENO_COM.Release(shp1)
                            VELBENO_COM.Release(shapes)
                            VELBENO_COM.Release(_chart)
                            VELBENO_COM.Release(chartObject1)
                        Next
                    End If
                Case Else
                    HideTP()
            End Select

' Both exits from the Select reach NoExit through this label. A GoTo out of a Try block still runs
' Finally, so every COM reference is handed to VELBENO_COM.Release before the menu is updated.
TryExit:
            GoTo NoExit
        Catch ex As Exception
            ' After an error, HideTP is attempted in its own Try block. Execution then falls
            ' through to NoExit, so the menu still follows whatever value TryExit held when the
            ' error occurred.
            Log.Error(ex, "Error during check selection procedure.")
            Try
                HideTP()
            Catch exx As Exception
                Log.Error(exx, "Error during HideTP after check selection error")
            End Try
        Finally
            VELBENO_COM.Release(ShapeItem)
            VELBENO_COM.Release(ShapeRanges)

            VELBENO_COM.Release(chartObject1)
            VELBENO_COM.Release(point)
            VELBENO_COM.Release(series)
            VELBENO_COM.Release(chartgroup)
            VELBENO_COM.Release(carea1)
            VELBENO_COM.Release(shp2)
            VELBENO_COM.Release(shp1)
            VELBENO_COM.Release(shapes)
            VELBENO_COM.Release(_chart)
            VELBENO_COM.Release(parea)
            VELBENO_COM.Release(carea)
            VELBENO_COM.Release(selected)
        End Try
NoExit:
        ' The Try block, with its Finally releases, has already run by the time this point is
        ' reached, so only the menu's visibility and the shared flag change here.
        If TryExit = True Then
            Try
                Me.AdxRContextMenuMAIN.Visible = False
            Catch ex As Exception
                Log.Error(ex, "Error in check selection TryExit false")
            End Try
            VELBENO_Language.isCheckSelectionTrue = False
            Return False
        Else
            Try
                Me.AdxRContextMenuMAIN.Visible = True
            Catch ex As Exception
                Log.Error(ex, "Error in check selection TryExit true")
            End Try
            VELBENO_Language.isCheckSelectionTrue = True
            Return True
        End If


    End Function


End Class
