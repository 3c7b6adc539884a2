' Three shared routines act on the stacked chart the user has selected in Excel. Each reaches the
' Chart from a selected ChartArea or PlotArea; with any other selection it exits without change.
' Each then derives a group base name from the first shape on the chart and uses it to look up a
' workbook defined name, built as that base plus a fixed suffix. The routines change the cells
' behind that name: a number format, a 0/1 switch, or layer label switches plus the positions of
' matching series' data labels. COM references are released in a Finally block, and errors are
' logged rather than rethrown.
Option Explicit On

Imports System
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices


Partial Public Class VELBENO_ChartsMisc

#Region "Inner Types"

    Partial Public Class VELBENO_Labels

        ''' <summary>
        ''' Format is applied to the cells behind the group's "_TOPVALS" defined name. Point = 0
        ''' formats the whole range, and any other value formats only the Point-th cell of it.
        ''' </summary>
        Public Shared Sub StackedChangeFormatTopVals(Series As Integer, Point As Integer, Format As String)
            'Change data label number format for stacked charts
            Dim app As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            ' Every COM reference starts as Nothing, so the Finally block can release whatever was
            ' actually obtained, whichever step threw.
            Dim oSelection As Object = Nothing
            Dim wb As Excel.Workbook = Nothing
            Dim nms As Excel.Names = Nothing
            Dim nm As Excel.Name = Nothing
            Dim pa As Excel.PlotArea = Nothing
            Dim ca As Excel.ChartArea = Nothing
            Dim shps As Excel.Shapes = Nothing
            Dim shp As Excel.Shape = Nothing
            Dim cht As Excel.Chart = Nothing
            Dim sc As Excel.SeriesCollection = Nothing
            Dim s As Excel.Series = Nothing
            Dim sstop As Excel.Series = Nothing
            Dim ls As Excel.DataLabels = Nothing
            Dim l As Excel.DataLabel = Nothing
            Dim chtRng As Excel.Range = Nothing
            Dim cellRng As Excel.Range = Nothing
            Try
                oSelection = app.Selection
                wb = app.ActiveWorkbook
                nms = wb.Names
                ' Only a selected ChartArea or PlotArea is handled, and the Parent of either is
                ' the Chart whose shapes and series are read.
                If TypeName(oSelection) = "ChartArea" Or TypeName(oSelection) = "PlotArea" Then
                    If TypeName(oSelection) = "ChartArea" Then
                        ca = oSelection
                        cht = ca.Parent
                    Else
                        pa = oSelection
                        cht = pa.Parent
                    End If
                    shps = cht.Shapes
                    sc = cht.SeriesCollection
                Else
                    ' Leaving here still runs the Finally block, which releases the selection,
                    ' workbook and names already taken.
                    Exit Sub
                End If
                'Find layers first
                If shps.Item(1) IsNot Nothing Then
                    shp = shps.Item(1)
                    Dim sName As String = shp.Name
                    Dim nameStart As Integer = shp.Name.IndexOf("_", shp.Name.IndexOf("_") + 1)
                    ' Both positions are zero-based. For a shape named "P_x_Grp#2", '#' is at 7,
                    ' so nameEnd = 7. If there is no '#', nameEnd is -1 and Left below throws,
                    ' which ends up in the Catch.
                    Dim nameEnd As Integer = shp.Name.IndexOf("#")
                    Dim nameLen As Integer = nameEnd - nameStart - 1
                    Dim name As String = Mid(shp.Name, nameStart + 2, nameLen)
                    Dim index As String = Right(Left(shp.Name, nameEnd + 2), 1)
                    ' GroupBase is the text before '#' with the chart prefix swapped for the plain
                    ' prefix, using a case-sensitive replace. "P_x_Grp#2" gives Left = "P_x_Grp"
                    ' before the swap.
                    Dim GroupBase As String = Replace(Left(shp.Name, nameEnd), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, , , CompareMethod.Binary)
                    Dim LabelName As String = ""
                    ' The defined name looked up below is GroupBase & "_TOPVALS". A missing name
                    ' makes nms.Item throw, and the error is logged.
                    LabelName = GroupBase & "_TOPVALS"
                    Dim i As Integer
                    ' The loop runs downward, so when several series formulas contain the name,
                    ' sstop ends as the one with the lowest index. It is only tested for Nothing
                    ' afterwards.
                    For i = sc.Count To 1 Step -1
                        s = sc.Item(i)
                        ' Contains is a plain substring test. A formula that refers to a longer
                        ' name starting with the same text also matches.
                        If s.Formula.Contains(LabelName) Then
                            sstop = s
                        End If
                    Next
                    nm = nms.Item(LabelName)
                    chtRng = nm.RefersToRange
                    ' The format is applied only when at least one series on this chart refers to
                    ' the name. Without such a series, the named cells are left unchanged.
                    If Not IsNothing(sstop) Then
                        If Point = 0 Then
                            chtRng.NumberFormat = Format
                        Else
                            ' Range.Item with one index counts cells across each row, then down.
                            ' For a range B2:B6, Point = 3 gives B4.
                            cellRng = chtRng.Item(Point)
                            cellRng.NumberFormat = Format
                        End If
                    End If
                    ' Each reference is set to Nothing after its release, so the Finally block
                    ' does not release the same object a second time.
                    VELBENO_COM.Release(cellRng)
                    cellRng = Nothing
                    VELBENO_COM.Release(chtRng)
                    chtRng = Nothing
                    VELBENO_COM.Release(nm)
                    nm = Nothing
                End If


            Catch ex As Exception
                ' Exceptions, including a missing shape, defined name or '#', are logged here, and
                ' the sub returns normally with no change after the failing step.
                Log.Error(ex, "Error during data label format change.")
            Finally
                ' This releases everything the Try may have left set. It covers the paths where an
                ' exception skipped the inline releases.
                VELBENO_COM.Release(cellRng)
                VELBENO_COM.Release(chtRng)
                VELBENO_COM.Release(l)
                VELBENO_COM.Release(ls)
                VELBENO_COM.Release(sstop)
                VELBENO_COM.Release(s)
                VELBENO_COM.Release(sc)
                VELBENO_COM.Release(cht)
                VELBENO_COM.Release(shp)
                VELBENO_COM.Release(shps)
                VELBENO_COM.Release(ca)
                VELBENO_COM.Release(pa)
                VELBENO_COM.Release(nm)
                VELBENO_COM.Release(nms)
                VELBENO_COM.Release(wb)
                VELBENO_COM.Release(oSelection)
            End Try
        End Sub

        ''' <summary>
        ''' The cell behind the group's "_TOPVALSSWITCH" defined name is set to 1 when ShowLabels is
        ''' True and to 0 otherwise. No chart series or label is touched directly.
        ''' </summary>
        Public Shared Sub StackedShowHideTopVals(ShowLabels As Boolean)
            'Change data label switch
            Dim app As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim oSelection As Object = Nothing
            Dim wb As Excel.Workbook = Nothing
            Dim nms As Excel.Names = Nothing
            Dim nm As Excel.Name = Nothing
            Dim pa As Excel.PlotArea = Nothing
            Dim ca As Excel.ChartArea = Nothing
            Dim shps As Excel.Shapes = Nothing
            Dim shp As Excel.Shape = Nothing
            Dim cht As Excel.Chart = Nothing
            Dim chtRng As Excel.Range = Nothing
            Try
                oSelection = app.Selection
                wb = app.ActiveWorkbook
                nms = wb.Names
                If TypeName(oSelection) = "ChartArea" Or TypeName(oSelection) = "PlotArea" Then
                    If TypeName(oSelection) = "ChartArea" Then
                        ca = oSelection
                        cht = ca.Parent
                    Else
                        pa = oSelection
                        cht = pa.Parent
                    End If
                    shps = cht.Shapes
                Else
                    Exit Sub
                End If
                'Find layers first
                If shps.Item(1) IsNot Nothing Then
                    shp = shps.Item(1)
                    Dim sName As String = shp.Name
                    Dim nameStart As Integer = shp.Name.IndexOf("_", shp.Name.IndexOf("_") + 1)
                    Dim nameEnd As Integer = shp.Name.IndexOf("#")
                    Dim nameLen As Integer = nameEnd - nameStart - 1
                    Dim name As String = Mid(shp.Name, nameStart + 2, nameLen)
                    Dim index As String = Right(Left(shp.Name, nameEnd + 2), 1)
                    Dim GroupBase As String = Replace(Left(shp.Name, nameEnd), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, , , CompareMethod.Binary)
                    Dim LabelName As String = ""
                    ' Only the suffix differs from the format routine, so both routines address
                    ' names belonging to the same group.
                    LabelName = GroupBase & "_TOPVALSSWITCH"
                    nm = nms.Item(LabelName)
                    chtRng = nm.RefersToRange
                    ' The write is skipped when the name yields no range. A name that does not
                    ' exist makes nms.Item throw before this point, and the error is logged.
                    If chtRng IsNot Nothing Then
                        If ShowLabels Then
                            chtRng.Value = 1
                        Else
                            chtRng.Value = 0
                        End If
                    End If
                    ' The references are cleared after release so the Finally block only releases
                    ' what is still set.
                    VELBENO_COM.Release(chtRng)
                    chtRng = Nothing
                    VELBENO_COM.Release(nm)
                    nm = Nothing
                End If


            Catch ex As Exception
                Log.Error(ex, "Error during data label format change.")
            Finally
                VELBENO_COM.Release(chtRng)
                VELBENO_COM.Release(cht)
                VELBENO_COM.Release(shp)
                VELBENO_COM.Release(shps)
                VELBENO_COM.Release(ca)
                VELBENO_COM.Release(pa)
                VELBENO_COM.Release(nm)
                VELBENO_COM.Release(nms)
                VELBENO_COM.Release(wb)
                VELBENO_COM.Release(oSelection)
            End Try
        End Sub

        ''' <summary>
        ''' The switch cell is always written, and for the four direction actions the data labels
        ''' are also moved. LEFT and UP write 1 to "_LAYLAB_SWITCH", RIGHT and DOWN write 2, and
        ''' SHOW/HIDE write 1/0 to "_LAYLAB_SHOW_SWITCH".
        ''' </summary>
        Public Shared Sub StackedLayerLabelsShowHideLeftRight(ActionString As String)
            'Accepted Strings: LEFT, RIGHT, UP, DOWN, SHOW, HIDE
            Dim app As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            Dim oSelection As Object = Nothing
            Dim wb As Excel.Workbook = Nothing
            Dim nms As Excel.Names = Nothing
            Dim nm As Excel.Name = Nothing
            Dim pa As Excel.PlotArea = Nothing
            Dim ca As Excel.ChartArea = Nothing
            Dim shps As Excel.Shapes = Nothing
            Dim shp As Excel.Shape = Nothing
            Dim cht As Excel.Chart = Nothing
            Dim chtRng As Excel.Range = Nothing
            Dim sc As Excel.SeriesCollection = Nothing
            Dim s As Excel.Series = Nothing
            Dim ls As Excel.DataLabels = Nothing
            Dim l As Excel.DataLabel = Nothing
            Try
                oSelection = app.Selection
                wb = app.ActiveWorkbook
                nms = wb.Names
                If TypeName(oSelection) = "ChartArea" Or TypeName(oSelection) = "PlotArea" Then
                    If TypeName(oSelection) = "ChartArea" Then
                        ca = oSelection
                        cht = ca.Parent
                    Else
                        pa = oSelection
                        cht = pa.Parent
                    End If
                    shps = cht.Shapes
                Else
                    Exit Sub
                End If
                'Find layers first
                If shps.Item(1) IsNot Nothing Then
                    shp = shps.Item(1)
                    Dim sName As String = shp.Name
                    Dim nameStart As Integer = shp.Name.IndexOf("_", shp.Name.IndexOf("_") + 1)
                    Dim nameEnd As Integer = shp.Name.IndexOf("#")
                    Dim nameLen As Integer = nameEnd - nameStart - 1
                    Dim name As String = Mid(shp.Name, nameStart + 2, nameLen)
                    Dim index As String = Right(Left(shp.Name, nameEnd + 2), 1)
                    ' The group base is built the same way as in the two routines above, so all
                    ' three routines agree on the defined names of one chart.
                    Dim GroupBase As String = Replace(Left(shp.Name, nameEnd), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, , , CompareMethod.Binary)
                    'Set the switch and the layer label position
                    Dim LabelName As String = ""
                    Dim LabelPosRngName As String = ""
                    ' Any ActionString other than the six listed matches no case. The sub then
                    ' writes nothing and moves no label.
                    Select Case ActionString
                        Case "LEFT"
                            LabelName = GroupBase & "_LAYLAB_SWITCH"
                            LabelPosRngName = GroupBase & "_LAYLAB_POS"
                            nm = nms.Item(LabelName)
                            chtRng = nm.RefersToRange
                            ' LEFT shares the value 1 with UP, so the switch cell alone does not
                            ' tell the two apart. The label position set below does.
                            chtRng.Value = 1
                            'Move labels now
                            sc = cht.SeriesCollection
                            ' Only series whose formula contains the group's "_LAYLAB_POS" name
                            ' get their labels moved. Other series on the chart keep their label
                            ' positions.
                            For i As Integer = 1 To sc.Count
                                s = sc.Item(i)
                                If s.Formula.Contains(LabelPosRngName) Then
                                    ls = s.DataLabels
                                    ' Every data label of a matching series is given the same
                                    ' position, one label at a time.
                                    For j As Integer = 1 To ls.Count
                                        l = ls.Item(j)
                                        l.Position = XlDataLabelPosition.xlLabelPositionLeft
                                        ' Each label is released inside the loop, so references
                                        ' are not held across iterations.
                                        VELBENO_COM.Release(l)
                                        l = Nothing
                                    Next
                                End If
                                ' The series and its labels are released at the end of every
                                ' iteration, whether or not the series matched.
                                VELBENO_COM.Release(ls)
                                ls = Nothing
                                VELBENO_COM.Release(s)
                                s = Nothing
                            Next
                        Case "RIGHT"
                            LabelName = GroupBase & "_LAYLAB_SWITCH"
                            LabelPosRngName = GroupBase & "_LAYLAB_POS"
                            nm = nms.Item(LabelName)
                            chtRng = nm.RefersToRange
                            ' RIGHT writes 2, the same value DOWN writes, and places labels to the
                            ' right of their points.
                            chtRng.Value = 2
                            'Move labels now
                            sc = cht.SeriesCollection
                            For i As Integer = 1 To sc.Count
                                s = sc.Item(i)
                                If s.Formula.Contains(LabelPosRngName) Then
                                    ls = s.DataLabels
                                    For j As Integer = 1 To ls.Count
                                        l = ls.Item(j)
                                        l.Position = XlDataLabelPosition.xlLabelPositionRight
                                        VELBENO_COM.Release(l)
                                        l = Nothing
                                    Next
                                End If
                                VELBENO_COM.Release(ls)
                                ls = Nothing
                                VELBENO_COM.Release(s)
                                s = Nothing
                            Next
                        Case "UP"
                            LabelName = GroupBase & "_LAYLAB_SWITCH"
                            LabelPosRngName = GroupBase & "_LAYLAB_POS"
                            nm = nms.Item(LabelName)
                            chtRng = nm.RefersToRange
                            ' UP writes 1 like LEFT but places the labels above their points.
                            chtRng.Value = 1
                            'Move labels now
                            sc = cht.SeriesCollection
                            For i As Integer = 1 To sc.Count
                                s = sc.Item(i)
                                If s.Formula.Contains(LabelPosRngName) Then
                                    ls = s.DataLabels
                                    For j As Integer = 1 To ls.Count
                                        l = ls.Item(j)
                                        l.Position = XlDataLabelPosition.xlLabelPositionAbove
                                        VELBENO_COM.Release(l)
                                        l = Nothing
                                    Next
                                End If
                                VELBENO_COM.Release(ls)
                                ls = Nothing
                                VELBENO_COM.Release(s)
                                s = Nothing
                            Next
                        Case "DOWN"
                            LabelName = GroupBase & "_LAYLAB_SWITCH"
                            LabelPosRngName = GroupBase & "_LAYLAB_POS"
                            nm = nms.Item(LabelName)
                            chtRng = nm.RefersToRange
                            ' DOWN writes 2 like RIGHT but places the labels below their points.
                            chtRng.Value = 2
                            'Move labels now
                            sc = cht.SeriesCollection
                            For i As Integer = 1 To sc.Count
                                s = sc.Item(i)
                                If s.Formula.Contains(LabelPosRngName) Then
                                    ls = s.DataLabels
                                    For j As Integer = 1 To ls.Count
                                        l = ls.Item(j)
                                        l.Position = XlDataLabelPosition.xlLabelPositionBelow
                                        VELBENO_COM.Release(l)
                                        l = Nothing
                                    Next
                                End If
                                VELBENO_COM.Release(ls)
                                ls = Nothing
                                VELBENO_COM.Release(s)
                                s = Nothing
                            Next
                        ' SHOW and HIDE only flip "_LAYLAB_SHOW_SWITCH" between 1 and 0. They
                        ' leave "_LAYLAB_SWITCH" and the label positions unchanged.
                        Case "SHOW"
                            LabelName = GroupBase & "_LAYLAB_SHOW_SWITCH"
                            nm = nms.Item(LabelName)
                            chtRng = nm.RefersToRange
                            chtRng.Value = 1
                        Case "HIDE"
                            LabelName = GroupBase & "_LAYLAB_SHOW_SWITCH"
                            nm = nms.Item(LabelName)
                            chtRng = nm.RefersToRange
                            chtRng.Value = 0
                    End Select

                    ' Whichever case ran, the switch range and the name are released here and
                    ' cleared, so the Finally block skips them.
                    VELBENO_COM.Release(chtRng)
                    chtRng = Nothing
                    VELBENO_COM.Release(nm)
                    nm = Nothing
                End If

            Catch ex As Exception
                ' A missing defined name, shape or '#' in the shape name ends up here. Switch
                ' cells or labels already changed before the failure stay changed.
                Log.Error(ex, "Error during data label format change.")
            Finally
                VELBENO_COM.Release(l)
                VELBENO_COM.Release(ls)
                VELBENO_COM.Release(s)
                VELBENO_COM.Release(sc)
                VELBENO_COM.Release(chtRng)
                VELBENO_COM.Release(cht)
                VELBENO_COM.Release(shp)
                VELBENO_COM.Release(shps)
                VELBENO_COM.Release(ca)
                VELBENO_COM.Release(pa)
                VELBENO_COM.Release(nm)
                VELBENO_COM.Release(nms)
                VELBENO_COM.Release(wb)
                VELBENO_COM.Release(oSelection)
            End Try
        End Sub

    End Class

#End Region

End Class
