' Fills one of two point combo boxes, CbxFirstPoint or CbxSecondPoint, with one "(i) text" entry
' per data point, where the text is read from label cells behind the active chart. It works out
' the chart kind and a name prefix from the first shape on the active chart. It then looks up
' workbook names built from that prefix. One named range gives the point count and another one or
' two give the label text. The series combo boxes (CbxSeriesFirst, CbxSeriesSecond) and SeriesDict
' must already be filled, because they decide which names are read. PointIndex 1 targets the first
' point list and any other value targets the second.
Imports ObroVik.XL
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class TaskPaneChartVarianceLineEdit
    Inherits ObroVik.XL.ADXExcelTaskPane

#Region " Private procedures "

    ''' <summary>
    ''' The procedure is used to update the Point listbox
    ''' </summary>
    Private Sub PointListUpdate(PointIndex As Integer)

        ' The Excel application comes from the add-in module, and every other COM object below is
        ' reached from it and handed to VELBENO_COM.Release in the Finally block.
        Dim XAppl As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim XWb As Excel.Workbook = Nothing
        Dim XNames As Excel.Names = Nothing
        Dim XName As Excel.Name = Nothing
        Dim XChart As Excel.Chart = Nothing
        Dim XShapes As Excel.Shapes = Nothing
        Dim XShape As Excel.Shape = Nothing
        Dim ShpName As String = Nothing
        Dim Arr As Integer = Nothing
        Dim Pos As Integer = Nothing
        Dim BeginPos As Integer = Nothing
        Dim len As Integer = Nothing
        Dim ManyPoints As String = Nothing
        Dim ShptypeIndex As String = Nothing
        Dim XRange As Excel.Range = Nothing
        Dim PlRange As Excel.Range = Nothing
        Dim MnRange As Excel.Range = Nothing
        Dim Cells As Excel.Range = Nothing
        Dim n1 As Excel.Name = Nothing
        Dim n2 As Excel.Name = Nothing
        Dim r1 As Excel.Range = Nothing
        Dim r2 As Excel.Range = Nothing

        ' Any exception raised in the steps below, such as no active chart, no shape on it, or a
        ' name that does not exist, ends the update and is logged. It is not passed to the caller,
        ' so a point list may be left cleared or partly filled.
        Try

            XWb = XAppl.ActiveWorkbook
            XNames = XWb.Names
            XChart = XAppl.ActiveChart
            XShapes = XChart.Shapes
            ' Only the first shape on the chart is read; its name encodes the chart kind and the
            ' prefix of all workbook names used below.
            XShape = XShapes.Item(1)
            ShpName = XShape.Name
            ' Arr is the index of the second underscore and Pos the index of "#". For a shape
            ' named "P_X_LINE#2", Arr is 3 and Pos is 8, so BeginPos is 4.
            Arr = XShape.Name.IndexOf("_", XShape.Name.IndexOf("_") + 1)
            Pos = XShape.Name.IndexOf("#")
            BeginPos = Pos - Arr - 1
            ' Mid is 1-based, so starting at Arr + 2 takes the text right after the second
            ' underscore up to just before "#". In the example that gives Mid("P_X_LINE#2", 5, 4)
            ' = "LINE".
            ManyPoints = Mid(XShape.Name, Arr + 2, BeginPos)
            ' The single character after "#", which is "2" in the example; a name without "#"
            ' makes Pos -1 and the Substring call on the next line then throws into the outer
            ' Catch.
            ShptypeIndex = XShape.Name.Substring(Pos + 1, 1)
            ' The prefix is everything before "#", with VELBENO_Language.PrefixCht swapped for
            ' VELBENO_Language.Prefix. All workbook names below are built by appending fixed
            ' suffixes to it.
            Dim prefix As String = Replace(XShape.Name.Substring(0, Pos), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix)

            Dim Name1 As String
            Dim Name2 As String

            ' The chart kind picks one of three naming schemes; kinds not listed fall to Case Else
            ' and leave both point lists untouched.
            Select Case ManyPoints
                Case "COLUMN", "BAR", "TORNADO", "FOOTHOR", "FOOTVER"

                    ' Column-like charts use two fixed VL0 names, "_VL0_F" and "_VL0_B". Series
                    ' index 0 takes the range of the first and any other index takes the range of
                    ' the second.
                    Name1 = String.Concat(prefix, "_VL0_F")
                    Try
                        ' A missing name is swallowed here so that n1 stays Nothing; the first
                        ' series then simply has no range, and nothing throws.
                        n1 = XNames.Item(Name1)
                    Catch exc As Exception
                    End Try
                    If Not (n1 Is Nothing) Then
                        PlRange = n1.RefersToRange
                    End If

                    ' Same lookup for the "_VL0_B" name, which also tolerates a missing name by
                    ' leaving n2 and MnRange as Nothing.
                    Name2 = String.Concat(prefix, "_VL0_B")
                    Try
                        n2 = XNames.Item(Name2)
                    Catch exc As Exception
                    End Try
                    If Not (n2 Is Nothing) Then
                        MnRange = n2.RefersToRange
                    End If

                    Dim Name As String

                    ' PointIndex 1 rebuilds CbxFirstPoint from the choice in CbxSeriesFirst, and
                    ' any other value rebuilds CbxSecondPoint from CbxSeriesSecond.
                    If PointIndex = 1 Then
                        Cells = Nothing
                        ' The VL0 range chosen here is used only for its cell count, which decides
                        ' how many entries the point list gets.
                        If CbxSeriesFirst.SelectedIndex = 0 Then
                            If Not (PlRange Is Nothing) Then
                                Cells = PlRange.Cells
                            End If
                        Else
                            If Not (MnRange Is Nothing) Then
                                Cells = MnRange.Cells
                            End If
                        End If
                        ' When no VL0 range was found, the point list is left exactly as it was,
                        ' including its old items and selection.
                        If Not (Cells Is Nothing) Then
                            ' The selection is reset before the items are cleared, and the list is
                            ' then refilled from index 1 up to the cell count.
                            CbxFirstPoint.SelectedIndex = -1
                            CbxFirstPoint.Items.Clear()
                            Dim cnt As Integer = Cells.Count
                            Dim Addr1 As String = ""
                            Dim Addr2 As String = ""
                            ' Seven fixed integer values; a label cell whose value equals one of
                            ' them is treated like an empty cell in the loops below.
                            Dim errnums As Object() = New Object() {-2146826246, -2146826281, -2146826273,
                                -2146826265, -2146826259, -2146826288, -2146826252}
                            ' Column and bar charts read two label ranges per series, named with
                            ' "_VAL_PL" and "_VAL_MN". Series index 1 picks the "BACK" names and
                            ' other indexes pick the "FRONT" names.
                            If ManyPoints = "COLUMN" OrElse ManyPoints = "BAR" Then
                                If CbxSeriesFirst.SelectedIndex = 1 Then
                                    Addr1 = String.Concat(prefix, "_LAB_BACK_VAL_PL")
                                    Addr2 = String.Concat(prefix, "_LAB_BACK_VAL_MN")
                                Else
                                    Addr1 = String.Concat(prefix, "_LAB_FRONT_VAL_PL")
                                    Addr2 = String.Concat(prefix, "_LAB_FRONT_VAL_MN")
                                End If
                            Else
                                ' Horizontal and vertical foot charts read one label range,
                                ' "_LAB_BACK_VAL" for index 1 and "_LAB_FRONT_VAL" otherwise.
                                If ManyPoints = "FOOTHOR" OrElse ManyPoints = "FOOTVER" Then
                                    If CbxSeriesFirst.SelectedIndex = 1 Then
                                        Addr1 = String.Concat(prefix, "_LAB_BACK_VAL")
                                    Else
                                        Addr1 = String.Concat(prefix, "_LAB_FRONT_VAL")
                                    End If
                                Else
                                    ' Tornado charts read one label range, "_DATA_LAB_PL" for
                                    ' series index 1 and "_DATA_LAB_MN" otherwise.
                                    If ManyPoints = "TORNADO" Then
                                        If CbxSeriesFirst.SelectedIndex = 1 Then
                                            Addr1 = String.Concat(prefix, "_DATA_LAB_PL")
                                        Else
                                            Addr1 = String.Concat(prefix, "_DATA_LAB_MN")
                                        End If
                                    End If
                                End If
                            End If

                            ' Single-range kinds take each entry's text straight from the label
                            ' cell with the same position as the point, with no fallback.
                            If ManyPoints = "TORNADO" OrElse ManyPoints = "FOOTHOR" OrElse ManyPoints = "FOOTVER" Then

                                PlRange = Nothing
                                ' PlRange is reused to hold the label range. Its cells are read by
                                ' position 1 to cnt, so the label range is expected to line up
                                ' cell for cell with the VL0 range that gave the count.
                                PlRange = XNames.Item(Addr1).RefersToRange

                                For i As Integer = 1 To cnt
                                    r1 = DirectCast(PlRange.Item(i), Excel.Range)
                                    ' The entry text is whatever GetFormattedTextFromCell returns
                                    ' for that cell. For example, point 4 whose cell yields "12%"
                                    ' becomes "(4) 12%".
                                    Dim st As String = GetFormattedTextFromCell(r1, XAppl)
                                    CbxFirstPoint.Items.Add("(" & i & ") " & st)
                                    st = ""
                                    r1 = Nothing
                                    r2 = Nothing
                                Next

                            Else
                                ' Two-range kinds prefer the "_PL" label cell and fall back to the
                                ' "_MN" cell at the same position.
                                If ManyPoints = "COLUMN" OrElse ManyPoints = "BAR" Then

                                    PlRange = Nothing
                                    MnRange = Nothing
                                    PlRange = XNames.Item(Addr1).RefersToRange
                                    MnRange = XNames.Item(Addr2).RefersToRange

                                    For i As Integer = 1 To cnt
                                        r1 = DirectCast(PlRange.Item(i), Excel.Range)
                                        r2 = DirectCast(MnRange.Item(i), Excel.Range)

                                        Dim elm As Object = Nothing
                                        elm = r1.Value
                                        Dim st As String

                                        ' The "_PL" cell is skipped when its value is Nothing, a
                                        ' blank or all-space string, or one of the listed
                                        ' integers. For example, if cell 3 of the "_PL" range is
                                        ' empty and the "_MN" cell yields "-4.0", the entry is
                                        ' "(3) -4.0".
                                        If errnums.Contains(elm) = True OrElse elm Is Nothing OrElse (TypeOf elm Is String AndAlso elm.ToString.Trim = "") Then
                                            st = GetFormattedTextFromCell(r2, XAppl)
                                        Else
                                            st = GetFormattedTextFromCell(r1, XAppl)
                                        End If

                                        CbxFirstPoint.Items.Add("(" & i & ") " & st)
                                        st = ""
                                        r1 = Nothing
                                        r2 = Nothing
                                    Next

                                End If
                            End If

                            ' The first point is selected by default and the list enabled; the
                            ' list holds cnt entries because a range has at least one cell.
                            CbxFirstPoint.SelectedIndex = 0
                            CbxFirstPoint.Enabled = True

                        End If
                        Cells = Nothing
                    Else
                        ' The second point list mirrors the first, driven by CbxSeriesSecond, with
                        ' index 0 taking the "_VL0_F" range and other indexes the "_VL0_B" range.
                        Cells = Nothing
                        If CbxSeriesSecond.SelectedIndex = 0 Then
                            If Not (PlRange Is Nothing) Then
                                Cells = PlRange.Cells
                            End If
                        Else
                            If Not (MnRange Is Nothing) Then
                                Cells = MnRange.Cells
                            End If
                        End If
                        ' As with the first list, a missing VL0 range leaves CbxSecondPoint and
                        ' its items untouched.
                        If Not (Cells Is Nothing) Then
                            CbxSecondPoint.SelectedIndex = -1
                            CbxSecondPoint.Items.Clear()
                            Dim cnt As Integer = Cells.Count
                            Dim Addr1 As String = ""
                            Dim Addr2 As String = ""
                            Dim errnums As Object() = New Object() {-2146826246, -2146826281, -2146826273,
                                -2146826265, -2146826259, -2146826288, -2146826252}
                            ' The same suffix choice as for the first list, but keyed on
                            ' CbxSeriesSecond, so the two lists can show labels from different
                            ' series.
                            If ManyPoints = "COLUMN" OrElse ManyPoints = "BAR" Then
                                If CbxSeriesSecond.SelectedIndex = 1 Then
                                    Addr1 = String.Concat(prefix, "_LAB_BACK_VAL_PL")
                                    Addr2 = String.Concat(prefix, "_LAB_BACK_VAL_MN")
                                Else
                                    Addr1 = String.Concat(prefix, "_LAB_FRONT_VAL_PL")
                                    Addr2 = String.Concat(prefix, "_LAB_FRONT_VAL_MN")
                                End If
                            Else
                                If ManyPoints = "FOOTHOR" OrElse ManyPoints = "FOOTVER" Then
                                    If CbxSeriesSecond.SelectedIndex = 1 Then
                                        Addr1 = String.Concat(prefix, "_LAB_BACK_VAL")
                                    Else
                                        Addr1 = String.Concat(prefix, "_LAB_FRONT_VAL")
                                    End If
                                Else
                                    If ManyPoints = "TORNADO" Then
                                        If CbxSeriesSecond.SelectedIndex = 1 Then
                                            Addr1 = String.Concat(prefix, "_DATA_LAB_PL")
                                        Else
                                            Addr1 = String.Concat(prefix, "_DATA_LAB_MN")
                                        End If
                                    End If
                                End If
                            End If

                            ' Tornado and foot charts again read one label range with no fallback.
                            If ManyPoints = "TORNADO" OrElse ManyPoints = "FOOTHOR" OrElse ManyPoints = "FOOTVER" Then

                                PlRange = Nothing
                                PlRange = XNames.Item(Addr1).RefersToRange

                                For i As Integer = 1 To cnt
                                    r1 = DirectCast(PlRange.Item(i), Excel.Range)
                                    Dim st As String = GetFormattedTextFromCell(r1, XAppl)
                                    CbxSecondPoint.Items.Add("(" & i & ") " & st)
                                    st = ""
                                    r1 = Nothing
                                    r2 = Nothing
                                Next

                            Else
                                ' Column and bar charts fill the second list with the same "_PL"
                                ' then "_MN" fallback as the first list.
                                If ManyPoints = "COLUMN" OrElse ManyPoints = "BAR" Then

                                    PlRange = Nothing
                                    MnRange = Nothing
                                    PlRange = XNames.Item(Addr1).RefersToRange
                                    MnRange = XNames.Item(Addr2).RefersToRange

                                    For i As Integer = 1 To cnt
                                        r1 = DirectCast(PlRange.Item(i), Excel.Range)
                                        r2 = DirectCast(MnRange.Item(i), Excel.Range)

                                        Dim elm As Object = Nothing
                                        elm = r1.Value
                                        Dim st As String

                                        ' The same fallback test as for the first list: an empty,
                                        ' blank or listed-value "_PL" cell gives way to the "_MN"
                                        ' cell.
                                        If errnums.Contains(elm) = True OrElse elm Is Nothing OrElse (TypeOf elm Is String AndAlso elm.ToString.Trim = "") Then
                                            st = GetFormattedTextFromCell(r2, XAppl)
                                        Else
                                            st = GetFormattedTextFromCell(r1, XAppl)
                                        End If

                                        CbxSecondPoint.Items.Add("(" & i & ") " & st)
                                        st = ""
                                        r1 = Nothing
                                        r2 = Nothing
                                    Next

                                End If
                            End If

                            ' The second list ends with its first entry selected and the combo box
                            ' enabled.
                            CbxSecondPoint.SelectedIndex = 0
                            CbxSecondPoint.Enabled = True

                        End If
                        Cells = Nothing
                    End If

                ' Line and step charts number their series. The number is the SeriesDict key whose
                ' value matches the selected series, and it is part of every name read for that
                ' series.
                Case "LINE", "STEP"

                    Dim n As Integer

                    ' FirstOrDefault yields a default pair when no value matches, so n is 0 when
                    ' no series is selected or the selection is not in SeriesDict.
                    Dim kvp1 = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesFirst.SelectedItem)
                    n = kvp1.Key
                    Dim kvp2 = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesSecond.SelectedItem)
                    Dim m As Integer = kvp2.Key

                    PlRange = Nothing
                    Name1 = String.Concat(prefix, "_VL0_", n)
                    ' A key of 0 skips the lookup and leaves PlRange as Nothing. Unlike the column
                    ' case, a nonzero key whose name is missing throws straight to the outer
                    ' Catch. For example, key 2 with prefix "P_X_LINE" looks up "P_X_LINE_VL0_2".
                    If n <> 0 Then
                        n1 = XNames.Item(Name1)
                        PlRange = n1.RefersToRange
                    End If

                    MnRange = Nothing
                    Name2 = String.Concat(prefix, "_VL0_", m)
                    ' MnRange here is the VL0 range of the series picked in CbxSeriesSecond, found
                    ' by the same key-to-name rule as the first.
                    If m <> 0 Then
                        n2 = XNames.Item(Name2)
                        MnRange = n2.RefersToRange
                    End If

                    ' PlRange holds the first series' VL0 range and MnRange the second's, so each
                    ' list takes its count from its own series.
                    If PointIndex = 1 Then

                        Cells = Nothing
                        If CbxSeriesFirst.SelectedIndex <> -1 AndAlso Not (PlRange Is Nothing) Then
                            Cells = PlRange.Cells
                        End If
                        ' Here the list is emptied before checking for a range, so a series
                        ' without a VL0 range leaves the list empty rather than showing stale
                        ' items.
                        CbxFirstPoint.SelectedIndex = -1
                        CbxFirstPoint.Items.Clear()
                        If Not (Cells Is Nothing) Then

                            Dim cnt As Integer = Cells.Count
                            Dim Addr1 As String = ""
                            Dim Addr2 As String = ""
                            Dim errnums As Object() = New Object() {-2146826246, -2146826281, -2146826273,
                                -2146826265, -2146826259, -2146826288, -2146826252}
                            ' The label names carry the series key in the middle; key 2 gives
                            ' "_LAB_DATA_2_VAL_PL" and "_LAB_DATA_2_VAL_MN".
                            If ManyPoints = "LINE" OrElse ManyPoints = "STEP" Then

                                Dim kvpSel = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesFirst.SelectedItem)
                                Dim indexFirst As Integer = kvpSel.Key
                                Addr1 = String.Concat(prefix, "_LAB_DATA_", indexFirst, "_VAL_PL")
                                Addr2 = String.Concat(prefix, "_LAB_DATA_", indexFirst, "_VAL_MN")

                            End If

                            If ManyPoints = "LINE" OrElse ManyPoints = "STEP" Then

                                PlRange = Nothing
                                MnRange = Nothing

                                ' Both label names must exist; a missing one throws to the outer
                                ' Catch with the list already cleared.
                                PlRange = XNames.Item(Addr1).RefersToRange
                                MnRange = XNames.Item(Addr2).RefersToRange

                                For i As Integer = 1 To cnt
                                    r1 = DirectCast(PlRange.Item(i), Excel.Range)
                                    r2 = DirectCast(MnRange.Item(i), Excel.Range)

                                    Dim elm As Object = Nothing
                                    elm = r1.Value
                                    Dim st As String

                                    ' Same preference as for column charts: the "_VAL_PL" cell
                                    ' unless its value is Nothing, blank or a listed value, in
                                    ' which case the "_VAL_MN" cell is used.
                                    If errnums.Contains(elm) = True OrElse elm Is Nothing OrElse (TypeOf elm Is String AndAlso elm.ToString.Trim = "") Then
                                        st = GetFormattedTextFromCell(r2, XAppl)
                                    Else
                                        st = GetFormattedTextFromCell(r1, XAppl)
                                    End If

                                    CbxFirstPoint.Items.Add("(" & i & ") " & st)
                                    st = ""
                                    r1 = Nothing
                                    r2 = Nothing
                                Next

                            End If

                            ' The first entry is selected and the list enabled only when a VL0
                            ' range gave a count.
                            CbxFirstPoint.SelectedIndex = 0
                            CbxFirstPoint.Enabled = True

                        End If
                        Cells = Nothing
                    Else
                        Cells = Nothing
                        ' The second list is sized from the second series' VL0 range, and also
                        ' only when CbxSeriesSecond has a selection.
                        If CbxSeriesSecond.SelectedIndex <> -1 AndAlso Not (MnRange Is Nothing) Then
                            Cells = MnRange.Cells
                        End If
                        ' Cleared before the range check, matching the first list in this case.
                        CbxSecondPoint.SelectedIndex = -1
                        CbxSecondPoint.Items.Clear()
                        If Not (Cells Is Nothing) Then

                            Dim cnt As Integer = Cells.Count
                            Dim Addr1 As String = ""
                            Dim Addr2 As String = ""
                            Dim errnums As Object() = New Object() {-2146826246, -2146826281, -2146826273,
                                -2146826265, -2146826259, -2146826288, -2146826252}
                            If ManyPoints = "LINE" OrElse ManyPoints = "STEP" Then

                                ' Looks up the key of the second series again to build its
                                ' "_LAB_DATA_<key>_VAL_PL" and "_VAL_MN" names.
                                Dim kvpSel = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesSecond.SelectedItem)
                                Dim indexSecond As Integer = kvpSel.Key
                                Addr1 = String.Concat(prefix, "_LAB_DATA_", indexSecond, "_VAL_PL")
                                Addr2 = String.Concat(prefix, "_LAB_DATA_", indexSecond, "_VAL_MN")

                            End If

                            If ManyPoints = "LINE" OrElse ManyPoints = "STEP" Then

                                PlRange = Nothing
                                MnRange = Nothing
                                PlRange = XNames.Item(Addr1).RefersToRange
                                MnRange = XNames.Item(Addr2).RefersToRange

                                For i As Integer = 1 To cnt
                                    r1 = DirectCast(PlRange.Item(i), Excel.Range)
                                    r2 = DirectCast(MnRange.Item(i), Excel.Range)

                                    Dim elm As Object = Nothing
                                    elm = r1.Value
                                    Dim st As String

                                    ' The same fallback from the "_PL" cell to the "_MN" cell at
                                    ' the same position.
                                    If errnums.Contains(elm) = True OrElse elm Is Nothing OrElse (TypeOf elm Is String AndAlso elm.ToString.Trim = "") Then
                                        st = GetFormattedTextFromCell(r2, XAppl)
                                    Else
                                        st = GetFormattedTextFromCell(r1, XAppl)
                                    End If

                                    CbxSecondPoint.Items.Add("(" & i & ") " & st)
                                    st = ""
                                    r1 = Nothing
                                    r2 = Nothing
                                Next

                            End If

                            ' The second list ends with its first entry selected and enabled, as
                            ' the first list does.
                            CbxSecondPoint.SelectedIndex = 0
                            CbxSecondPoint.Enabled = True

                        End If
                        Cells = Nothing
                    End If

                ' Stacked standard charts use the same keyed VL0 names as line charts but a
                ' different label name.
                Case "STACKEDHORSTD", "STACKEDVERSTD"

                    Dim n As Integer

                    ' A key of 0 again means no matching series, and the VL0 lookup below is
                    ' skipped for it.
                    Dim kvp1 = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesFirst.SelectedItem)
                    n = kvp1.Key
                    Dim kvp2 = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesSecond.SelectedItem)
                    Dim m As Integer = kvp2.Key

                    PlRange = Nothing
                    Name1 = String.Concat(prefix, "_VL0_", n)
                    ' As with line charts, a nonzero key whose VL0 name is missing throws to the
                    ' outer Catch.
                    If n <> 0 Then
                        n1 = XNames.Item(Name1)
                        PlRange = n1.RefersToRange
                    End If

                    MnRange = Nothing
                    Name2 = String.Concat(prefix, "_VL0_", m)
                    If m <> 0 Then
                        n2 = XNames.Item(Name2)
                        MnRange = n2.RefersToRange
                    End If

                    ' PointIndex chooses which list is rebuilt, with counts from the first or the
                    ' second series' VL0 range.
                    If PointIndex = 1 Then

                        Cells = Nothing
                        If CbxSeriesFirst.SelectedIndex <> -1 AndAlso Not (PlRange Is Nothing) Then
                            Cells = PlRange.Cells
                        End If
                        ' The list is emptied before the range check, so no VL0 range leaves it
                        ' empty.
                        CbxFirstPoint.SelectedIndex = -1
                        CbxFirstPoint.Items.Clear()
                        If Not (Cells Is Nothing) Then

                            Dim cnt As Integer = Cells.Count
                            Dim Addr1 As String = ""
                            Dim Addr2 As String = ""
                            Dim errnums As Object() = New Object() {-2146826246, -2146826281, -2146826273,
                                -2146826265, -2146826259, -2146826288, -2146826252}
                            If ManyPoints = "STACKEDHORSTD" OrElse ManyPoints = "STACKEDVERSTD" Then

                                Dim kvpSel = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesFirst.SelectedItem)
                                Dim indexFirst As Integer = kvpSel.Key
                                ' Both label names are the same, "_DATA_LAB_VAL" followed directly
                                ' by the key with no separator; key 3 gives "_DATA_LAB_VAL3". So
                                ' the fallback below reads the same cell it was checking.
                                Addr1 = String.Concat(prefix, "_DATA_LAB_VAL", indexFirst)
                                Addr2 = String.Concat(prefix, "_DATA_LAB_VAL", indexFirst)

                            End If

                            If ManyPoints = "STACKEDHORSTD" OrElse ManyPoints = "STACKEDVERSTD" Then

                                PlRange = Nothing
                                MnRange = Nothing

                                PlRange = XNames.Item(Addr1).RefersToRange
                                MnRange = XNames.Item(Addr2).RefersToRange

                                For i As Integer = 1 To cnt
                                    r1 = DirectCast(PlRange.Item(i), Excel.Range)
                                    r2 = DirectCast(MnRange.Item(i), Excel.Range)

                                    Dim elm As Object = Nothing
                                    elm = r1.Value
                                    Dim st As String

                                    ' With both ranges the same, an empty, blank or listed-value
                                    ' cell is passed to GetFormattedTextFromCell as it is.
                                    If errnums.Contains(elm) = True OrElse elm Is Nothing OrElse (TypeOf elm Is String AndAlso elm.ToString.Trim = "") Then
                                        st = GetFormattedTextFromCell(r2, XAppl)
                                    Else
                                        st = GetFormattedTextFromCell(r1, XAppl)
                                    End If

                                    CbxFirstPoint.Items.Add("(" & i & ") " & st)
                                    st = ""
                                    r1 = Nothing
                                    r2 = Nothing
                                Next

                            End If

                            ' The first entry is selected and the list enabled once it is filled.
                            CbxFirstPoint.SelectedIndex = 0
                            CbxFirstPoint.Enabled = True

                        End If
                        Cells = Nothing
                    Else
                        Cells = Nothing
                        ' The second list takes its count from the second series' VL0 range, and
                        ' only when a second series is selected.
                        If CbxSeriesSecond.SelectedIndex <> -1 AndAlso Not (MnRange Is Nothing) Then
                            Cells = MnRange.Cells
                        End If
                        CbxSecondPoint.SelectedIndex = -1
                        CbxSecondPoint.Items.Clear()
                        If Not (Cells Is Nothing) Then

                            Dim cnt As Integer = Cells.Count
                            Dim Addr1 As String = ""
                            Dim Addr2 As String = ""
                            Dim errnums As Object() = New Object() {-2146826246, -2146826281, -2146826273,
                                -2146826265, -2146826259, -2146826288, -2146826252}
                            If ManyPoints = "STACKEDHORSTD" OrElse ManyPoints = "STACKEDVERSTD" Then

                                ' Label name for the second series, built the same way as for the
                                ' first with no separator before the key.
                                Dim kvpSel = SeriesDict.FirstOrDefault(Function(kvp) kvp.Value = CbxSeriesSecond.SelectedItem)
                                Dim indexSecond As Integer = kvpSel.Key
                                Addr1 = String.Concat(prefix, "_DATA_LAB_VAL", indexSecond)
                                Addr2 = String.Concat(prefix, "_DATA_LAB_VAL", indexSecond)

                            End If

                            If ManyPoints = "STACKEDHORSTD" OrElse ManyPoints = "STACKEDVERSTD" Then

                                PlRange = Nothing
                                MnRange = Nothing
                                PlRange = XNames.Item(Addr1).RefersToRange
                                MnRange = XNames.Item(Addr2).RefersToRange

                                For i As Integer = 1 To cnt
                                    r1 = DirectCast(PlRange.Item(i), Excel.Range)
                                    r2 = DirectCast(MnRange.Item(i), Excel.Range)

                                    Dim elm As Object = Nothing
                                    elm = r1.Value
                                    Dim st As String

                                    ' The same check as in the first list; both ranges refer to
                                    ' one named range here.
                                    If errnums.Contains(elm) = True OrElse elm Is Nothing OrElse (TypeOf elm Is String AndAlso elm.ToString.Trim = "") Then
                                        st = GetFormattedTextFromCell(r2, XAppl)
                                    Else
                                        st = GetFormattedTextFromCell(r1, XAppl)
                                    End If

                                    CbxSecondPoint.Items.Add("(" & i & ") " & st)
                                    st = ""
                                    r1 = Nothing
                                    r2 = Nothing
                                Next

                            End If

                            ' The second list ends with its first entry selected and enabled.
                            CbxSecondPoint.SelectedIndex = 0
                            CbxSecondPoint.Enabled = True

                        End If
                        Cells = Nothing
                    End If

                ' Other chart kinds change neither point list.
                Case Else

            End Select

        Catch exc As Exception
            ' The error is only logged; the caller gets no sign that the point list may be
            ' incomplete.
            Log.Error(exc, "Error in PointListUpdate procedure")
        Finally
            ' Runs on success and on failure. It passes the label cells, names, ranges, shape,
            ' chart, name collection and workbook references still held in these variables to
            ' VELBENO_COM.Release.
            VELBENO_COM.Release(r1)
            VELBENO_COM.Release(r2)
            VELBENO_COM.Release(n2)
            VELBENO_COM.Release(n1)
            VELBENO_COM.Release(MnRange)
            VELBENO_COM.Release(PlRange)
            VELBENO_COM.Release(Cells)
            VELBENO_COM.Release(XRange)
            VELBENO_COM.Release(XShape)
            VELBENO_COM.Release(XShapes)
            VELBENO_COM.Release(XChart)
            VELBENO_COM.Release(XName)
            VELBENO_COM.Release(XNames)
            VELBENO_COM.Release(XWb)
        End Try

    End Sub

#End Region

End Class
