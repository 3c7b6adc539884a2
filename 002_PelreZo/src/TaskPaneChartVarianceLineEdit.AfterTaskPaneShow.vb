' Fills the variance-line editing pane each time it is shown, reading its state from the active
' Excel chart. The name of the chart's first shape supplies two things: a prefix and a type
' character. The chart's series names give the variance-line numbers that exist. Workbook names
' built from the prefix give each line's label cells and show which stacked or line series are
' present. The chart name from ChartNameCheck decides whether the series and point combo boxes are
' filled, shown, hidden or disabled. After that, every absolute and relative format control is
' reset, the found lines are listed in CbxIndex, and the held COM objects are released in the
' Finally block.
Imports System.IO.Compression
Imports System.Text.RegularExpressions
Imports System.ComponentModel




Imports ObroVik.XL
Imports ObroVik.MSO


Imports NLog

Imports PelreZo.PelreZo_Connect

Imports Excel = Microsoft.Office.Interop.Excel
Imports winexcel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices


Partial Public Class TaskPaneChartVarianceLineEdit
    Inherits ObroVik.XL.ADXExcelTaskPane

    ''' <summary>
    ''' Runs on every show of the pane, so ChartNameStored, SeriesDict and the combo contents are
    ''' rebuilt from the workbook as it is at that moment. Any exception is caught and logged, and
    ''' the controls past the failing step are left untouched. One example is reading WChart.Shapes
    ''' on Nothing when no chart is active.
    ''' </summary>
    Private Sub TaskPaneChartVarianceLineEdit_ADXAfterTaskPaneShow(sender As Object, e As ADXAfterTaskPaneShowEventArgs) Handles Me.ADXAfterTaskPaneShow
        ' The add-in's Excel instance is cast to the interop Application so that the typed members
        ' below can be used.
        Dim xl As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, winexcel.Application)
        ' Each COM reference is declared outside the Try so that the Finally block can release
        ' whatever was obtained before a failure.
        Dim WB As winexcel.Workbook = Nothing
        Dim WSNames As winexcel.Names = Nothing
        Dim WSName As winexcel.Name = Nothing
        Dim WChart As winexcel.Chart = Nothing
        Dim WChartShapes As winexcel.Shapes = Nothing
        Dim WChartShape As winexcel.Shape = Nothing
        Dim TestRange As winexcel.Range = Nothing
        Dim TestRangeRel As winexcel.Range = Nothing

        Try
            Dim k As Integer

            WB = xl.ActiveWorkbook
            WSNames = WB.Names
            WChart = xl.ActiveChart
            WChartShapes = WChart.Shapes
            ' The chart's first embedded shape carries the naming scheme that everything below is
            ' keyed on. On a chart with no shapes, Item(1) throws and the handler ends in the log.
            WChartShape = WChartShapes.Item(1)
            Dim WChartShapeName As String = WChartShape.Name

            ' varLoc is the index of the second underscore and Typ is the zero-based index of '#'.
            ' For a shape named P_Q_R#S, varLoc is 3, Typ is 5 and chartType becomes "S".
            Dim varLoc As Integer = WChartShape.Name.IndexOf("_", WChartShape.Name.IndexOf("_") + 1)
            Dim Typ As Integer = WChartShape.Name.IndexOf("#")
            Dim posDiff As Integer = Typ - varLoc - 1
            Dim chartType As String = WChartShape.Name.Substring(Typ + 1, 1)
            ' The result is kept in ChartNameStored and is also used below to choose which combo
            ' layout to build.
            Dim LoadChartName As String = ChartNameCheck()
            ChartNameStored = LoadChartName

            ' chartType is a String, so assigning 3 stores "3". The later test chartType = 2
            ' converts the string to a number. Because Or does not short-circuit, that conversion
            ' runs whenever the foot-chart branch is not taken, and a digit string converts where
            ' a letter would not.
            If chartType = "S" Then
                chartType = 3
            End If
            Dim correctVarLinePattern As String = "Variance line\s*(\d+)\."
            Dim uniqueNumberList As New List(Of String)()

            ' Series are walked by 1-based index. Each Series, and then the collection, is
            ' released as soon as it has been read, so no series reference outlives the loop.
            Dim seriesColl As Excel.SeriesCollection = CType(WChart.SeriesCollection(Type.Missing), Excel.SeriesCollection)
            For index As Integer = 1 To seriesColl.Count
                Dim series As Excel.Series = seriesColl.Item(index)
                ' Contains is case-sensitive, so only names with exactly this casing reach the
                ' regex, whatever its IgnoreCase option allows. Duplicate numbers do no harm
                ' because the list is only ever queried with Contains.
                If series.Name.Contains("Variance line") Then
                    Dim match As Match = Regex.Match(series.Name, correctVarLinePattern, RegexOptions.IgnoreCase)
                    If match.Success Then
                        uniqueNumberList.Add(match.Groups(1).Value.ToString)

                    End If
                End If
                VELBENO_COM.Release(series)
                series = Nothing
            Next
            VELBENO_COM.Release(seriesColl)
            seriesColl = Nothing

            Dim nameList As New List(Of String)()
            ' Mid is 1-based and takes Typ characters, so it keeps exactly the characters before
            ' '#': P_Q_R#S gives P_Q_R_VL. Workbook names that contain this text are treated as
            ' per-line names.
            Dim VLTotName As String = Mid(WChartShape.Name, 1, Typ) & "_VL"
            Dim ShapeText As String = ""
            ' The label lookups use this copy, with PrefixCht swapped for Prefix. The scan of
            ' existing names uses the unswapped VLTotName.
            Dim ShapeTextCht As String = Replace(VLTotName, VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)
            Dim VarLineNumber As String = ""
            Dim VarLineName As String = ""
            ' Workbook Names are 1-based. The order of nameList, and so of CbxIndex, follows the
            ' order of this collection.
            For i As Integer = 1 To WSNames.Count

                WSName = WSNames.Item(i, Type.Missing, Type.Missing)

                If WSName.Name.Contains(VLTotName) Then
                    VarLineNumber = Mid(WSName.Name, VLTotName.Length + 1, WSName.Name.Length - VLTotName.Length)
                    If uniqueNumberList.Contains(VarLineNumber) Then
                        VarLineName = "(" & VarLineNumber & ")"

                        ' Each label lookup sits in its own Try, so a missing _LAB_VAL_ABS or
                        ' _LAB_VAL_REL name, which makes Names.Item throw, only leaves that part
                        ' out. With both names present the entry reads "(2) abs rel"; with neither
                        ' it is just "(2)".
                        Try
                            ShapeText = ShapeTextCht & VarLineNumber & "_LAB_VAL_ABS"
                            TestRangeRel = Nothing
                            TestRangeRel = WSNames.Item(ShapeText, Type.Missing, Type.Missing).RefersToRange
                            VarLineName = VarLineName & " " & GetFormattedTextFromCell(TestRangeRel, xl)
                        Catch exAbs As Exception

                        End Try
                        ShapeText = ""
                        Try
                            ShapeText = ShapeTextCht & VarLineNumber & "_LAB_VAL_REL"
                            TestRangeRel = Nothing
                            TestRangeRel = WSNames.Item(ShapeText, Type.Missing, Type.Missing).RefersToRange
                            VarLineName = VarLineName & " " & GetFormattedTextFromCell(TestRangeRel, xl)
                        Catch exRel As Exception

                        End Try


                        ShapeText = ""
                        ShapeText = ""
                        ' The entry is added whether or not either label lookup succeeded.
                        nameList.Add(VarLineName)

                    End If
                End If
                ' Released on each pass and reset to Nothing, so the Finally block only ever sees
                ' a reference that has not yet been released.
                VELBENO_COM.Release(WSName)
                WSName = Nothing
            Next
            ' Foot charts get both series combos shown and filled with front and back entries.
            ' These combos end up disabled, together with both point combos, despite being enabled
            ' a few lines earlier.
            If LoadChartName = "FOOTHOR" Or LoadChartName = "FOOTVER" Then
                CbxSeriesFirst.Visible = True
                CbxSeriesSecond.Visible = True
                CbxSeriesFirst.Enabled = True
                CbxSeriesSecond.Enabled = True

                CbxSeriesFirst.Items.Clear()
                CbxSeriesFirst.Items.Add(VELBENO_Language.TPSeriesFootNameFront)
                CbxSeriesFirst.Items.Add(VELBENO_Language.TPSeriesFootNameBack)
                CbxSeriesSecond.Items.Clear()
                CbxSeriesSecond.Items.Add(VELBENO_Language.TPSeriesFootNameFront)
                CbxSeriesSecond.Items.Add(VELBENO_Language.TPSeriesFootNameBack)
                CbxSeriesFirst.Enabled = False
                CbxSeriesSecond.Enabled = False
                CbxFirstPoint.Enabled = False
                CbxSecondPoint.Enabled = False

            ElseIf chartType = 2 Or LoadChartName = "TORNADO" Then

                ' Reached when chartType is 2 or the chart is a tornado. Only COLUMN and BAR show
                ' their series combos; any other chart name reaching this point hides them.
                If LoadChartName = "COLUMN" Or LoadChartName = "BAR" Then
                    CbxSeriesSecond.Visible = True
                    CbxSeriesFirst.Visible = True
                    CbxSeriesSecond.Enabled = True
                    CbxSeriesFirst.Enabled = True

                    ' The point combos are emptied so that no point from a previously shown chart
                    ' stays listed.
                    CbxFirstPoint.Items.Clear()
                    CbxFirstPoint.Enabled = False
                    CbxSecondPoint.Items.Clear()
                    CbxSecondPoint.Enabled = False
                    If LoadChartName = "COLUMN" Then
                        CbxSeriesFirst.Items.Clear()
                        CbxSeriesFirst.Items.Add(VELBENO_Language.TPSeriesColNameFront)
                        CbxSeriesFirst.Items.Add(VELBENO_Language.TPSeriesColNameBack)
                        CbxSeriesFirst.Enabled = False
                        CbxSeriesSecond.Items.Clear()
                        CbxSeriesSecond.Items.Add(VELBENO_Language.TPSeriesColNameFront)
                        CbxSeriesSecond.Items.Add(VELBENO_Language.TPSeriesColNameBack)
                        CbxSeriesSecond.Enabled = False
                    ElseIf LoadChartName = "BAR" Then
                        CbxSeriesFirst.Items.Clear()
                        CbxSeriesFirst.Items.Add(VELBENO_Language.TPSeriesBarNameFront)
                        CbxSeriesFirst.Items.Add(VELBENO_Language.TPSeriesBarNameBack)
                        CbxSeriesFirst.Enabled = False
                        CbxSeriesSecond.Items.Clear()
                        CbxSeriesSecond.Items.Add(VELBENO_Language.TPSeriesBarNameFront)
                        CbxSeriesSecond.Items.Add(VELBENO_Language.TPSeriesBarNameBack)
                        CbxSeriesSecond.Enabled = False
                    End If
                Else
                    CbxSeriesSecond.Visible = False
                    CbxSeriesFirst.Visible = False
                    CbxFirstPoint.Enabled = False
                    CbxSecondPoint.Enabled = False
                    ' Hidden, a tornado's series combos still carry the selected line's series.
                    If LoadChartName = "TORNADO" Then
                        CbxSeriesFirst.Items.Clear()
                        CbxSeriesFirst.Items.Add(VELBENO_Language.TPSeriesTorNameFront)
                        CbxSeriesFirst.Items.Add(VELBENO_Language.TPSeriesTorNameBack)
                        CbxSeriesSecond.Items.Clear()
                        CbxSeriesSecond.Items.Add(VELBENO_Language.TPSeriesTorNameFront)
                        CbxSeriesSecond.Items.Add(VELBENO_Language.TPSeriesTorNameBack)
                    End If
                End If

            ElseIf LoadChartName = "STACKEDHORSTD" Or LoadChartName = "STACKEDVERSTD" Then
                ' For stacked charts, series 1 is always listed. Series 2 to 8 are listed only if
                ' the workbook holds the name ShapeTextCht & "0_n". Each is probed independently,
                ' so with 0_3 missing and 0_4 present, 4 is still listed.
                CbxSeriesSecond.Items.Clear()
                CbxSeriesFirst.Items.Clear()
                CbxSeriesSecond.Visible = True
                CbxSeriesFirst.Visible = True
                CbxSeriesSecond.Enabled = False
                CbxSeriesFirst.Enabled = False
                CbxFirstPoint.Items.Clear()
                CbxFirstPoint.Enabled = False
                CbxSecondPoint.Items.Clear()
                CbxSecondPoint.Enabled = False

                ShapeText = ShapeTextCht & "0_1"
                k = 1
                ' SeriesDict is replaced on each show, so it holds only the series found for the
                ' current chart.
                SeriesDict = New Dictionary(Of Integer, String)()
                SeriesDict.Add(1, "1")
                Try

                    ShapeText = ShapeTextCht & "0_2"
                    TestRange = WSNames.Item(ShapeText, Type.Missing, Type.Missing).RefersToRange
                    SeriesDict.Add(2, "2")
                    k = k + 1
                    TestRange = Nothing
                Catch ex As Exception
                    TestRange = Nothing
                End Try
                Try

                    ShapeText = ShapeTextCht & "0_3"
                    TestRange = WSNames.Item(ShapeText, Type.Missing, Type.Missing).RefersToRange
                    SeriesDict.Add(3, "3")
                    k = k + 1
                    TestRange = Nothing
                Catch ex As Exception
                    TestRange = Nothing

                End Try
                Try

                    ShapeText = ShapeTextCht & "0_4"
                    TestRange = WSNames.Item(ShapeText, Type.Missing, Type.Missing).RefersToRange
                    SeriesDict.Add(4, "4")
                    k = k + 1
                    TestRange = Nothing
                Catch ex As Exception
                    TestRange = Nothing

                End Try
                Try

                    ShapeText = ShapeTextCht & "0_5"
                    TestRange = WSNames.Item(ShapeText, Type.Missing, Type.Missing).RefersToRange
                    SeriesDict.Add(5, "5")
                    k = k + 1
                    TestRange = Nothing
                Catch ex As Exception

                    TestRange = Nothing
                End Try
                Try
                    ShapeText = ShapeTextCht & "0_6"
                    TestRange = WSNames.Item(ShapeText, Type.Missing, Type.Missing).RefersToRange
                    SeriesDict.Add(6, "6")
                    k = k + 1
                    TestRange = Nothing
                Catch ex As Exception
                    TestRange = Nothing
                End Try
                Try
                    ShapeText = ShapeTextCht & "0_7"
                    TestRange = WSNames.Item(ShapeText, Type.Missing, Type.Missing).RefersToRange
                    SeriesDict.Add(7, "7")
                    k = k + 1
                    TestRange = Nothing
                Catch ex As Exception
                    TestRange = Nothing
                End Try
                Try
                    ShapeText = ShapeTextCht & "0_8"
                    TestRange = WSNames.Item(ShapeText, Type.Missing, Type.Missing).RefersToRange
                    SeriesDict.Add(8, "8")
                    k = k + 1
                    TestRange = Nothing

                Catch ex As Exception
                    TestRange = Nothing
                End Try

                ' With entries added in ascending key order, the first entry gets the bottom
                ' suffix. When there is more than one entry, the last also gets the top suffix.
                ' With 0_2 and 0_3 present, the items read 1+Bot, 2, 3+Top; with series 1 alone,
                ' only 1+Bot.
                If SeriesDict.Count > 0 Then
                    Dim keyValue As Integer = SeriesDict.Count
                    Dim keys As List(Of Integer) = SeriesDict.Keys.ToList
                    If keys.Count > 0 Then

                        Dim firstKey As Integer = keys(0)
                        SeriesDict(firstKey) = SeriesDict(firstKey) + VELBENO_Language.TPSeriesStackNameBot
                        If keys.Count > 1 Then
                            Dim lastKey As Integer = keys(keys.Count - 1)
                            SeriesDict(lastKey) = SeriesDict(lastKey) + VELBENO_Language.TPSeriesStackNameTop
                        End If

                    End If

                    ' Both series combos receive the same list, in the order the entries were
                    ' added.
                    For Each entry As KeyValuePair(Of Integer, String) In SeriesDict
                        CbxSeriesFirst.Items.Add(entry.Value)
                        CbxSeriesSecond.Items.Add(entry.Value)
                    Next
                End If

            ElseIf LoadChartName = "LINE" Or LoadChartName = "STEP" Then
                ' Line and step charts use the same probing for series 2 to 6, with series 1
                ' always present. Entries take their localized names directly and get no bottom or
                ' top marks.
                CbxSeriesSecond.Items.Clear()
                CbxSeriesFirst.Items.Clear()
                CbxSeriesSecond.Visible = True
                CbxSeriesFirst.Visible = True
                CbxSeriesSecond.Enabled = False
                CbxSeriesFirst.Enabled = False
                CbxFirstPoint.Items.Clear()
                CbxFirstPoint.Enabled = False
                CbxSecondPoint.Items.Clear()
                CbxSecondPoint.Enabled = False
                ShapeText = ShapeTextCht & "0_1"
                SeriesDict = New Dictionary(Of Integer, String)()
                SeriesDict.Add(1, VELBENO_Language.TPSeriesLineName1)
                Try

                    ShapeText = ShapeTextCht & "0_2"
                    TestRange = WSNames.Item(ShapeText, Type.Missing, Type.Missing).RefersToRange
                    SeriesDict.Add(2, VELBENO_Language.TPSeriesLineName2)

                    TestRange = Nothing
                Catch ex As Exception

                    TestRange = Nothing
                End Try
                Try

                    ShapeText = ShapeTextCht & "0_3"
                    TestRange = WSNames.Item(ShapeText, Type.Missing, Type.Missing).RefersToRange
                    SeriesDict.Add(3, VELBENO_Language.TPSeriesLineName3)
                    TestRange = Nothing
                Catch ex As Exception

                    TestRange = Nothing
                End Try
                Try

                    ShapeText = ShapeTextCht & "0_4"
                    TestRange = WSNames.Item(ShapeText, Type.Missing, Type.Missing).RefersToRange
                    SeriesDict.Add(4, VELBENO_Language.TPSeriesLineName4)
                    TestRange = Nothing
                Catch ex As Exception

                    TestRange = Nothing

                End Try
                Try
                    ShapeText = ShapeTextCht & "0_5"
                    TestRange = WSNames.Item(ShapeText, Type.Missing, Type.Missing).RefersToRange
                    SeriesDict.Add(5, VELBENO_Language.TPSeriesLineName5)
                    TestRange = Nothing
                Catch ex As Exception
                    TestRange = Nothing
                End Try

                Try
                    ShapeText = ShapeTextCht & "0_6"
                    TestRange = WSNames.Item(ShapeText, Type.Missing, Type.Missing).RefersToRange
                    SeriesDict.Add(6, VELBENO_Language.TPSeriesLineName6)
                    TestRange = Nothing

                Catch ex As Exception
                    TestRange = Nothing
                End Try

                If SeriesDict.Count > 0 Then

                    For Each entry As KeyValuePair(Of Integer, String) In SeriesDict
                        CbxSeriesFirst.Items.Add(entry.Value)
                        CbxSeriesSecond.Items.Add(entry.Value)
                    Next

                End If
                CbxFirstPoint.Enabled = False
                CbxSecondPoint.Enabled = False

            Else
                ' For any other chart, the series combos are hidden and both point combos end up
                ' with no selection, no items and disabled. The brief enabling has no lasting
                ' effect within this handler.
                CbxSeriesSecond.Visible = False
                CbxSeriesFirst.Visible = False
                CbxFirstPoint.Enabled = True
                CbxSecondPoint.Enabled = True

                CbxFirstPoint.SelectedIndex = -1
                CbxFirstPoint.SelectedIndex = -1
                CbxFirstPoint.Items.Clear()
                CbxFirstPoint.Enabled = False
                CbxSecondPoint.SelectedIndex = -1
                CbxSecondPoint.SelectedIndex = -1
                CbxSecondPoint.Items.Clear()
                CbxSecondPoint.Enabled = False
            End If
            ' Every absolute and relative format control is unchecked, emptied and disabled, and
            ' BtnChangeFormat is switched off through ButtonOFF. This happens whatever branch ran
            ' above.
            CheckAbsolute.Checked = False
            CheckAbsolute.Enabled = False
            CbxPredefinedAbsolute.SelectedIndex = -1
            CbxPredefinedAbsolute.SelectedIndex = -1
            CbxPredefinedAbsolute.Items.Clear()
            CbxPredefinedAbsolute.Enabled = False
            TxtCustomAbsolute.Clear()
            TxtCustomAbsolute.Enabled = False
            UDPredefinedAbsolute.Value = 0
            UDPredefinedAbsolute.Enabled = False
            RadioPredefinedAbsolute.Enabled = False
            RadioPredefinedAbsolute.Checked = False
            RadioCustomAbsolute.Enabled = False
            RadioCustomAbsolute.Checked = False
            CheckRelative.Checked = False
            CheckRelative.Enabled = False
            CbxPredefinedRelative.SelectedIndex = -1
            CbxPredefinedRelative.SelectedIndex = -1
            CbxPredefinedRelative.Items.Clear()
            CbxPredefinedRelative.Enabled = False
            TxtCustomRelative.Clear()
            TxtCustomRelative.Enabled = False
            UDPredefinedRelative.Value = 0
            UDPredefinedRelative.Enabled = False
            RadioPredefinedRelative.Enabled = False
            RadioPredefinedRelative.Checked = False
            RadioCustomRelative.Enabled = False
            RadioCustomRelative.Checked = False
            ButtonOFF(BtnChangeFormat)

            ' The collected labels go to CbxIndex in the order they were gathered.
            For j As Integer = 0 To nameList.Count - 1
                CbxIndex.Items.Add(nameList(j))
            Next

        Catch ex As Exception
            ' Any failure above lands here, so the controls past the failing step keep their
            ' previous state.
            Log.Error(ex, "Error during VL task pane after show event")

        Finally
            ' Runs whether the Try finished or failed. Each COM reference that may still be held
            ' is released here, and TaskPaneVisibility is set to True on both paths.
            VELBENO_COM.Release(TestRangeRel)
            VELBENO_COM.Release(TestRange)
            VELBENO_COM.Release(WChartShape)
            VELBENO_COM.Release(WChartShapes)
            VELBENO_COM.Release(WChart)
            VELBENO_COM.Release(WSName)
            VELBENO_COM.Release(WSNames)
            VELBENO_COM.Release(WB)

            VELBENO_Language.TaskPaneVisibility = True
        End Try
    End Sub

End Class
