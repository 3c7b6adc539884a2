' Prepares the chart formatting task pane each time it is about to be shown: it resets the pane's
' controls, then lays them out for whatever is currently selected in Excel. Button captions come
' from user settings. The series combo boxes and panels are filled from the chart type string and
' series count that ChartNameCheck and ChartSeriesCheck return, and from defined names probed in
' the active workbook. A multi-selection flag in the language module picks the path: the
' multi-chart path walks every selected shape and sums panel heights, while the single-chart path
' fills one combo box and sizes PanelBack by chart type.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.VisualBasic.MsgBoxStyle
Imports PelreZo.PelreZoSubs

Partial Public Class TaskPaneChartGeneral
    Inherits ObroVik.XL.ADXExcelTaskPane

    ''' <summary>
    ''' Handles the base pane's before-show event. Every early Exit Sub below sits inside the outer
    ''' Try, so the Finally block still runs and releases the COM objects held in the locals.
    ''' </summary>
    Private Sub TaskPaneChartGeneral_ADXBeforeTaskPaneShow(sender As Object, e As ObroVik.XL.ADXBeforeTaskPaneShowEventArgs) Handles Me.ADXBeforeTaskPaneShow
        ' These COM locals start as Nothing so the Finally block can pass each one to the release
        ' helper whether or not it was ever assigned.
        Dim wb As Workbook = Nothing
        Dim nam As Names = Nothing
        Dim cht As Chart = Nothing
        Dim shps As Shapes = Nothing
        Dim sht As Shape = Nothing
        Dim rng As Range = Nothing
        Dim shpr As ShapeRange = Nothing
        Dim err As Boolean = False
        Dim obj As Object = Nothing
        ' Per-type flags for the multi path. Each one stops a combo box from being filled twice
        ' when several charts of one type are selected, and adds that type's 30 pixel row to the
        ' PanelMainMulti height.
        Dim colMultiHasFront As Boolean = False
        Dim colMultiHasBack As Boolean = False
        Dim barMultiHasFront As Boolean = False
        Dim barMultiHasBack As Boolean = False
        Dim lineMultiHasValue As Boolean = False
        Dim stepMultiHasValue As Boolean = False
        Dim areaMultiHasInput As Boolean = False
        Dim torMultiHasInput As Boolean = False
        Dim varianceMultiExists As Boolean = False
        ' All workbook, chart and selection access goes through this application object taken from
        ' the add-in module's current instance.
        Dim app As Application = AddinModule.CurrentInstance.ExcelApp
        ' The reset of visibility and sizes happens before the visibility check at the Try, so the
        ' pane is put back to its starting state even when the handler leaves early.
        PanelStackedFormatting.Visible = False
        PanelMain.Visible = True
        PanelMainMulti.Visible = True
        ' 85 is the base height of the multi panel; the multi path recomputes it from the chart
        ' types it finds.
        PanelMainMulti.Size = New Size(300, 85)
        ' Invalidate asks each panel to repaint, so controls changed below are redrawn.
        PanelMain.Invalidate()
        PanelHighlight.Invalidate()
        PanelFormatting.Invalidate()
        PanelWaterfall.Invalidate()
        PanelOutliers.Invalidate()
        PanelMarkers.Invalidate()
        PanelVariance.Invalidate()
        ' FirstRun is set to True on every show, before any branch or early exit.
        Me.FirstRun = True
        ' The pane's visibility is copied from the language module here and tested at the start of
        ' the Try block.
        Visible = VELBENO_Language.TaskPaneVisibility
        ' The four scenario captions are shared by three button groups (variance, scenario and
        ' axis), so each setting appears three times.
        BtnVar1.Text = My.Settings.StyleActiveScenario1
        BtnVar2.Text = My.Settings.StyleActiveScenario2
        BtnVar3.Text = My.Settings.StyleActiveScenario3
        BtnVar4.Text = My.Settings.StyleActiveScenario4
        BtnScenario1.Text = My.Settings.StyleActiveScenario1
        BtnScenario2.Text = My.Settings.StyleActiveScenario2
        BtnScenario3.Text = My.Settings.StyleActiveScenario3
        BtnScenario4.Text = My.Settings.StyleActiveScenario4
        BtnAxis1.Text = My.Settings.StyleActiveScenario1
        BtnAxis2.Text = My.Settings.StyleActiveScenario2
        BtnAxis3.Text = My.Settings.StyleActiveScenario3
        BtnAxis4.Text = My.Settings.StyleActiveScenario4
        ' The eight stacked-layer captions come from their own settings, one per layer format
        ' button.
        BtnLayerFormat1.Text = My.Settings.StyleActiveStackedLayerName1
        BtnLayerFormat2.Text = My.Settings.StyleActiveStackedLayerName2
        BtnLayerFormat3.Text = My.Settings.StyleActiveStackedLayerName3
        BtnLayerFormat4.Text = My.Settings.StyleActiveStackedLayerName4
        BtnLayerFormat5.Text = My.Settings.StyleActiveStackedLayerName5
        BtnLayerFormat6.Text = My.Settings.StyleActiveStackedLayerName6
        BtnLayerFormat7.Text = My.Settings.StyleActiveStackedLayerName7
        BtnLayerFormat8.Text = My.Settings.StyleActiveStackedLayerName8

        ' The selection is read once and typed as Object, so ShapeRange and the shape members
        ' below are resolved late, at run time.
        Dim selObj = app.Selection

        'Clear dictionaries
        Me.SeriesDict?.Clear()

        ' The six per-type combo boxes are emptied, deselected and blanked, so no entry from the
        ' previous selection stays on show.
        CbxSeriesColumn.Items.Clear()
        CbxSeriesBar.Items.Clear()
        CbxSeriesLine.Items.Clear()
        CbxSeriesStep.Items.Clear()
        CbxSeriesArea.Items.Clear()
        CbxSeriesTornado.Items.Clear()
        CbxSeriesColumn.SelectedIndex = -1
        CbxSeriesBar.SelectedIndex = -1
        CbxSeriesLine.SelectedIndex = -1
        CbxSeriesStep.SelectedIndex = -1
        CbxSeriesArea.SelectedIndex = -1
        CbxSeriesTornado.SelectedIndex = -1
        CbxSeriesColumn.Text = ""
        CbxSeriesBar.Text = ""
        CbxSeriesLine.Text = ""
        CbxSeriesStep.Text = ""
        CbxSeriesArea.Text = ""
        CbxSeriesTornado.Text = ""

        ' Every per-type panel starts hidden; the multi path shows only those whose chart type it
        ' finds.
        PanelColumn.Visible = False
        PanelBar.Visible = False
        PanelLine.Visible = False
        PanelStep.Visible = False
        PanelAreaVariance.Visible = False
        PanelTornado.Visible = False

        Try
            ' Because of the Finally block, this exit still releases COM objects, although none
            ' has been taken at this point.
            If Visible = False Then Exit Sub

            ' True selects the multi-chart layout; False selects the single-chart layout in the
            ' Else branch.
            If VELBENO_Language.isTaskPaneSTARTmulti Then
                'MULTI-VIEW
                PanelMain.Visible = False 'HIDE main single series panel

                'Loop through the object and get current chart type
                Try
                    ' ShapeRange is read late-bound, so it throws when the selection is not a set
                    ' of shapes (a cell range, for example). That failure is reported once to the
                    ' user as unsupported.
                    shpr = selObj.ShapeRange
                Catch ex As Exception
                    err = True
                    MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, Information, VELBENO_Language.MsgBoxTITLE)
                End Try
                ' Leaves after the message. The outer Finally still releases shpr and the other
                ' locals.
                If err = True Then
                    Exit Sub
                End If
                ' The ShapeRange collection is 1-based, so the loop runs from 1 to Count
                ' inclusive.
                For i = 1 To shpr.Count
                    obj = shpr.Item(i)
                    ' A selected shape that is not a chart shows a message and ends the handler,
                    ' skipping the panel sizing below. Panels already shown for earlier charts in
                    ' the loop stay visible.
                    If obj.Type = MsoShapeType.msoChart Then
                        cht = obj.Chart
                        shps = cht.Shapes
                        Try
                            ' Only the chart's first embedded shape is checked. A chart with no
                            ' embedded shapes throws, which leads to the catch and its message. A
                            ' chart whose first shape name lacks PrefixCht is passed over silently
                            ' and gets no panel.
                            sht = shps.Item(1)
                            If sht.Name.Contains(VELBENO_Language.PrefixCht) Then
                                ' The type string and series count decide which branch fills which
                                ' combo box; the type is matched against upper-case literals.
                                Dim countVar As Integer = ChartSeriesCheck(cht)
                                Dim chartType As String = ChartNameCheck(cht)
                                If chartType = "COLUMN" Then
                                    ' Column charts get the front/back panel only when they have
                                    ' exactly two series. Other counts leave the panel hidden.
                                    If countVar = 2 Then
                                        ' The flag means the combo box is filled only for the
                                        ' first two-series column chart in the selection.
                                        If colMultiHasFront = False Then
                                            PanelColumn.Visible = True
                                            CbxSeriesColumn.Items.Clear()
                                            CbxSeriesColumn.Items.Add(VELBENO_Language.TPSeriesColNameFront)
                                            CbxSeriesColumn.Items.Add(VELBENO_Language.TPSeriesColNameBack)
                                            colMultiHasFront = True
                                        End If
                                    End If
                                ElseIf chartType = "BAR" Then
                                    ' Bar charts follow the column rule: a panel only at exactly
                                    ' two series, and filled once.
                                    If countVar = 2 Then
                                        If barMultiHasFront = False Then
                                            PanelBar.Visible = True
                                            CbxSeriesBar.Items.Clear()
                                            CbxSeriesBar.Items.Add(VELBENO_Language.TPSeriesBarNameFront)
                                            CbxSeriesBar.Items.Add(VELBENO_Language.TPSeriesBarNameBack)
                                            barMultiHasFront = True
                                        End If
                                    End If
                                ElseIf chartType = "LINE" Then
                                    ' Line charts list their series by probing workbook-level
                                    ' defined names built from the chart's first shape name.
                                    wb = app.ActiveWorkbook
                                    nam = wb.Names
                                    shps = cht.Shapes
                                    sht = shps.Item(1)

                                    'Check what objects to add
                                    Dim chartName As String = sht.Name
                                    ' Worked example: for a shape named "<PrefixCht>Abc#4",
                                    ' IndexOf finds the '#', typeName becomes "<Prefix>Abc", and
                                    ' the names probed are "<Prefix>Abc_VL0_2" through "_VL0_6". A
                                    ' name without '#' gives -1, so Substring(0, -1) throws and
                                    ' the catch below handles it.
                                    Dim charts As Integer = sht.Name.IndexOf("#")
                                    ' chartNum takes only the single character after the '#'.
                                    Dim chartNum As String = sht.Name.Substring(charts + 1, 1)
                                    ' Replace uses start 1, count -1 (every occurrence) and
                                    ' binary, case-sensitive comparison to swap PrefixCht for
                                    ' Prefix.
                                    Dim typeName As String = Replace(sht.Name.Substring(0, charts), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1, CompareMethod.Binary)
                                    Dim nameChart As String = ""
                                    ' SeriesDict is rebuilt for each line chart, so after the loop
                                    ' it holds only the last line or step chart's entries. The
                                    ' combo box, in contrast, gathers entries from all of them.
                                    Me.SeriesDict = New Dictionary(Of Integer, String)
                                    '1
                                    nameChart = $"{typeName}_VL0_1"
                                    ' Series 1 is added without a probe, so every line chart lists
                                    ' at least its first series.
                                    Me.SeriesDict.Add(1, VELBENO_Language.TPSeriesLineName1)
                                    '2
                                    Try
                                        nameChart = $"{typeName}_VL0_2"
                                        ' Names.Item throws when the name is not defined, and
                                        ' RefersToRange throws when it does not resolve to a
                                        ' range. Either way the catch skips series 2, so only
                                        ' series backed by a real range are listed.
                                        rng = nam.Item(nameChart).RefersToRange
                                        Me.SeriesDict.Add(2, VELBENO_Language.TPSeriesLineName2)
                                        rng = Nothing
                                    Catch ex As Exception
                                        rng = Nothing
                                    End Try
                                    '3
                                    Try
                                        ' Each probe has its own Try, so a missing series 3 does
                                        ' not stop series 4 to 6 from being checked.
                                        nameChart = $"{typeName}_VL0_3"
                                        rng = nam.Item(nameChart).RefersToRange
                                        Me.SeriesDict.Add(3, VELBENO_Language.TPSeriesLineName3)
                                        rng = Nothing
                                    Catch ex As Exception
                                        rng = Nothing
                                    End Try
                                    '4
                                    Try
                                        nameChart = $"{typeName}_VL0_4"
                                        rng = nam.Item(nameChart).RefersToRange
                                        Me.SeriesDict.Add(4, VELBENO_Language.TPSeriesLineName4)
                                        rng = Nothing
                                    Catch ex As Exception
                                        rng = Nothing
                                    End Try
                                    '5
                                    Try
                                        nameChart = $"{typeName}_VL0_5"
                                        rng = nam.Item(nameChart).RefersToRange
                                        Me.SeriesDict.Add(5, VELBENO_Language.TPSeriesLineName5)
                                        rng = Nothing
                                    Catch ex As Exception
                                        rng = Nothing
                                    End Try
                                    '6
                                    Try
                                        nameChart = $"{typeName}_VL0_6"
                                        rng = nam.Item(nameChart).RefersToRange
                                        Me.SeriesDict.Add(6, VELBENO_Language.TPSeriesLineName6)
                                        rng = Nothing
                                    Catch ex As Exception
                                        rng = Nothing
                                    End Try

                                    ' Entries are merged into the shared line combo box rather
                                    ' than replacing it, because several line charts can be
                                    ' selected together.
                                    If Me.SeriesDict.Count > 0 Then
                                        For Each kvp In Me.SeriesDict
                                            ' Contains removes duplicates: two selected line
                                            ' charts that both have series 1 and 2 produce one
                                            ' entry for each.
                                            If Not Me.CbxSeriesLine.Items.Contains(kvp.Value) Then
                                                Me.CbxSeriesLine.Items.Add(kvp.Value)
                                            End If
                                        Next

                                        'Sort results by the order of the series names
                                        Dim ordered As New List(Of String) From {
                                            VELBENO_Language.TPSeriesLineName1,
                                            VELBENO_Language.TPSeriesLineName2,
                                            VELBENO_Language.TPSeriesLineName3,
                                            VELBENO_Language.TPSeriesLineName4,
                                            VELBENO_Language.TPSeriesLineName5,
                                            VELBENO_Language.TPSeriesLineName6
                                        }

                                        Dim sortedList = New List(Of String)
                                        For Each item As String In CbxSeriesLine.Items
                                            sortedList.Add(item)
                                        Next
                                        ' Items are reordered by their position in the ordered
                                        ' list. For example, [Name1, Name4, Name2] becomes [Name1,
                                        ' Name2, Name4]. A string not in the list has index -1 and
                                        ' sorts first.
                                        sortedList.Sort(Function(x, y) ordered.IndexOf(x).CompareTo(ordered.IndexOf(y)))

                                        ' The combo box is emptied and refilled so its items
                                        ' appear in the sorted order.
                                        CbxSeriesLine.Items.Clear()
                                        CbxSeriesLine.Items.AddRange(sortedList.ToArray())
                                    End If
                                    ' The line flag and panel are set whenever a line chart is
                                    ' found, even if only series 1 exists, so the row height is
                                    ' always counted.
                                    lineMultiHasValue = True
                                    PanelLine.Visible = True
                                ElseIf chartType = "STEP" Then
                                    ' Step charts repeat the line procedure against CbxSeriesStep
                                    ' and use the same line series captions and _VL0_n name
                                    ' pattern.
                                    wb = app.ActiveWorkbook
                                    nam = wb.Names
                                    shps = cht.Shapes
                                    sht = shps.Item(1)

                                    'Check what objects to add
                                    Dim chartName As String = sht.Name
                                    Dim charts As Integer = sht.Name.IndexOf("#")
                                    Dim chartNum As String = sht.Name.Substring(charts + 1, 1)
                                    Dim typeName As String = Replace(sht.Name.Substring(0, charts), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1, CompareMethod.Binary)
                                    Dim nameChart As String = ""
                                    ' As for line charts, the dictionary is replaced for each step
                                    ' chart.
                                    Me.SeriesDict = New Dictionary(Of Integer, String)
                                    '1
                                    nameChart = $"{typeName}_VL0_1"
                                    Me.SeriesDict.Add(1, VELBENO_Language.TPSeriesLineName1)
                                    '2
                                    Try
                                        nameChart = $"{typeName}_VL0_2"
                                        ' A missing or unresolvable name throws here, and that
                                        ' step series is left out of the list.
                                        rng = nam.Item(nameChart).RefersToRange
                                        Me.SeriesDict.Add(2, VELBENO_Language.TPSeriesLineName2)
                                        rng = Nothing
                                    Catch ex As Exception
                                        rng = Nothing
                                    End Try
                                    '3
                                    Try
                                        nameChart = $"{typeName}_VL0_3"
                                        rng = nam.Item(nameChart).RefersToRange
                                        Me.SeriesDict.Add(3, VELBENO_Language.TPSeriesLineName3)
                                        rng = Nothing
                                    Catch ex As Exception
                                        rng = Nothing
                                    End Try
                                    '4
                                    Try
                                        nameChart = $"{typeName}_VL0_4"
                                        rng = nam.Item(nameChart).RefersToRange
                                        Me.SeriesDict.Add(4, VELBENO_Language.TPSeriesLineName4)
                                        rng = Nothing
                                    Catch ex As Exception
                                        rng = Nothing
                                    End Try
                                    '5
                                    Try
                                        nameChart = $"{typeName}_VL0_5"
                                        rng = nam.Item(nameChart).RefersToRange
                                        Me.SeriesDict.Add(5, VELBENO_Language.TPSeriesLineName5)
                                        rng = Nothing
                                    Catch ex As Exception
                                        rng = Nothing
                                    End Try
                                    '6
                                    Try
                                        nameChart = $"{typeName}_VL0_6"
                                        rng = nam.Item(nameChart).RefersToRange
                                        Me.SeriesDict.Add(6, VELBENO_Language.TPSeriesLineName6)
                                        rng = Nothing
                                    Catch ex As Exception
                                        rng = Nothing
                                    End Try

                                    If Me.SeriesDict.Count > 0 Then
                                        For Each kvp In Me.SeriesDict
                                            ' Duplicates across several selected step charts are
                                            ' filtered out as for line charts.
                                            If Not Me.CbxSeriesStep.Items.Contains(kvp.Value) Then
                                                Me.CbxSeriesStep.Items.Add(kvp.Value)
                                            End If
                                        Next

                                        'Sort results by the order of the series names
                                        Dim ordered As New List(Of String) From {
                                            VELBENO_Language.TPSeriesLineName1,
                                            VELBENO_Language.TPSeriesLineName2,
                                            VELBENO_Language.TPSeriesLineName3,
                                            VELBENO_Language.TPSeriesLineName4,
                                            VELBENO_Language.TPSeriesLineName5,
                                            VELBENO_Language.TPSeriesLineName6
                                        }

                                        Dim sortedList = New List(Of String)
                                        For Each item As String In CbxSeriesStep.Items
                                            sortedList.Add(item)
                                        Next
                                        ' Step entries get the same ordering by position in the
                                        ' line caption list.
                                        sortedList.Sort(Function(x, y) ordered.IndexOf(x).CompareTo(ordered.IndexOf(y)))

                                        CbxSeriesStep.Items.Clear()
                                        CbxSeriesStep.Items.AddRange(sortedList.ToArray())
                                    End If
                                    ' Set whenever a step chart is found, so its 30 pixel row is
                                    ' counted in the multi panel height.
                                    stepMultiHasValue = True
                                    PanelStep.Visible = True
                                ElseIf chartType = "VARIANCEAREAINPUT" Then
                                    ' The area input front/back pair is added once, however many
                                    ' such charts are selected. The combo box was already emptied
                                    ' at the top.
                                    If areaMultiHasInput = False Then
                                        PanelAreaVariance.Visible = True
                                        CbxSeriesArea.Items.Add(VELBENO_Language.TPSeriesAreaInputNameFront)
                                        CbxSeriesArea.Items.Add(VELBENO_Language.TPSeriesAreaInputNameBack)
                                        areaMultiHasInput = True
                                    End If
                                ElseIf chartType = "TORNADO" Then
                                    ' The tornado front/back pair is added once, guarded by its
                                    ' flag like the area pair.
                                    If torMultiHasInput = False Then
                                        PanelTornado.Visible = True
                                        CbxSeriesTornado.Items.Add(VELBENO_Language.TPSeriesTorNameFront)
                                        CbxSeriesTornado.Items.Add(VELBENO_Language.TPSeriesTorNameBack)
                                        torMultiHasInput = True
                                    End If
                                ElseIf chartType = "VARIANCEHORABS" Or chartType = "VARIANCEVERABS" Or chartType = "VARIANCEHORREL" Or chartType = "VARIANCEVERREL" Or chartType = "VARIANCEAREAZERO" Or chartType = "VARIANCEWATHOR" Or chartType = "VARIANCEWATVER" Then
                                    varianceMultiExists = True
                                End If
                            End If
                        Catch ex As Exception
                            ' Any failure while inspecting a chart shape, including the name
                            ' parsing, shows the unsupported message, and the check below then
                            ' ends the handler.
                            MsgBox(VELBENO_Language.MsgThisOnlyWorksWithVELBENOCharts, Information, VELBENO_Language.MsgBoxTITLE)
                            err = True
                        End Try
                        If err = True Then
                            Exit Sub
                        End If
                    Else
                        ' Reached for a non-chart shape. Exiting here stops the loop, and the
                        ' current obj is released by the outer Finally.
                        MsgBox(VELBENO_Language.MsgThereAreOtherObjectsThanVELBENO, Information, VELBENO_Language.MsgBoxTITLE)
                        Exit Sub
                    End If
                    ' The references for this shape are released at the end of every iteration
                    ' before the next shape is read.
                    VELBENO_COM.Release(obj)
                    VELBENO_COM.Release(sht)
                    VELBENO_COM.Release(shps)
                    VELBENO_COM.Release(cht)
                Next

                'Scale main-multi panel
                Dim totalMainMulti As Integer = 85
                ' Each chart type found adds 30 pixels to the base of 85. Example: column and line
                ' charts selected give 85 + 30 + 30 = 145, which then grows by 40 to 185.
                If colMultiHasFront = True Then
                    totalMainMulti += 30
                End If
                If barMultiHasFront = True Then
                    totalMainMulti += 30
                End If
                If lineMultiHasValue = True Then
                    totalMainMulti += 30
                End If
                If stepMultiHasValue = True Then
                    totalMainMulti += 30
                End If
                If areaMultiHasInput = True Then
                    totalMainMulti += 30
                End If
                If torMultiHasInput = True Then
                    totalMainMulti += 30
                End If

                ' The extra 40 pixels are added only when at least one type row was added. With no
                ' rows the panel stays at 85.
                If totalMainMulti > 85 Then
                    totalMainMulti += 40
                End If
                ' The width is kept and only the computed height is applied.
                PanelMainMulti.Size = New Size(PanelMainMulti.Width, totalMainMulti)

                'Hide the Highlighter/Marker controls, they're never there in multi-select
                PanelHighlight.Visible = False
                ' Each feature panel is hidden together with its TOP header panel, so no empty
                ' header remains in multi mode.
                PanelHighlightTOP.Visible = False
                PanelMarkers.Visible = False
                PanelMarkersTOP.Visible = False
                'Hide the Variance controls
                PanelVariance.Visible = False
                PanelVarianceTOP.Visible = False
                'Hide Outliers options, they're never there in multi-select
                PanelOutliers.Visible = False
                PanelOutliersTOP.Visible = False
                'Hide Waterfall options, they're never there in multi-select
                PanelWaterfall.Visible = False
                PanelWaterfallTOP.Visible = False
                'Stacked panels are never there in multi-select, formatting is always shown
                PanelStackedFormattingTOP.Visible = False
                PanelStackedLayerLabelsTOP.Visible = False
                PanelStackedLayerLabels.Visible = False
                PanelStackedTopLineTOP.Visible = False
                PanelStackedTopLine.Visible = False
                ' General formatting is the one options panel shown in multi mode.
                PanelFormattingTOP.Visible = True
                PanelFormatting.Visible = True
                'Make sure scenario formatting buttons are always visible in multi-mode
                PanelScenVar.Visible = False
                PanelScenScen.Visible = True
                'Scale the formatting panel, if there's a Variance chart selected then we need to make it bigger
                If varianceMultiExists Then
                    PanelFormatting.Size = New Size(InnerPanelWidth, 430)
                Else
                    PanelFormatting.Size = New Size(InnerPanelWidth, 225)
                End If
                'Last, scale almost everything under this panel
                PanelBack.Size = New Size(InnerPanelWidth, PanelMainMulti.Height + 20 + PanelFormatting.Height + PanelFormattingTOP.Height)

                'Populate everything
                PopulateEverything()

            Else
                'SINGLE SERIES MODE
                PanelMainMulti.Visible = False

                'Get current chart type
                Dim chartType As String = ""
                ' Unlike the multi path, the checks get Nothing instead of a specific chart.
                Dim countVar As Integer = ChartSeriesCheck(Nothing)
                chartType = ChartNameCheck(Nothing)
                ' These four types make the highlight buttons visible. This handler only ever sets
                ' them visible; it never hides them.
                If chartType = "LINE" Or chartType = "STEP" Or chartType = "VARIANCEAREAZERO" Or chartType = "VARIANCEAREAINPUT" Then
                    BtnHighlight.Visible = True
                    BtnHighlightMarker.Visible = True
                End If
                ' The single-series combo box is deselected and emptied before it is filled for
                ' the current chart type.
                CbxSeries.SelectedIndex = -1
                CbxSeries.SelectedIndex = -1
                CbxSeries.Items.Clear()
                ' Each chart type fills the combo box with its own series captions; unlisted types
                ' get one general entry.
                Select Case chartType
                    Case "TORNADO"
                        CbxSeries.Items.Add(VELBENO_Language.TPSeriesTorNameFront)
                        CbxSeries.Items.Add(VELBENO_Language.TPSeriesTorNameBack)
                    Case "FOOTVER", "FOOTHOR"
                        CbxSeries.Items.Add(VELBENO_Language.TPSeriesFootMainSeries)
                    Case "STACKEDHORSTD", "STACKEDVERSTD"
                        ' Example with countVar = 4: items are "1"+bottom caption, 2, 3, "4"+top
                        ' caption, with the middle layers added as plain integers. With countVar =
                        ' 1 only the bottom entry is added; with 0 the loop adds nothing.
                        For i = 1 To countVar
                            Dim bottomSeries As String = $"1{VELBENO_Language.TPSeriesStackNameBot}"
                            Dim topSeries As String = $"{countVar}{VELBENO_Language.TPSeriesStackNameTop}"
                            If i = 1 Then
                                CbxSeries.Items.Add(bottomSeries)
                            ElseIf i = countVar Then
                                CbxSeries.Items.Add(topSeries)
                            Else
                                CbxSeries.Items.Add(i)
                            End If
                        Next
                    ' A column chart with two series lists front and back; any other count lists
                    ' only front.
                    Case "COLUMN"
                        'If it's a column with 2 series...
                        If countVar = 2 Then
                            CbxSeries.Items.Add(VELBENO_Language.TPSeriesColNameFront)
                            CbxSeries.Items.Add(VELBENO_Language.TPSeriesColNameBack)
                        Else
                            'Column with 1 or more than 2 series...
                            CbxSeries.Items.Add(VELBENO_Language.TPSeriesColNameFront)
                        End If
                    Case "BAR"
                        ' Bar charts use the same two-series rule as column charts.
                        If countVar = 2 Then
                            CbxSeries.Items.Add(VELBENO_Language.TPSeriesBarNameFront)
                            CbxSeries.Items.Add(VELBENO_Language.TPSeriesBarNameBack)
                        Else
                            CbxSeries.Items.Add(VELBENO_Language.TPSeriesBarNameFront)
                        End If
                    Case "LINE", "STEP"
                        ' The single path reads the workbook's active chart. If there is none,
                        ' cht.Shapes throws and the error is logged by the outer catch.
                        wb = app.ActiveWorkbook
                        nam = wb.Names
                        cht = app.ActiveChart
                        shps = cht.Shapes
                        sht = shps.Item(1)

                        'Check what objects to add
                        Dim chartName As String = sht.Name
                        ' The name is parsed as in the multi path: the text before '#' with
                        ' PrefixCht replaced by Prefix.
                        Dim charts As Integer = sht.Name.IndexOf("#")
                        Dim chartNum As String = sht.Name.Substring(charts + 1, 1)
                        Dim typeName As String = Replace(sht.Name.Substring(0, charts), VELBENO_Language.PrefixCht, VELBENO_Language.Prefix, 1, -1, CompareMethod.Binary)
                        Dim nameChart As String = ""
                        Me.SeriesDict = New Dictionary(Of Integer, String)
                        '1
                        nameChart = $"{typeName}_VL0_1"
                        ' Series 1 is always listed; series 2 to 6 depend on the name probes
                        ' below.
                        Me.SeriesDict.Add(1, VELBENO_Language.TPSeriesLineName1)
                        '2
                        Try
                            nameChart = $"{typeName}_VL0_2"
                            ' A missing name or a name without a range throws, and that series is
                            ' skipped.
                            rng = nam.Item(nameChart).RefersToRange
                            Me.SeriesDict.Add(2, VELBENO_Language.TPSeriesLineName2)
                            rng = Nothing
                        Catch ex As Exception
                            rng = Nothing
                        End Try
                        '3
                        Try
                            nameChart = $"{typeName}_VL0_3"
                            rng = nam.Item(nameChart).RefersToRange
                            Me.SeriesDict.Add(3, VELBENO_Language.TPSeriesLineName3)
                            rng = Nothing
                        Catch ex As Exception
                            rng = Nothing
                        End Try
                        '4
                        Try
                            nameChart = $"{typeName}_VL0_4"
                            rng = nam.Item(nameChart).RefersToRange
                            Me.SeriesDict.Add(4, VELBENO_Language.TPSeriesLineName4)
                            rng = Nothing
                        Catch ex As Exception
                            rng = Nothing
                        End Try
                        '5
                        Try
                            nameChart = $"{typeName}_VL0_5"
                            rng = nam.Item(nameChart).RefersToRange
                            Me.SeriesDict.Add(5, VELBENO_Language.TPSeriesLineName5)
                            rng = Nothing
                        Catch ex As Exception
                            rng = Nothing
                        End Try
                        '6
                        Try
                            nameChart = $"{typeName}_VL0_6"
                            rng = nam.Item(nameChart).RefersToRange
                            Me.SeriesDict.Add(6, VELBENO_Language.TPSeriesLineName6)
                            rng = Nothing
                        Catch ex As Exception
                            rng = Nothing
                        End Try

                        ' The combo box was just cleared, so no duplicate check is needed. Items
                        ' follow the dictionary's enumeration, and its keys were inserted in
                        ' ascending order 1 to 6.
                        If Me.SeriesDict.Count > 0 Then
                            For Each kvp In Me.SeriesDict
                                Me.CbxSeries.Items.Add(kvp.Value)
                            Next
                        End If
                    ' The variance area input chart lists its front and back series.
                    Case "VARIANCEAREAINPUT"
                        CbxSeries.Items.Add(VELBENO_Language.TPSeriesAreaInputNameFront)
                        CbxSeries.Items.Add(VELBENO_Language.TPSeriesAreaInputNameBack)
                    ' Any type not matched above gets one general series entry.
                    Case Else
                        CbxSeries.Items.Add(VELBENO_Language.TPSeriesGeneral)
                End Select
                ' Selects the first entry. If the combo box is empty (a stacked chart with a
                ' series count below 1), this assignment throws and the outer catch logs the
                ' error.
                CbxSeries.SelectedIndex = 0
                'Never show highlights move
                PanelMarkers.Visible = False
                ' Single mode starts with markers, variance, outliers, waterfall and every stacked
                ' panel hidden; the type switch below shows the ones it needs.
                PanelMarkersTOP.Visible = False
                'Hide variance options, these are by default visible
                PanelVariance.Visible = False
                PanelVarianceTOP.Visible = False
                'Hide Outliers options, these are by default visible
                PanelOutliers.Visible = False
                PanelOutliersTOP.Visible = False
                'Hide Waterfall options, these are by default visible
                PanelWaterfall.Visible = False
                PanelWaterfallTOP.Visible = False
                'Hide Layer labels by default
                PanelStackedFormattingTOP.Visible = False
                PanelStackedFormatting.Visible = False
                PanelStackedLayerLabelsTOP.Visible = False
                PanelStackedLayerLabels.Visible = False
                PanelStackedTopLineTOP.Visible = False
                PanelStackedTopLine.Visible = False
                'Formating visible UNLESS changed later
                PanelFormattingTOP.Visible = True
                PanelFormatting.Visible = True
                ' The formatting height is reset to 225 on each show; variance cases raise it to
                ' 430 below.
                PanelFormatting.Size = New Size(InnerPanelWidth, 225)
                'Change of visibility for the scenarios buttons
                PanelScenVar.Visible = True
                PanelScenScen.Visible = True
                'Showing all rows
                PanelHighlightTOP.Visible = True
                PanelHighlight.Visible = True
                ' baseMove is the fixed top part of the layout: the main panel, the highlight
                ' panel with its header, and 20 pixels of spacing. Each case adds its visible
                ' panels to it.
                Dim baseMove As Integer = PanelMain.Height + PanelHighlight.Height + PanelHighlightTOP.Height + 20

                'Start moving
                Select Case chartType
                    ' Plain types show only general formatting and hide the variance scenario
                    ' buttons.
                    Case "COLUMN", "FOOTHOR", "BAR", "FOOTVER", "TORNADO"
                        Call ButtonOFF()
                        PanelBack.Size = New Size(InnerPanelWidth, baseMove + PanelFormatting.Height + PanelFormattingTOP.Height)
                        PanelScenVar.Visible = False
                    Case "STACKEDHORSTD", "STACKEDVERSTD"
                        Call ButtonOFF()
                        ' heightList holds the extra height of the optional stacked panels and is
                        ' added to PanelBack below.
                        Dim heightList As Double = 0.0
                        PanelFormatting.Visible = False
                        PanelFormattingTOP.Visible = False
                        PanelStackedFormatting.Visible = True
                        PanelStackedFormattingTOP.Visible = True
                        'Check if the stack has total lines or not (designated by a cbx selection). To list objects we need possible additional offset down
                        If StackedChartTypeCheck() = "STO" Then
                            PanelStackedTopLineTOP.Visible = True
                            PanelStackedTopLine.Visible = True
                            heightList += PanelStackedTopLineTOP.Height + PanelStackedTopLine.Height
                        End If
                        ' The layer-labels panel is set to 300x130 before its height is read, so
                        ' the sum below uses that fixed height.
                        PanelStackedLayerLabels.Size = New Size(300, 130)
                        Dim showLayerlist As Boolean = StackedChartLayerLabelsCheck()
                        If showLayerlist = True Then
                            PanelStackedLayerLabelsTOP.Visible = True
                            PanelStackedLayerLabels.Visible = True
                            heightList += PanelStackedLayerLabelsTOP.Height + PanelStackedLayerLabels.Height
                            ' Horizontal stacks use the left/right sub-panel and vertical stacks
                            ' the up/down one; only the one shown is added to the height.
                            If chartType = "STACKEDHORSTD" Then
                                PanelStackedLayerLabelsLeftRight.Visible = True
                                PanelStackedLayerLabelsUpDown.Visible = False
                                heightList += PanelStackedLayerLabelsLeftRight.Height
                            Else
                                PanelStackedLayerLabelsLeftRight.Visible = False
                                PanelStackedLayerLabelsUpDown.Visible = True
                                heightList += PanelStackedLayerLabelsUpDown.Height
                            End If
                        Else
                            PanelStackedLayerLabelsTOP.Visible = False
                            PanelStackedLayerLabels.Visible = False
                            PanelStackedLayerLabelsLeftRight.Visible = False
                            PanelStackedLayerLabelsUpDown.Visible = False
                        End If
                        PanelScenVar.Visible = False
                        ' CInt turns the Double total back into the integer height that Size
                        ' needs.
                        PanelBack.Size = New Size(InnerPanelWidth, CInt(baseMove + PanelStackedFormatting.Height + PanelStackedFormattingTOP.Height + heightList))
                    ' Line and step charts add the markers panel and use the ButtonON button
                    ' state.
                    Case "LINE", "STEP"
                        Call ButtonON()
                        PanelMarkers.Visible = True
                        PanelMarkersTOP.Visible = True
                        PanelBack.Size = New Size(InnerPanelWidth, baseMove + PanelFormatting.Height + PanelFormattingTOP.Height + PanelMarkers.Height + PanelMarkersTOP.Height)
                        PanelScenVar.Visible = False
                    ' Plain waterfalls show the waterfall panel and the variance panel, and keep
                    ' both scenario button groups visible.
                    Case "WATERFALLHOR", "WATERFALLVER"
                        Call ButtonOFF()
                        'We're showing waterfall panel
                        PanelWaterfall.Visible = True
                        PanelWaterfallTOP.Visible = True
                        'We are also showing the "aggregate" tickboxes
                        PanelVariance.Visible = True
                        PanelVarianceTOP.Visible = True
                        PanelBack.Size = New Size(InnerPanelWidth, baseMove + PanelFormatting.Height + PanelFormattingTOP.Height + PanelVariance.Height + PanelVarianceTOP.Height + PanelWaterfall.Height + PanelWaterfallTOP.Height)
                    ' Variance waterfalls use the tall formatting panel and hide the scenario
                    ' group.
                    Case "VARIANCEWATHOR", "VARIANCEWATVER"
                        Call ButtonOFF()
                        PanelWaterfall.Visible = True
                        PanelWaterfallTOP.Visible = True
                        PanelVariance.Visible = True
                        PanelVarianceTOP.Visible = True
                        PanelFormatting.Size = New Size(InnerPanelWidth, 430)
                        PanelBack.Size = New Size(InnerPanelWidth, baseMove + PanelFormatting.Height + PanelFormattingTOP.Height + PanelVariance.Height + PanelVarianceTOP.Height + PanelWaterfall.Height + PanelWaterfallTOP.Height)
                        PanelScenScen.Visible = False
                    ' Absolute variance charts show the variance panel with the tall formatting
                    ' panel.
                    Case "VARIANCEHORABS", "VARIANCEVERABS"
                        Call ButtonOFF()
                        PanelVariance.Visible = True
                        PanelVarianceTOP.Visible = True
                        PanelFormatting.Size = New Size(InnerPanelWidth, 430)
                        PanelBack.Size = New Size(InnerPanelWidth, baseMove + PanelFormatting.Height + PanelFormattingTOP.Height + PanelVariance.Height + PanelVarianceTOP.Height)
                        PanelScenScen.Visible = False
                    ' The zero-based variance area chart adds markers to the variance panel and
                    ' uses the ButtonON state.
                    Case "VARIANCEAREAZERO"
                        Call ButtonON()
                        PanelVariance.Visible = True
                        PanelVarianceTOP.Visible = True
                        PanelMarkers.Visible = True
                        PanelMarkersTOP.Visible = True
                        PanelFormatting.Size = New Size(InnerPanelWidth, 430)
                        PanelBack.Size = New Size(InnerPanelWidth, baseMove + PanelFormatting.Height + PanelFormattingTOP.Height + PanelVariance.Height + PanelVarianceTOP.Height + PanelMarkers.Height + PanelMarkersTOP.Height)
                        PanelScenScen.Visible = False
                    ' Relative variance charts also show the outliers panel.
                    Case "VARIANCEHORREL", "VARIANCEVERREL"
                        Call ButtonOFF()
                        PanelVariance.Visible = True
                        PanelVarianceTOP.Visible = True
                        PanelOutliers.Visible = True
                        PanelOutliersTOP.Visible = True
                        PanelFormatting.Size = New Size(InnerPanelWidth, 430)
                        PanelBack.Size = New Size(InnerPanelWidth, baseMove + PanelFormatting.Height + PanelFormattingTOP.Height + PanelVariance.Height + PanelVarianceTOP.Height + PanelOutliers.Height + PanelOutliersTOP.Height)
                        PanelScenScen.Visible = False
                    ' The input variance area chart keeps the 225 formatting height, unlike the
                    ' other variance types. Types matched by no case leave PanelBack at its
                    ' previous size.
                    Case "VARIANCEAREAINPUT"
                        Call ButtonON()
                        PanelVariance.Visible = True
                        PanelVarianceTOP.Visible = True
                        PanelMarkers.Visible = True
                        PanelMarkersTOP.Visible = True
                        PanelBack.Size = New Size(InnerPanelWidth, baseMove + PanelFormatting.Height + PanelFormattingTOP.Height + PanelVariance.Height + PanelVarianceTOP.Height + PanelMarkers.Height + PanelMarkersTOP.Height)
                        PanelScenScen.Visible = False
                End Select

            End If

            ' Normal exit. The Finally block still runs after it.
            Exit Sub

        Catch ex As Exception
            ' Errors are logged and not rethrown, so the pane stays with whatever layout was
            ' applied before the failure.
            Log.Error(ex, "Erorr in BeforeTaskPaneShow event in chart formatting TP")

        Finally
            ' Releases the last reference held in each local, whichever path led here.
            VELBENO_COM.Release(wb)
            VELBENO_COM.Release(nam)
            VELBENO_COM.Release(cht)
            VELBENO_COM.Release(shps)
            VELBENO_COM.Release(sht)
            VELBENO_COM.Release(rng)
            VELBENO_COM.Release(obj)
            VELBENO_COM.Release(shpr)
        End Try
    End Sub
End Class
