Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Windows.Forms

''' <summary>
''' Chart jobs on engines that exist, each from its ribbon or context-menu control or pane button, on charts built by
''' the add-in's own builders, with the add-in connected to a stand-in Excel as OfficeHost
''' connects it and the licence lifted by the test. Sheet: categories A2:A4, numbers B2:B4
''' (10, 20, 30) and C2:C4 (100, 200, 300).
''' </summary>
Public Class ChartJobsTests

    Private Const ResetId As String = "adxRibbonButton_cbf9969d5cb44a64b5f7f0421a2d6a6e"
    Private Const UnifyId As String = "adxRibbonButton_6415c559dcd74997a3ac254f0029e5e4"
    Private Const Relative1Id As String = "adxRibbonButton_bbbbd168f784462ea79554fbabc1f0ef"
    Private Const Fixed1Id As String = "adxRibbonButton_8858aac072fc4305a6ab604eda425828"
    Private Const RemoveGroupId As String = "adxRibbonButton_1d5747e0d5d24267907a569dc0042c79"
    Private Const AllGroupsId As String = "adxRibbonButton_808726f197c1420f85bc7781062dbb39"
    Private Const AutoScaleId As String = "adxRibbonCheckBox_cf18b93033cc4c8e883bd12117fa9dca"
    Private Const ContextRelative1Id As String = "adxRibbonButton_948433903efd4c0abb7b154f5f2dd97a"
    Private Const CopyToRangeId As String = "adxRibbonButton_8c1ea25191e344489e44b349689d3c31"
    Private Const CheckSizeId As String = "adxRibbonButton_92237c837e2742febb28b0db0873547b"
    Private Const ResizeDefaultId As String = "adxRibbonButton_f1169263011243cd8c455a48a62aa89f"
    Private Const SelectAllId As String = "adxRibbonButton_4ca1b8f091a849cc83025a44ec67e90a"
    Private Const SelectGroupOfChartId As String = "adxRibbonButton_9dc3fcc6b51c4a409da5c944db921bad"
    Private Const SelectR1Id As String = "adxRibbonButton_794edc6a3b1a4b9ebbd36c34ed6a19ab"
    Private Const ContextScaleMenuId As String = "adxRibbonMenu_7a194f606eff41bf948bf8d402fa76b8"
    Private Const ContextMainMenuId As String = "adxRibbonMenu_0596303eea0a4afeb1b550a62c0d339f"
    Private Const ContextUnifyId As String = "adxRibbonButton_4dc09c72f9e440959cae47452e2f8ef2"
    Private Const ContextSizeCheckId As String = "adxRibbonButton_0bf02566743b4aa0a540c8f9429bfd32"
    Private Const ContextResetId As String = "adxRibbonButton_7a6cdc9bc7ae4bb79a1c209d5dfb8fce"
    Private Const ExportPdfId As String = "adxRibbonButton_67ef29211b6a4e72b586a6fed5318f24"
    Private Const ExportJpgId As String = "adxRibbonButton_eabf90af62424353ba7c6cb307267a82"
    Private Const CommentId As String = "adxRibbonButton_3bdae256536946d5bfabe22287aad104"
    Private Const AlignTopId As String = "adxRibbonButton_4bed1816b95f4c4ebad1e9974669c508"
    Private Const SourceId As String = "adxRibbonButton_4051fe907caf4e57b13f021d857fd5b0"
    Private Const FormatId As String = "adxRibbonButton_b170c72039ce4292989c8fe33244d392"
    Private Const LabelsId As String = "adxRibbonButton_66a048def384463791d4470d3684d4ac"

    <Fact>
    Public Sub ScaleGroupsRelativeFixedAndRemove()
        Using t As New JobsTest()
            Dim small = t.ColumnChart("E6", "B2:B4"), big = t.ColumnChart("M6", "C2:C4")
            ' No chart selected: the message, and no chart gets a group.
            t.Sheet.Range("A1").Select()
            t.Click(Relative1Id)
            Assert.NotEmpty(t.Dialogs)
            Assert.Equal("", Marker(small).AlternativeText)

            ' Both in R1, then "unify all groups": one unit spans as many
            ' points on each chart, so with equal plot heights both share one maximum, which
            ' covers the bigger chart's data.
            For Each c In {small, big}
                c.ChartArea.Select()
                t.Click(Relative1Id)
            Next
            Assert.Equal("R1", Marker(small).AlternativeText)
            t.Click(AllGroupsId)
            Assert.Equal(Max(big), Max(small))
            Assert.True(Max(small) >= 300, "max " & Max(small))
            ' Half as high, its plot area shrinking with it: the same points per unit give a smaller span.
            CType(small.Parent, Excel.ChartObject).Height /= 2
            t.Click(AllGroupsId)
            Assert.True(Max(small) < Max(big), "max " & Max(small))

            ' Fixed group 1 from the context menu and the ribbon: one shared range.
            small.ChartArea.Select()
            t.Click(ContextRelative1Id)
            big.ChartArea.Select()
            t.Click(Fixed1Id)
            small.ChartArea.Select()
            t.Click(Fixed1Id)
            t.Click(AllGroupsId)
            Assert.Equal("F1", Marker(big).AlternativeText)
            Assert.Equal(Max(big), Max(small))
            Assert.Equal(0.0, Axis(small).MinimumScale)

            ' The group goes; the scale is automatic again.
            small.ChartArea.Select()
            t.Click(RemoveGroupId)
            Assert.Equal("", Marker(small).AlternativeText)
            small.ChartArea.Select()
            t.Click(ResetId)
            Assert.True(Axis(small).MaximumScaleIsAuto)
            Assert.True(Max(small) < 100, "max " & Max(small))
        End Using
    End Sub

    <Fact>
    Public Sub UnifySelectedChartsThenReset()
        Using t As New JobsTest()
            Dim small = t.ColumnChart("E6", "B2:B4"), big = t.ColumnChart("M6", "C2:C4")
            ' One chart is no selection of charts to unify: message, scale unchanged.
            small.ChartArea.Select()
            t.Click(UnifyId)
            Assert.NotEmpty(t.Dialogs)
            Assert.True(Axis(small).MaximumScaleIsAuto)

            ' Changed to 100..1000 and reset, the scales are automatic again: unified from 0.
            Const ScaleChangeId As String = "adxRibbonButton_5bf8b26755a74670b0767f577de3adff"
            t.SelectCharts(small, big)
            t.Click(ScaleChangeId, "FrmScaleChange", Sub(f)
                                                          t.Find(f, "TxtMin").Text = "100"
                                                          t.Find(f, "TxtMax").Text = "1000"
                                                          CType(t.Find(f, "BtnChange"), Button).PerformClick()
                                                      End Sub)
            Assert.Equal(100.0, Axis(small).MinimumScale)
            t.SelectCharts(small, big)
            t.Click(ContextResetId)
            t.SelectCharts(small, big)
            t.Dialogs.Clear()
            t.Click(UnifyId)
            Assert.Empty(t.Dialogs)
            Assert.False(Axis(small).MaximumScaleIsAuto)
            Assert.Equal(Max(big), Max(small))
            Assert.True(Max(small) >= 300)
            Assert.Equal(0.0, Axis(small).MinimumScale)

            t.SelectCharts(small, big)
            t.Click(ContextResetId)
            Assert.True(Axis(small).MaximumScaleIsAuto)
            Assert.True(Axis(big).MaximumScaleIsAuto)
        End Using
    End Sub

    <Fact>
    Public Sub AutoScaleOnRecalculationAtMostOnceASecond()
        Using t As New JobsTest()
            Dim small = t.ColumnChart("E6", "B2:B4"), big = t.ColumnChart("M6", "C2:C4")
            For Each c In {small, big}
                c.ChartArea.Select()
                t.Click(Fixed1Id)
            Next
            AddHandler t.App.SheetCalculate, Sub(sh) t.Events.RaiseSheetCalculate(sh)
            Try
                ' Declined: the box goes off again and the setting stays off.
                t.Answer = "No"
                t.Click(AutoScaleId, pressed:=True)
                Assert.False(CBool(AddinSettings("ChartsAutoScaleBoolean")))
                Assert.False(CType(t.Control(AutoScaleId), ObroVik.MSO.ADXRibbonCheckBox).Pressed)
                ' Turned on after the user confirms.
                t.Answer = "Yes"
                t.Click(AutoScaleId, pressed:=True)
                Assert.True(CBool(AddinSettings("ChartsAutoScaleBoolean")))
                Threading.Thread.Sleep(1100)
                t.Sheet.Range("C3").Value = 500
                t.App.Calculate()
                Assert.Equal(Max(big), Max(small))
                Assert.True(Max(small) >= 500, "max " & Max(small))
                ' Within the second: no new scaling.
                Dim before = Max(small)
                t.Sheet.Range("C3").Value = 900
                t.App.Calculate()
                Assert.Equal(before, Max(small))
                Threading.Thread.Sleep(1100)
                t.Sheet.Range("C4").Value = 310
                t.App.Calculate()
                Assert.True(Max(small) >= 900, "max " & Max(small))
            Finally
                t.Click(AutoScaleId, pressed:=False)
            End Try
            Assert.False(CBool(AddinSettings("ChartsAutoScaleBoolean")))
        End Using
    End Sub

    <Fact>
    Public Sub SizeAndSelection()
        Using t As New JobsTest()
            Dim small = t.ColumnChart("E6", "B2:B4"), big = t.ColumnChart("M6", "C2:C4")
            Dim smallObj As Excel.ChartObject = small.Parent
            ' The chart covers the range the user picks.
            small.ChartArea.Select()
            t.App.InputBoxHandler = Function(prompt, title, dflt, type) t.Sheet.Range("B10:D14")
            t.Click(CopyToRangeId)
            Dim target = t.Sheet.Range("B10:D14")
            Assert.Equal(CDbl(target.Left), smallObj.Left, 2)
            Assert.Equal(CDbl(target.Top), smallObj.Top, 2)
            Assert.Equal(CDbl(target.Width), smallObj.Width, 2)
            Assert.Equal(CDbl(target.Height), smallObj.Height, 2)
            ' The size is shown.
            small.ChartArea.Select()
            t.Click(CheckSizeId)
            Assert.Contains(t.Dialogs, Function(d) d.Contains(CStr(smallObj.Width)))
            ' Back to the style's size.
            small.ChartArea.Select()
            t.Click(ResizeDefaultId)
            Assert.NotEqual(CDbl(target.Width), smallObj.Width, 2)
            Assert.Equal(VELBENO_Language.ChtHeight, smallObj.Height)
            ' Both charts at once: the same default size for the same number of categories.
            Dim bigObj As Excel.ChartObject = big.Parent
            bigObj.Width = 400
            t.SelectCharts(small, big)
            t.Click(ResizeDefaultId)
            Assert.Equal(smallObj.Width, bigObj.Width, 2)

            ' Select all add-in charts; those of the selected chart's group; those of R1.
            t.Sheet.Range("A1").Select()
            t.Click(SelectAllId)
            Assert.Equal(2, SelectedCount(t))
            big.ChartArea.Select()
            t.Click(Relative1Id)
            big.ChartArea.Select()
            t.Click(SelectGroupOfChartId)
            Assert.Equal(CType(big.Parent, Excel.ChartObject).Name, CStr(t.App.Selection.Name))
            t.Sheet.Range("A1").Select()
            t.Click(SelectR1Id)
            Assert.Equal(CType(big.Parent, Excel.ChartObject).Name, CStr(t.App.Selection.Name))
        End Using
    End Sub

    <Fact>
    Public Sub ContextMenuItemsBySelection()
        Using t As New JobsTest()
            Dim small = t.ColumnChart("E6", "B2:B4"), big = t.ColumnChart("M6", "C2:C4")
            small.ChartArea.Select()
            t.ShowContextMenu()
            Assert.True(t.Control(ContextScaleMenuId).Visible)
            Assert.False(t.Control(ContextUnifyId).Visible)
            Assert.True(t.Control(ContextSizeCheckId).Visible)
            Assert.Equal(VELBENO_Language.ShortcutDisabledText, CType(t.Control(ContextResetId), ObroVik.MSO.ADXRibbonButton).ScreenTip)
            ' The scale-group buttons' screen tip is their shortcut too: the description goes to the super tip.
            Assert.Equal(VELBENO_Language.ShortcutDisabledText, CType(t.Control(ContextRelative1Id), ObroVik.MSO.ADXRibbonButton).ScreenTip)
            ' With the reset shortcut (132) set and on, its tip names the keys.
            Dim oldKeys = AddinSettings("AdxShortcut132"), oldOn = AddinSettings("AdxShortcutEnabled132")
            Try
                AddinSettings("AdxShortcut132") = "Ctrl+Shift+R" : AddinSettings("AdxShortcutEnabled132") = True
                t.ShowContextMenu()
                Assert.Equal(VELBENO_Language.ShortcutText & "Ctrl+Shift+R", CType(t.Control(ContextResetId), ObroVik.MSO.ADXRibbonButton).ScreenTip)
            Finally
                AddinSettings("AdxShortcut132") = oldKeys : AddinSettings("AdxShortcutEnabled132") = oldOn
            End Try

            t.SelectCharts(small, big)
            t.ShowContextMenu()
            Assert.True(t.Control(ContextUnifyId).Visible, "unify " & TypeName(t.App.Selection) & VELBENO_Language.isCheckSelectionTrue)
            Assert.False(t.Control(ContextSizeCheckId).Visible, "size check")

            ' A cell: no chart items.
            t.Sheet.Range("A1").Select()
            t.ShowContextMenu()
            Assert.False(t.Control(ContextMainMenuId).Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ExportsToTheChosenFileAndCommentsAlignTop()
        Using t As New JobsTest()
            Dim chart = t.ColumnChart("E6", "B2:B4")
            Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "hjobs-" & Guid.NewGuid().ToString("N"))
            IO.Directory.CreateDirectory(dir)
            Try
                ' Cancel: nothing written.
                t.App.SaveAsFilenameHandler = Function(init, filter, title) False
                chart.ChartArea.Select()
                t.Click(ExportPdfId)
                Assert.Empty(IO.Directory.GetFiles(dir))
                ' PDF of the chart, then of a range; JPG of the chart.
                t.App.SaveAsFilenameHandler = Function(init, filter, title) IO.Path.Combine(dir, "chart.pdf")
                chart.ChartArea.Select()
                t.Click(ExportPdfId)
                Assert.Equal("%PDF", IO.File.ReadAllText(IO.Path.Combine(dir, "chart.pdf")).Substring(0, 4))
                t.App.SaveAsFilenameHandler = Function(init, filter, title) IO.Path.Combine(dir, "cells.pdf")
                t.Sheet.Range("A2:B4").Select()
                t.Click(ExportPdfId)
                Assert.True(IO.File.Exists(IO.Path.Combine(dir, "cells.pdf")))
                t.App.SaveAsFilenameHandler = Function(init, filter, title) IO.Path.Combine(dir, "chart")
                chart.ChartArea.Select()
                t.Click(ExportJpgId)
                Using img = Drawing.Image.FromFile(IO.Path.Combine(dir, "chart.jpg"))
                    Assert.Equal(Drawing.Imaging.ImageFormat.Jpeg.Guid, img.RawFormat.Guid)
                End Using
            Finally
                IO.Directory.Delete(dir, True)
            End Try

            ' Comments line up at the top of the highest one.
            t.Sheet.Range("D3").Select()
            t.Click(CommentId)
            t.Sheet.Range("G9").Select()
            t.Click(CommentId)
            Dim first = t.Sheet.Shapes.Item("VELBENO_COM_COM_1"), second = t.Sheet.Shapes.Item("VELBENO_COM_COM_2")
            Assert.NotEqual(first.Top, second.Top)
            t.Click(AlignTopId)
            Assert.Equal(first.Top, second.Top)
        End Using
    End Sub

    <Fact>
    Public Sub FormattingPaneScenarioVarianceAndLayers()
        Using t As New JobsTest()
            ' Scenario and Good/Bad on a column chart (type COLUMN): scenario 2 on the second column, "good" on the third.
            Dim column = t.ColumnChart("E6", "B2:B4")
            t.Pane(column, FormatId, "TaskPaneChartGeneral",
                   Sub(pane)
                       CType(t.Find(pane, "CbxSeries"), ComboBox).SelectedIndex = 0
                       CType(t.Find(pane, "CbxPoint"), ComboBox).SelectedIndex = 2
                       CType(t.Find(pane, "BtnScenario2"), Button).PerformClick()
                       CType(t.Find(pane, "CbxPoint"), ComboBox).SelectedIndex = 3
                       CType(t.Find(pane, "BtnGood"), Button).PerformClick()
                   End Sub)
            Dim color2 = CType(AddinSettings("StyleActiveColumnFillColor2"), Drawing.Color), color1 = CType(AddinSettings("StyleActiveColumnFillColor1"), Drawing.Color)
            Assert.Equal(CDbl(color2.R), CDbl(t.NamedRange(column, "_DATA_FRONT_HIGHLIGHT_R").Cells(2, 1).Value))
            Assert.Equal(CDbl(color1.G), CDbl(t.NamedRange(column, "_DATA_FRONT_HIGHLIGHT_G").Cells(3, 1).Value))
            Dim front As Excel.Series = column.SeriesCollection.Item(t.SeriesIndex(column, "_DATA_FRONT"))
            If CInt(AddinSettings("StyleActiveColumnFillPattern2")) = 0 Then
                Assert.Equal(Drawing.ColorTranslator.ToOle(color2), CType(front.Points(2), Excel.Point).Format.Fill.ForeColor.RGB)
            End If

            ' Good/Bad on an absolute variance chart: "bad", then "good" on the second point (300 - 200 > 0, so
            ' the Positive series draws it); the point and its _DATA_POSITIVE_HIGHLIGHT cells take each colour.
            Dim variance = t.Build(Sub() VELBENO_Charts.VarianceHorizontalAbsolute(t.Addr("E30"), t.Addr("C2:C4"), 0, "", "", "", "", t.Addr("B2:B4"), "", "", "",
                                                                                  0, 0, 0, 1, 0, 0, 0, t.Addr("A2:A4"), "", "", "", False, "", "", "", "", False, False, False))
            Dim positive As Excel.Series = variance.SeriesCollection.Item(t.SeriesIndex(variance, "_DATA_POSITIVE"))
            Dim cellsR As New List(Of Double), fills As New List(Of Integer)
            t.Pane(variance, FormatId, "TaskPaneChartGeneral",
                   Sub(pane)
                       CType(t.Find(pane, "CbxSeries"), ComboBox).SelectedIndex = 0
                       CType(t.Find(pane, "CbxPoint"), ComboBox).SelectedIndex = 2
                       For Each name In {"BtnBad", "BtnGood"}
                           CType(t.Find(pane, name), Button).PerformClick()
                           cellsR.Add(CDbl(t.NamedRange(variance, "_DATA_POSITIVE_HIGHLIGHT_R").Cells(2, 1).Value))
                           fills.Add(CType(positive.Points(2), Excel.Point).Format.Fill.ForeColor.RGB)
                       Next
                   End Sub)
            Dim bad = CType(AddinSettings("StyleActiveVarAbsNeg"), Drawing.Color), good = CType(AddinSettings("StyleActiveVarAbsPos"), Drawing.Color)
            Assert.Equal({CDbl(bad.R), CDbl(good.R)}, cellsR)
            If CInt(AddinSettings("StyleActiveVarAbsScenario1Pattern")) = 0 Then
                Assert.Equal({Drawing.ColorTranslator.ToOle(bad), Drawing.ColorTranslator.ToOle(good)}, fills)
            End If

            ' Stacked columns: layer labels after the last stack, the top line hidden.
            ' Layer k's ranges are slots 4(k-1) to 4(k-1)+3, as the stacked wizard passes them.
            Dim layers = Enumerable.Repeat("", 24).ToArray(), formats(23) As Integer
            layers(0) = t.Addr("B2:B4") : layers(4) = t.Addr("C2:C4") : formats(4) = 1
            t.Sheet.Range("D2").Value = "Plan" : t.Sheet.Range("D3").Value = "Fact"
            Dim labels = {t.Addr("D2"), t.Addr("D3"), "", "", "", ""}
            Dim stacked = t.Build(Sub() VELBENO_Charts.StackedHorizontal(t.Addr("M30"), layers, formats, labels, t.Addr("A2:A4"), "", "", "",
                                                                        True, False, True, True, True, True, True, False, "", "", New String() {}, False, False, False))
            ' The drawn cells follow: hidden layer labels and top line are #N/A, the marker moves to
            ' the last stack, its label (the stack's total) goes.
            Dim hiddenLabels As String = ""
            t.Pane(stacked, FormatId, "TaskPaneChartGeneral",
                   Sub(pane)
                       CType(t.Find(pane, "BtnLayerLabelHide"), Button).PerformClick()
                       hiddenLabels = CStr(t.NamedRange(stacked, "_LAYLAB_POS").Cells(1, 1).Text)
                       For Each name In {"BtnLayerLabelShow", "BtnLayerLabelRight", "BtnTopLineHide", "BtnTopLineLabelHide", "BtnTopLineMarkerLeftHide", "BtnTopLineMarkerRightShow"}
                           CType(t.Find(pane, name), Button).PerformClick()
                       Next
                   End Sub)
            Assert.Equal("#N/A", hiddenLabels)
            Assert.Equal(2.0, CDbl(t.NamedRange(stacked, "_LAYLAB_SWITCH").Value))
            Assert.Equal(3.0, CDbl(t.NamedRange(stacked, "_LAYLAB_X").Cells(1, 1).Value))
            Assert.NotEqual("#N/A", CStr(t.NamedRange(stacked, "_LAYLAB_POS").Cells(1, 1).Text))
            Assert.Equal(0.0, CDbl(t.NamedRange(stacked, "_TOP100LINESWITCH").Value))
            Assert.Equal("#N/A", CStr(t.NamedRange(stacked, "_TOP100LINE_Y").Cells(1, 1).Text))
            Assert.Equal("#N/A", CStr(t.NamedRange(stacked, "_TOP100MARK_Y").Cells(1, 1).Text))
            Assert.Equal(1.0, CDbl(t.NamedRange(stacked, "_TOP100MARK_Y").Cells(2, 1).Value))
            Assert.Equal("", CStr(t.NamedRange(stacked, "_TOP100MARK_LAB").Cells(2, 1).Text))

            ' Then two charts at once: the plain formatting panel again, none of the stacked ones.
            t.SelectCharts(column, variance)
            t.Pane(Nothing, FormatId, "TaskPaneChartGeneral",
                   Sub(pane)
                       Assert.True(t.Find(pane, "PanelFormatting").Visible)
                       Assert.False(t.Find(pane, "PanelStackedLayerLabels").Visible)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub FormattingPaneOutliersAndCumulative()
        Using t As New JobsTest()
            ' Outliers on a relative variance chart: positive outliers cut at 10 % on point 2.
            Dim variance = t.Build(Sub() VELBENO_Charts.VarianceHorizontalRelative(t.Addr("M6"), t.Addr("C2:C4"), 0, "", "", "", "", t.Addr("B2:B4"), "", "", "",
                                                                                  0, 0, 0, 1, 0, 0, 0, t.Addr("A2:A4"), "", "", "", False, "", "", "", "", False, False, False))
            t.Pane(variance, FormatId, "TaskPaneChartGeneral",
                   Sub(pane)
                       CType(t.Find(pane, "CbxPoint"), ComboBox).SelectedIndex = 2
                       Dim cut = CType(t.Find(pane, "CbxCutPos"), ComboBox)
                       cut.SelectedIndex = 1
                       CType(t.Find(pane, "BtnCutPos"), Button).PerformClick()
                   End Sub)
            ' The first cut level above "none": 10 (or 10 %).
            Dim cutAt As Object = t.NamedRange(variance, "_DATA_POSSWITCH").Cells(2, 1).Value
            Assert.True(IsNumeric(cutAt) AndAlso (CDbl(cutAt) = 10 OrElse CDbl(cutAt) = 0.1), "cut at " & CStr(cutAt))
            ' Feb's +900 % is drawn at the cut, its label keeps the real value.
            Assert.Equal(10.0, CDbl(t.NamedRange(variance, "_DATA_POSITIVE").Cells(2, 1).Value))
            Assert.Equal(900.0, CDbl(t.NamedRange(variance, "_LAB_FRONT_CALC").Cells(2, 1).Value))

            ' Cumulative on a waterfall: the second bar becomes a cumulative pillar.
            Dim waterfall = t.Build(Sub() VELBENO_Charts.WaterfallHorizontal(t.Addr("E30"), t.Addr("B2:B4"), 0, CStr(False), False, "", New List(Of Integer), False, False, "", "", "",
                                                                            0, 0, 0, t.Addr("A2:A4"), "", "", "", False, "", "", "", False, False, False))
            t.Pane(waterfall, FormatId, "TaskPaneChartGeneral",
                   Sub(pane)
                       CType(t.Find(pane, "CbxPoint"), ComboBox).SelectedIndex = 2
                       CType(t.Find(pane, "BtnColumnCumulative"), Button).PerformClick()
                   End Sub)
            Assert.Equal("X", CStr(t.NamedRange(waterfall, "_PILLARCHK").Cells(2, 1).Text))
            ' The pillar stands on zero and reaches the running total 10 + 20.
            Assert.Equal(0.0, CDbl(t.NamedRange(waterfall, "_DATA_START").Cells(2, 1).Value))
            Assert.Equal(30.0, CDbl(t.NamedRange(waterfall, "_DATA_END").Cells(2, 1).Value))

        End Using
    End Sub

    <Fact>
    Public Sub LabelsPaneMoveBoldSizeFormatAndReset()
        Using t As New JobsTest()
            Dim chart = t.ColumnChart("E6", "B2:B4")
            Dim labels As Excel.DataLabels = chart.SeriesCollection.Item(t.SeriesIndex(chart, "_LAB_FRONT_VAL_PL")).DataLabels
            Dim top0 = labels.Item(2).Top, size0 = labels.Item(2).Font.Size
            t.Pane(chart, LabelsId, "TaskPanechartDataLabels",
                   Sub(pane)
                       CType(t.Find(pane, "CbxSeries"), ComboBox).SelectedIndex = 0
                       CType(t.Find(pane, "CbxPoint"), ComboBox).SelectedIndex = 2
                       For Each name In {"BtnMoveUp", "BtnMoveUp", "BtnFontBold", "BtnIncrease", "BtnOrientLeft"}
                           CType(t.Find(pane, name), Button).PerformClick()
                       Next
                       ' A custom number format for the point, then the view mode of the series.
                       CType(t.Find(pane, "CbxCustomFormat"), ComboBox).SelectedIndex = 16
                       t.Find(pane, "TxtCustomFormat").Text = "0.0"
                       CType(t.Find(pane, "BtnApplyFormatDataLabels"), Button).PerformClick()
                       Assert.Equal("20.0", labels.Item(2).Text)
                       CType(t.Find(pane, "CbxViewMode"), ComboBox).SelectedIndex = 1
                   End Sub)
            ' The labels show the engine's label cells, so the format goes on the point's cell.
            Assert.Equal("0.0", CStr(t.NamedRange(chart, "_LAB_FRONT_VAL_PL").Cells(2, 1).NumberFormat))
            Assert.NotEqual(CObj(Excel.XlOrientation.xlHorizontal), labels.Item(2).Orientation)
            Assert.Equal(2.0, CDbl(t.NamedRange(chart, "_LAB_FRONT_SWITCH").Value))
            Assert.Equal(top0 - 2, labels.Item(2).Top, 3)
            Assert.Equal(top0, labels.Item(1).Top, 3)
            Assert.True(CBool(labels.Item(2).Font.Bold))
            Assert.True(labels.Item(2).Font.Size > size0, "size " & labels.Item(2).Font.Size)
            ' A label deleted by hand comes back ("Replace missing"); then the moved, red one goes back.
            Dim labelSeries As Excel.Series = chart.SeriesCollection.Item(t.SeriesIndex(chart, "_LAB_FRONT_VAL_PL"))
            CType(labelSeries.Points(3), Excel.Point).DataLabel.Delete()
            Dim minus As Excel.DataLabels = chart.SeriesCollection.Item(t.SeriesIndex(chart, "_LAB_FRONT_VAL_MN")).DataLabels, colorAfterSize As Integer = 0
            labels.Item(2).Font.Color = &HFF
            minus.Item(2).Font.Color = &HFF
            t.Pane(chart, LabelsId, "TaskPanechartDataLabels",
                   Sub(pane)
                       ' Reopened, the pane shows the view mode the chart has.
                       Assert.Equal(1, CType(t.Find(pane, "CbxViewMode"), ComboBox).SelectedIndex)
                       CType(t.Find(pane, "CbxSeries"), ComboBox).SelectedIndex = 0
                       CType(t.Find(pane, "BtnReplaceMissing"), Button).PerformClick()
                       CType(t.Find(pane, "CbxPoint"), ComboBox).SelectedIndex = 2
                       CType(t.Find(pane, "BtnResetPosition"), Button).PerformClick()
                       ' The style's size (it leaves the colour of the point's - label, as of its + label), then its
                       ' font: the colour (a Color setting) goes to Excel as a colour number.
                       CType(t.Find(pane, "BtnDefaultSize"), Button).PerformClick()
                       colorAfterSize = CInt(minus.Item(2).Font.Color)
                       CType(t.Find(pane, "BtnDefaultFormat"), Button).PerformClick()
                   End Sub)
            Assert.True(CType(labelSeries.Points(3), Excel.Point).HasDataLabel)
            Assert.Equal(top0, labels.Item(2).Top, 3)
            Assert.Equal(size0, labels.Item(2).Font.Size)
            Assert.False(CBool(labels.Item(2).Font.Bold))
            Dim styleColor As Integer = Drawing.ColorTranslator.ToOle(CType(AddinSettings("StyleActiveFontDLabelsColor"), Drawing.Color))
            Assert.Equal(&HFF, colorAfterSize)
            Assert.Equal(styleColor, CInt(labels.Item(2).Font.Color))

            ' Waterfall: its label carriers stand on the bar tops; the format goes on the label cell they show.
            Dim waterfall = t.Build(Sub() VELBENO_Charts.WaterfallHorizontal(t.Addr("E30"), t.Addr("B2:B4"), 0, CStr(False), False, "", New List(Of Integer), False, False, "", "", "",
                                                                            0, 0, 0, t.Addr("A2:A4"), "", "", "", False, "", "", "", False, False, False))
            t.Pane(waterfall, LabelsId, "TaskPanechartDataLabels",
                   Sub(pane)
                       CType(t.Find(pane, "CbxSeries"), ComboBox).SelectedIndex = 0
                       CType(t.Find(pane, "CbxPoint"), ComboBox).SelectedIndex = 2
                       CType(t.Find(pane, "BtnOrientLeft"), Button).PerformClick()
                       CType(t.Find(pane, "CbxCustomFormat"), ComboBox).SelectedIndex = 16
                       t.Find(pane, "TxtCustomFormat").Text = "0.0"
                       CType(t.Find(pane, "BtnApplyFormatDataLabels"), Button).PerformClick()
                   End Sub)
            Dim barLabels As Excel.DataLabels = waterfall.SeriesCollection.Item(t.SeriesIndex(waterfall, "_LAB_FRONT_VAL_PL")).DataLabels
            Assert.NotEqual(CObj(Excel.XlOrientation.xlHorizontal), barLabels.Item(2).Orientation)
            Assert.Equal("20.0", barLabels.Item(2).Text)
        End Using
    End Sub

    <Fact>
    Public Sub SourcePanePicksRangesAndUpdates()
        Using t As New JobsTest()
            Dim chart = t.ColumnChart("E6", "B2:B4")
            t.Sheet.Range("A5").Value = "Apr"
            t.Sheet.Range("B5").Value = 40
            t.Pane(chart, SourceId, "TaskPaneChartChangeSource",
                   Sub(pane)
                       ' The range pickers ask Excel for a range (InputBox Type 8).
                       t.App.InputBoxHandler = Function(prompt, title, dflt, type) t.Sheet.Range("B2:B5")
                       CType(t.Find(pane, "BtnFrontAdd1"), Button).PerformClick()
                       Assert.Equal(t.Addr("B2:B5"), t.Find(pane, "TxtFront1").Text)
                       ' The axis box keeps what the pane read from the chart.
                       Assert.Equal("Sheet1!$A$2:Sheet1!$A$4", t.Find(pane, "TxtXaxis1").Text)
                       CType(t.Find(pane, "BtnUpdate"), Button).PerformClick()
                   End Sub)
            Dim front As Excel.Series = chart.SeriesCollection.Item(t.SeriesIndex(chart, "_DATA_FRONT"))
            Dim values As New List(Of Double)
            For Each v In CType(front.Values, Array)
                values.Add(CDbl(v))
            Next
            Assert.Equal({10.0, 20.0, 30.0, 40.0}, values.ToArray())

            ' Data in a row across Z and AA: the pane shows it as one range, columns in sheet order.
            t.Sheet.Range("Z2").Value = 1 : t.Sheet.Range("AA2").Value = 2 : t.Sheet.Range("AB2").Value = 3
            Dim wide = t.ColumnChart("E30", "Z2:AB2")
            t.Pane(wide, SourceId, "TaskPaneChartChangeSource", Sub(pane) Assert.Equal("Sheet1!$Z$2:Sheet1!$AB$2", t.Find(pane, "TxtFront1").Text))
        End Using
    End Sub

    ' ------------------------------------------------------------------ helpers

    ''' <summary>The add-in's marker shape, first in the chart: its alternative text is the scale group.</summary>
    Private Shared Function Marker(chart As Excel.Chart) As Excel.Shape
        Return chart.Shapes.Item(1)
    End Function

    ''' <summary>The value axis, shown to read it (the add-in's charts hide it, keeping its scale).</summary>
    Private Shared Function Axis(chart As Excel.Chart) As Excel.Axis
        chart.HasAxis(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary) = True
        Return chart.Axes(Excel.XlAxisType.xlValue, Excel.XlAxisGroup.xlPrimary)
    End Function

    Private Shared Function Max(chart As Excel.Chart) As Double
        Return Axis(chart).MaximumScale
    End Function

    Private Shared Function SelectedCount(t As JobsTest) As Integer
        Return CInt(t.App.Selection.ShapeRange.Count)
    End Function

    ''' <summary>
    ''' A stand-in Excel with a book whose first sheet holds the test data, the add-in connected
    ''' to it as OfficeHost connects it and the licence check lifted.
    ''' </summary>
    Friend NotInheritable Class JobsTest
        Implements IDisposable

        Public ReadOnly App As New Excel.Application()
        Public ReadOnly Book As Excel.Workbook
        Public ReadOnly Sheet As Excel.Worksheet
        Public ReadOnly Addin As New AddinModule()
        Public ReadOnly Events As ObroVik.MSO.ADXExcelAppEvents
        Public ReadOnly Dialogs As New List(Of String)
        ''' <summary>The button a message box is answered with (its text without "&amp;"); Nothing closes it.</summary>
        Public Answer As String
        Private ReadOnly ui As New UiThreadContext()

        Public Sub New()
            Book = App.Workbooks.Add()
            Sheet = Book.ActiveSheet
            Dim data(,) As Object = {{"Jan", 10, 100}, {"Feb", 20, 200}, {"Mar", 30, 300}}
            For r As Integer = 0 To 2
                For c As Integer = 0 To 2
                    Sheet.Cells(r + 2, c + 1).Value = data(r, c)
                Next
            Next
            AddinModule.isWorking = True
            Using New ModalCloser(Sub(form) Dialogs.Add(form.Text))
                Addin.ConnectToHost(App, ObroVik.MSO.ADXOfficeHostApp.ohaExcel)
                Addin.RibbonBeforeCreate("Microsoft.Excel.Workbook")
                Addin.RibbonLoaded()
                Addin.StartupComplete()
                ' The licence stand-in refuses at startup (DisableFeatures); once that has run, the
                ' test lifts the licence itself, as an accepted licence would (EnableFeatures).
                Assert.True(Pump(Function() Not AddinModule.isWorking, 30), "no licence result")
            End Using
            Dialogs.Clear()
            GetType(AddinModule).GetMethod("EnableFeatures", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Addin, Nothing)
            AddinModule.isWorking = True
            Events = Addin.GetContainer().Components.OfType(Of ObroVik.MSO.ADXExcelAppEvents)().Single()
        End Sub

        Public Function Addr(cells As String) As String
            Return "'" & Sheet.Name & "'!" & Sheet.Range(cells).Address()
        End Function

        ''' <summary>Clicks the control; the window of that type it opens goes to act; message boxes are noted and answered.</summary>
        Public Sub Click(id As String, Optional windowType As String = Nothing, Optional act As Action(Of Form) = Nothing, Optional pressed As Boolean = False)
            Dim done As Boolean = (windowType Is Nothing)
            Dim failure As Exception = Nothing
            Dim onWindow = Sub(form As Form)
                               If windowType IsNot Nothing AndAlso form.GetType().Name = windowType Then
                                   Try
                                       act(form)
                                   Catch ex As Exception
                                       failure = ex
                                   End Try
                                   done = True
                               Else
                                   Dialogs.Add(form.Text & ": " & DialogText(form))
                                   If Answer IsNot Nothing Then
                                       Dim b = form.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text.Replace("&", "") = Answer)
                                       If b IsNot Nothing Then b.PerformClick()
                                   End If
                               End If
                           End Sub
            Using New ModalCloser(onWindow)
                Assert.True(Addin.ClickControl(id, pressed), "control not enabled: " & id)
                Pump(Function() done, 20)
                Pump(Function() False, 0.5)
            End Using
            Assert.True(done, windowType & " did not open; dialogs: " & String.Join(" | ", Dialogs))
            If failure IsNot Nothing Then Throw New Xunit.Sdk.XunitException(failure.ToString())
        End Sub

        ''' <summary>Right-click on the selection: the host's update, then the add-in's context menu is built.</summary>
        Public Sub ShowContextMenu()
            Events.RaiseCommandBarsUpdate()
            For Each m In Addin.GetContainer().Components.OfType(Of ObroVik.MSO.ADXRibbonContextMenu)()
                m.RaiseOnShow()
            Next
        End Sub

        Public Function Control(id As String) As ObroVik.MSO.ADXRibbonControl
            Return Addin.GetContainer().Components.OfType(Of ObroVik.MSO.ADXRibbonControl)().First(Function(c) c.Id = id)
        End Function

        Public Function Find(form As Form, name As String) As System.Windows.Forms.Control
            Return form.Controls.Find(name, True).First()
        End Function

        ''' <summary>A column chart of the data cells (categories A2:A4) at dest, by the column wizard's builder.</summary>
        Public Function ColumnChart(dest As String, data As String) As Excel.Chart
            VELBENO_CalculationSheet.Create()
            Sheet.Activate()
            VELBENO_Charts.Column(Addr(dest), Addr(data), 0, "", "", "", "", "", "", "", 0, 0, 0, 0, 0, 0, 0,
                                  Addr("A2:A4"), "", "", "", False, "", "", "", "", False, False, False)
            Dim charts As Excel.ChartObjects = Sheet.ChartObjects()
            Return CType(charts.Item(charts.Count), Excel.ChartObject).Chart
        End Function

        ''' <summary>The chart the builder makes (the sheet's last chart object).</summary>
        Public Function Build(builder As Action) As Excel.Chart
            VELBENO_CalculationSheet.Create()
            Sheet.Activate()
            Dim before As Integer = CType(Sheet.ChartObjects(), Excel.ChartObjects).Count
            Using New DialogCloser(Sub(form) Dialogs.Add(form.Text & ": " & DialogText(form)))
                builder()
            End Using
            Dim charts As Excel.ChartObjects = Sheet.ChartObjects()
            Assert.True(charts.Count > before, "no chart; dialogs: " & String.Join(" | ", Dialogs))
            Return CType(charts.Item(charts.Count), Excel.ChartObject).Chart
        End Function

        ''' <summary>Selects the chart (Nothing: keeps the selection) and opens the pane with the ribbon button; act works in it.</summary>
        Public Sub Pane(chart As Excel.Chart, buttonId As String, paneType As String, act As Action(Of Form))
            If chart IsNot Nothing Then chart.ChartArea.Select()
            Events.RaiseCommandBarsUpdate()
            ' The pane stays open as Excel's does (the next show hides and shows it again); only
            ' message boxes are noted and closed.
            Using New DialogCloser(Sub(form) Dialogs.Add(form.Text & ": " & DialogText(form)))
                Assert.True(Addin.ClickControl(buttonId), "control not enabled: " & buttonId)
                Dim pane As Form = Nothing
                Pump(Function()
                         pane = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = paneType AndAlso f.Visible)
                         Return pane IsNot Nothing
                     End Function, 10)
                Assert.True(pane IsNot Nothing, paneType & " did not open; dialogs: " & String.Join(" | ", Dialogs))
                act(pane)
                Pump(Function() False, 0.5)
            End Using
        End Sub

        ''' <summary>The range of the chart's data name Prefix_N_TYPE &amp; suffix.</summary>
        Public Function NamedRange(chart As Excel.Chart, suffix As String) As Excel.Range
            Dim block As String = chart.Shapes.Item(1).Name.Split("#"c)(0)
            Return Book.Names.Item(block.Replace(VELBENO_Language.PrefixCht, VELBENO_Language.Prefix) & suffix).RefersToRange
        End Function

        ''' <summary>The index of the series whose formula reads the chart's data name with that suffix.</summary>
        Public Function SeriesIndex(chart As Excel.Chart, suffix As String) As Integer
            Dim block As String = chart.Shapes.Item(1).Name.Split("#"c)(0).Replace(VELBENO_Language.PrefixCht, VELBENO_Language.Prefix) & suffix
            Dim all As Excel.SeriesCollection = chart.SeriesCollection
            For i As Integer = 1 To all.Count
                If CStr(all.Item(i).Formula).Contains(block & ",") OrElse CStr(all.Item(i).Formula).Contains(block & ")") Then Return i
            Next
            Throw New Xunit.Sdk.XunitException("no series of " & block)
        End Function

        Public Sub SelectCharts(ParamArray charts As Excel.Chart())
            Dim names = charts.Select(Function(c) CObj(CType(c.Parent, Excel.ChartObject).Name)).ToArray()
            Sheet.Shapes.Range(names).Select()
        End Sub

        Private Shared Function DialogText(form As Form) As String
            Dim fields = form.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Return String.Join(" ", fields.Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) CStr(f.GetValue(form))))
        End Function

        Private Shared Function Pump(done As Func(Of Boolean), seconds As Double) As Boolean
            Dim watch = Diagnostics.Stopwatch.StartNew()
            While Not done()
                If watch.Elapsed.TotalSeconds > seconds Then Return False
                Application.DoEvents()
                Threading.Thread.Sleep(10)
            End While
            Return True
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Try
                Addin.BeginShutdown()
            Catch
            End Try
            ui.Dispose()
        End Sub
    End Class

    ''' <summary>As ModalCloser, but leaves the task panes (forms named TaskPane...) open.</summary>
    Private NotInheritable Class DialogCloser
        Implements IDisposable

        Private ReadOnly handled As New HashSet(Of Form)
        Private ReadOnly onWindow As Action(Of Form)
        Private ReadOnly timer As Threading.Timer

        Public Sub New(onWindow As Action(Of Form))
            Me.onWindow = onWindow
            timer = New Threading.Timer(AddressOf Sweep, Nothing, 200, 200)
        End Sub

        Private Sub Sweep(state As Object)
            Dim forms As Form()
            Try
                forms = Application.OpenForms.Cast(Of Form)().ToArray()
            Catch
                Return
            End Try
            For Each form In forms
                If Not form.IsHandleCreated OrElse Not form.Visible OrElse form.GetType().Name.StartsWith("TaskPane") Then Continue For
                SyncLock handled
                    If Not handled.Add(form) Then Continue For
                End SyncLock
                Dim window = form
                window.BeginInvoke(New MethodInvoker(Sub()
                                                         Try
                                                             onWindow(window)
                                                         Finally
                                                             window.Close()
                                                         End Try
                                                     End Sub))
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            timer.Dispose()
        End Sub
    End Class

End Class
