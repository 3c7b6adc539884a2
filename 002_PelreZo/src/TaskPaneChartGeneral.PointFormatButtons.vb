' Handles the chart task pane's point-formatting buttons: highlighting a point, applying scenario,
' variance and good/bad/neutral formats, cutting outliers, and making a column cumulative. Each
' click handler writes a BEG and an END log entry, reads the pane's combo boxes and passes those
' selections to VELBENO_Formatting; any exception is logged rather than shown. PointFormat is the
' one handler with its own logic: in multi-chart mode it walks every chart in the current Excel
' selection and uses GlobalChartsList to decide which series to format. COM objects it obtains are
' released as soon as they are done with, and again in its Finally block.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports NLog
Imports PelreZo.VELBENO_Charts

Partial Public Class TaskPaneChartGeneral
    Inherits ObroVik.XL.ADXExcelTaskPane

#Region "Highlight Buttons"

    ''' <summary>
    ''' Highlights both the point and its marker; the three highlight buttons differ only in the
    ''' mode string passed to HighlightPoint.
    ''' </summary>
    Private Sub BtnHighlight_Click(sender As Object, e As EventArgs) Handles BtnHighlight.Click

        Log.InfoExtended("BEG", "BtnHighlight_Click")

        Try

            ' SelectedIndex is -1 when nothing is chosen, and HighlightPoint receives that value
            ' as it is.
            VELBENO_Formatting.HighlightPoint(CbxPoint.SelectedIndex, CbxSeries.SelectedIndex, CbxSeries.SelectedItem, "BOTH")

        Catch ex As Exception
            Log.Error(ex, "Error in BtnHighlight_Click event")
        End Try

        Log.InfoExtended("END", "BtnHighlight_Click")

    End Sub

    ''' <summary>
    ''' Same call as BtnHighlight_Click, with the mode "POINT".
    ''' </summary>
    Private Sub BtnHighlightPoint_Click(sender As Object, e As EventArgs) Handles BtnHighlightPoint.Click

        Log.InfoExtended("BEG", "BtnHighlightPoint_Click")

        Try

            VELBENO_Formatting.HighlightPoint(CbxPoint.SelectedIndex, CbxSeries.SelectedIndex, CbxSeries.SelectedItem, "POINT")

        Catch ex As Exception

            Log.Error(ex, "Error in BtnHighlightPoint_Click event")

        End Try

        Log.InfoExtended("END", "BtnHighlightPoint_Click")

    End Sub

    ''' <summary>
    ''' Same call as BtnHighlight_Click, with the mode "MARKER".
    ''' </summary>
    Private Sub BtnHighlightMarker_Click(sender As Object, e As EventArgs) Handles BtnHighlightMarker.Click

        Log.InfoExtended("BEG", "BtnHighlightMarker_Click")

        Try

            VELBENO_Formatting.HighlightPoint(CbxPoint.SelectedIndex, CbxSeries.SelectedIndex, CbxSeries.SelectedItem, "MARKER")

        Catch ex As Exception
            Log.Error(ex, "Error in BtnHighlightMarker_Click event")
        End Try

        Log.InfoExtended("END", "BtnHighlightMarker_Click")

    End Sub

#End Region

#Region "Scenarios Buttons"

    ''' <summary>
    ''' Applies scenario ScenarioID (1 to 4 from the scenario buttons) either to every chart in the
    ''' selection (multi mode) or to the single point and series chosen in CbxPoint and CbxSeries.
    ''' Every COM reference is declared here, outside the Try, so that the Finally block can release
    ''' whatever was obtained before a failure.
    ''' </summary>
    Private Sub PointFormat(ScenarioID As Integer)

        Dim app As Excel.Application = AddinModule.CurrentInstance.ExcelApp

        Dim shprng As Excel.ShapeRange = Nothing
        Dim selobj As Object = Nothing
        Dim sh As Object = Nothing

        Dim ch As Chart = Nothing
        Dim wb As Workbook = Nothing
        Dim wbNames As Names = Nothing
        Dim currentname As Name = Nothing
        Dim chShapes As Excel.Shapes = Nothing
        Dim chShape As Excel.Shape = Nothing
        Dim phases As Excel.Range = Nothing
        Dim phasetmp As Excel.Range = Nothing

        Try

            ' isTaskPaneSTARTmulti selects the multi-chart path; otherwise only the final Else
            ' branch runs.
            If isTaskPaneSTARTmulti Then

                ' Reading Selection.ShapeRange throws when the selection is not a set of shapes;
                ' that error is swallowed here and shprng stays Nothing.
                Try
                    selobj = app.Selection
                    shprng = CType(selobj.ShapeRange, Excel.ShapeRange)
                Catch ex As Exception
                End Try

                ' In multi mode the point comes from CbxPointMulti, and the same point index is
                ' applied to every selected chart.
                Dim pointToFormat As Integer = CbxPointMulti.SelectedIndex

                Dim SeriesMatch = False

                ' Each tuple holds a chart name, a series identifier kept as text, and an integer
                ' that is compared with the point index further down.
                Dim ListOfSeriesToFormat As New List(Of Tuple(Of String, String, Integer))

                ' ShapeRange is 1-based, so the loop runs from 1 to Count.
                For shapeindex As Integer = 1 To shprng.Count
                    sh = shprng.Item(shapeindex)


                    ' Shapes that are not charts are skipped, but they still reach the Release
                    ' calls at the end of the iteration.
                    If sh.Type = MsoShapeType.msoChart Then
                        ch = sh.Chart

                        ' The chart kind returned by ChartNameCheck decides which series combo box
                        ' is read and how series are matched.
                        Dim ChartType As String = ChartNameCheck(ch)

                        ' The list is cleared for each chart so that it holds only the
                        ' GlobalChartsList entries whose first item equals this chart's name.
                        ListOfSeriesToFormat.Clear()
                        For Each Ser In GlobalChartsList
                            If Ser.Item1 = ch.Name Then
                                ListOfSeriesToFormat.Add(Tuple.Create(ch.Name, Ser.Item2, Ser.Item3))
                            End If
                        Next
                        ' SeriesMatch = True means "skip this series"; a series is formatted only
                        ' when every test below leaves it False.
                        For Each Series In ListOfSeriesToFormat

                            SeriesMatch = False
                            Dim CurrentSeries As Integer = 0
                            Dim tXseriesName As String = ""
                            ' For COLUMN, BAR, VARIANCEAREAINPUT and TORNADO the rule is the same.
                            ' With no series chosen, the series whose identifier is 1 is skipped.
                            ' With a series chosen, identifier 0 is skipped and CurrentSeries
                            ' becomes the combo index. In both cases a point index above Item3 is
                            ' skipped. For example, with Item3 = 5, pointToFormat 6 is skipped and
                            ' 5 is formatted.
                            If ChartType = "COLUMN" Then
                                If CbxSeriesColumn.SelectedIndex < 0 Then
                                    CurrentSeries = 0
                                    If CInt(Series.Item2) = 1 Then
                                        SeriesMatch = True
                                    ElseIf pointToFormat > Series.Item3 Then
                                        SeriesMatch = True
                                    End If
                                Else
                                    CurrentSeries = CbxSeriesColumn.SelectedIndex
                                    If CInt(Series.Item2) = 0 Then
                                        SeriesMatch = True
                                    ElseIf pointToFormat > Series.Item3 Then
                                        SeriesMatch = True
                                    End If
                                End If
                            ElseIf ChartType = "BAR" Then
                                If CbxSeriesBar.SelectedIndex < 0 Then
                                    CurrentSeries = 0
                                    If CInt(Series.Item2) = 1 Then
                                        SeriesMatch = True
                                    ElseIf pointToFormat > Series.Item3 Then
                                        SeriesMatch = True
                                    End If
                                Else
                                    CurrentSeries = CbxSeriesBar.SelectedIndex
                                    If CInt(Series.Item2) = 0 Then
                                        SeriesMatch = True
                                    ElseIf pointToFormat > Series.Item3 Then
                                        SeriesMatch = True
                                    End If
                                End If
                            ElseIf ChartType = "VARIANCEAREAINPUT" Then
                                If CbxSeriesArea.SelectedIndex < 0 Then
                                    CurrentSeries = 0
                                    If CInt(Series.Item2) = 1 Then
                                        SeriesMatch = True
                                    ElseIf pointToFormat > Series.Item3 Then
                                        SeriesMatch = True
                                    End If
                                Else
                                    CurrentSeries = CbxSeriesArea.SelectedIndex
                                    If CInt(Series.Item2) = 0 Then
                                        SeriesMatch = True
                                    ElseIf pointToFormat > Series.Item3 Then
                                        SeriesMatch = True
                                    End If
                                End If
                            ElseIf ChartType = "TORNADO" Then
                                If CbxSeriesTornado.SelectedIndex < 0 Then
                                    CurrentSeries = 0
                                    If CInt(Series.Item2) = 1 Then
                                        SeriesMatch = True
                                    ElseIf pointToFormat > Series.Item3 Then
                                        SeriesMatch = True
                                    End If
                                Else
                                    CurrentSeries = CbxSeriesTornado.SelectedIndex
                                    If CInt(Series.Item2) = 0 Then
                                        SeriesMatch = True
                                    ElseIf pointToFormat > Series.Item3 Then
                                        SeriesMatch = True
                                    End If
                                End If
                            ElseIf ChartType = "LINE" Then
                                If CbxSeriesLine.SelectedIndex < 0 Then
                                    tXseriesName = TPSeriesLineName1
                                Else
                                    tXseriesName = CbxSeriesLine.SelectedItem
                                End If
                                If Series.Item2 <> tXseriesName Then
                                    SeriesMatch = True
                                ElseIf pointToFormat > Series.Item3 Then
                                    SeriesMatch = True
                                End If
                            ElseIf ChartType = "STEP" Then
                                If CbxSeriesStep.SelectedIndex < 0 Then
                                    tXseriesName = TPSeriesLineName1
                                Else
                                    tXseriesName = CbxSeriesStep.SelectedItem
                                End If
                                If Series.Item2 <> tXseriesName Then
                                    SeriesMatch = True
                                ElseIf pointToFormat > Series.Item3 Then
                                    SeriesMatch = True
                                End If
                            Else
                                ' Any other chart kind, including the waterfalls, has no series
                                ' combo box: CurrentSeries is 0 and the numeric rule for "no
                                ' series chosen" applies.
                                CurrentSeries = 0


                                If CInt(Series.Item2) = 1 Then
                                    SeriesMatch = True
                                ElseIf pointToFormat > Series.Item3 Then
                                    SeriesMatch = True
                                End If

                            End If

                            ' The sixth argument is True for line and step charts and for charts
                            ' without phases. Waterfalls compute it from their phase flags
                            ' instead.
                            If SeriesMatch = False Then
                                If ChartType = "LINE" Or ChartType = "STEP" Then
                                    VELBENO_Formatting.ChangeFormatting(pointToFormat, CurrentSeries, ScenarioID, False, 3, True, tXseriesName, ch, True)
                                ElseIf ChartType = "WATERFALLHOR" Or ChartType = "WATERFALLVER" Then

                                    ' Waterfall charts keep per-phase flags in a workbook-level
                                    ' defined name, which is found through the first shape placed
                                    ' inside the chart.
                                    wb = app.ActiveWorkbook
                                    wbNames = wb.Names
                                    chShapes = ch.Shapes
                                    chShape = chShapes.Item(1)
                                    Dim shapename As String = chShape.Name
                                    ' The defined name is built from the text before the first
                                    ' "#": for a shape named "abc#1", ind is 3 and "abc" is kept.
                                    ' PrefixCht is then replaced with Prefix and "_VARFORMAT" is
                                    ' appended. A name without "#" gives ind = -1, so Substring
                                    ' throws and the outer Catch logs the error.
                                    Dim ind As Integer = chShape.Name.IndexOf("#")
                                    Dim BarVarName As String = Replace(chShape.Name.Substring(0, ind), PrefixCht, Prefix) & "_VARFORMAT"
                                    ' Names.Item throws when no defined name matches, which ends
                                    ' the whole loop through the outer Catch.
                                    currentname = wbNames.Item(BarVarName)
                                    phases = currentname.RefersToRange
                                    Dim ffinal As Boolean = True
                                    ' Point index 0 formats every phase, walking the flag range
                                    ' from its last cell back to the first. Any other index
                                    ' formats only that phase, using it as a 1-based position in
                                    ' the range.
                                    If pointToFormat = 0 Then
                                        For phaseindex As Integer = phases.Count To 1 Step -1
                                            phasetmp = CType(phases(phaseindex), Excel.Range)
                                            ' A flag cell equal to 1 sends False as the sixth
                                            ' argument; any other value, blank included, sends
                                            ' True.
                                            If phasetmp.Value = 1 Then
                                                ffinal = False
                                            Else
                                                ffinal = True
                                            End If
                                            ' The phase's position in the flag range is passed as
                                            ' the point index. For a range of 4 cells, points 4,
                                            ' 3, 2 and 1 are formatted in that order.
                                            VELBENO_Formatting.ChangeFormatting(phaseindex, CurrentSeries, ScenarioID, False, 3, ffinal, "", ch, True)
                                            ' Each cell reference is released inside the loop;
                                            ' setting it to Nothing keeps the Finally block from
                                            ' releasing the same cell again.
                                            Release(phasetmp)
                                            phasetmp = Nothing
                                        Next
                                    Else
                                        phasetmp = CType(phases(pointToFormat), Excel.Range)
                                        If phasetmp.Value = 1 Then
                                            ffinal = False
                                        Else
                                            ffinal = True
                                        End If
                                        VELBENO_Formatting.ChangeFormatting(pointToFormat, CurrentSeries, ScenarioID, False, 3, ffinal, "", ch, True)
                                        Release(phasetmp)
                                        phasetmp = Nothing
                                    End If
                                    ' The shape objects are released for each waterfall chart,
                                    ' because the next chart in the selection assigns new ones to
                                    ' these variables.
                                    Release(chShape)
                                    chShape = Nothing
                                    Release(chShapes)
                                    chShapes = Nothing
                                Else
                                    VELBENO_Formatting.ChangeFormatting(pointToFormat, CurrentSeries, ScenarioID, False, 3, True, "", ch, True)
                                End If
                            End If
                        Next
                    End If
                    ' Releasing per shape keeps one COM reference per iteration instead of piling
                    ' them up until Finally.
                    Release(ch)
                    ch = Nothing
                    Release(sh)
                    sh = Nothing
                Next

            Else
                ' Single-chart mode passes Nothing for the chart and False as the last argument,
                ' leaving ChangeFormatting to work from the combo selections and the series name
                ' alone.
                VELBENO_Formatting.ChangeFormatting(CbxPoint.SelectedIndex, CbxSeries.SelectedIndex, ScenarioID, False, 3, True, CbxSeries.SelectedItem, Nothing, False)
            End If

        Catch ex As Exception
            Log.Error(ex, "Error while PointFormat formatting")
        Finally
            ' Releases run in reverse order of acquisition, from the innermost range back to the
            ' selection.
            Release(phasetmp)
            Release(phases)
            Release(chShape)
            Release(chShapes)
            Release(currentname)
            Release(wbNames)
            Release(wb)

            Release(ch)
            Release(sh)
            Release(selobj)

            Release(shprng)
        End Try

    End Sub
#End Region

    '/// Applies the proper conditional rules to a specified Point.
#Region "Applying changes to a single point"

    ''' <summary>
    ''' Each scenario button calls PointFormat with its own ID. PointFormat catches its own errors,
    ''' so this outer Catch only sees failures outside it.
    ''' </summary>
    Private Sub BtnScenario1_Click(sender As Object, e As EventArgs) Handles BtnScenario1.Click
        Log.InfoExtended("BEG", "BtnScenario1_Click")

        Try
            PointFormat(1)
        Catch ex As Exception
            Log.Error(ex, "Error while Scenario1 formatting")
        End Try

        Log.InfoExtended("END", "BtnScenario1_Click")
    End Sub

    ''' <summary>
    ''' Scenario 2; otherwise identical to BtnScenario1_Click.
    ''' </summary>
    Private Sub BtnScenario2_Click(sender As Object, e As EventArgs) Handles BtnScenario2.Click
        Log.InfoExtended("BEG", "BtnScenario2_Click")

        Try
            PointFormat(2)
        Catch ex As Exception
            Log.Error(ex, "Error while Scenario2 formatting")
        End Try

        Log.InfoExtended("END", "BtnScenario2_Click")
    End Sub

    ''' <summary>
    ''' Scenario 3; otherwise identical to BtnScenario1_Click.
    ''' </summary>
    Private Sub BtnScenario3_Click(sender As Object, e As EventArgs) Handles BtnScenario3.Click
        Log.InfoExtended("BEG", "BtnScenario3_Click")

        Try
            PointFormat(3)
        Catch ex As Exception
            Log.Error(ex, "Error while Scenario3 formatting")
        End Try

        Log.InfoExtended("END", "BtnScenario3_Click")
    End Sub

    ''' <summary>
    ''' Scenario 4; otherwise identical to BtnScenario1_Click.
    ''' </summary>
    Private Sub BtnScenario4_Click(sender As Object, e As EventArgs) Handles BtnScenario4.Click
        Log.InfoExtended("BEG", "BtnScenario4_Click")

        Try
            PointFormat(4)
        Catch ex As Exception
            Log.Error(ex, "Error while Scenario4 formatting")
        End Try

        Log.InfoExtended("END", "BtnScenario4_Click")
    End Sub

    ''' <summary>
    ''' Variance buttons work only on the single point chosen in CbxPoint and CbxSeries. They pass
    ''' IDs 1 to 4 with 4 as the fifth argument, False as the sixth argument, an empty series name
    ''' and no chart.
    ''' </summary>
    Private Sub BtnVar1_Click(sender As Object, e As EventArgs) Handles BtnVar1.Click
        Log.InfoExtended("BEG", "BtnVar1_Click")

        Try

            VELBENO_Formatting.ChangeFormatting(CbxPoint.SelectedIndex, CbxSeries.SelectedIndex, 1, False, 4, False, "", Nothing, False)

        Catch ex As Exception
            Log.Error(ex, "Error while Variance1 formatting")
        End Try

        Log.InfoExtended("END", "BtnVar1_Click")
    End Sub


    ''' <summary>
    ''' Variance 2; differs from BtnVar1_Click only in the ID.
    ''' </summary>
    Private Sub BtnVar2_Click(sender As Object, e As EventArgs) Handles BtnVar2.Click
        Log.InfoExtended("BEG", "BtnVar2_Click")

        Try

            VELBENO_Formatting.ChangeFormatting(CbxPoint.SelectedIndex, CbxSeries.SelectedIndex, 2, False, 4, False, "", Nothing, False)

        Catch ex As Exception
            Log.Error(ex, "Error while Variance2 formatting")
        End Try

        Log.InfoExtended("END", "BtnVar2_Click")
    End Sub

    ''' <summary>
    ''' Variance 3; differs from BtnVar1_Click only in the ID.
    ''' </summary>
    Private Sub BtnVar3_Click(sender As Object, e As EventArgs) Handles BtnVar3.Click
        Log.InfoExtended("BEG", "BtnVar3_Click")

        Try
            VELBENO_Formatting.ChangeFormatting(CbxPoint.SelectedIndex, CbxSeries.SelectedIndex, 3, False, 4, False, "", Nothing, False)
        Catch ex As Exception
            Log.Error(ex, "Error while Variance3 formatting")
        End Try

        Log.InfoExtended("END", "BtnVar3_Click")
    End Sub

    ''' <summary>
    ''' Variance 4; differs from BtnVar1_Click only in the ID.
    ''' </summary>
    Private Sub BtnVar4_Click(sender As Object, e As EventArgs) Handles BtnVar4.Click
        Log.InfoExtended("BEG", "BtnVar4_Click")

        Try
            VELBENO_Formatting.ChangeFormatting(CbxPoint.SelectedIndex, CbxSeries.SelectedIndex, 4, False, 4, False, "", Nothing, False)
        Catch ex As Exception
            Log.Error(ex, "Error while Variance4 formatting")
        End Try

        Log.InfoExtended("END", "BtnVar4_Click")
    End Sub


    ''' <summary>
    ''' Good, bad and neutral all pass ID 1 and differ only in the fifth argument: 1 for good, 0 for
    ''' bad and 2 for neutral.
    ''' </summary>
    Private Sub BtnGood_Click(sender As Object, e As EventArgs) Handles BtnGood.Click
        Log.InfoExtended("BEG", "BtnGood_Click")

        Try
            VELBENO_Formatting.ChangeFormatting(CbxPoint.SelectedIndex, CbxSeries.SelectedIndex, 1, False, 1, False, "", Nothing, False)
        Catch ex As Exception
            Log.Error(ex, "Error while variance good formatting")
        End Try

        Log.InfoExtended("END", "BtnGood_Click")
    End Sub

    ''' <summary>
    ''' Bad: fifth argument 0.
    ''' </summary>
    Private Sub BtnBad_Click(sender As Object, e As EventArgs) Handles BtnBad.Click
        Log.InfoExtended("BEG", "BtnBad_Click")

        Try
            VELBENO_Formatting.ChangeFormatting(CbxPoint.SelectedIndex, CbxSeries.SelectedIndex, 1, False, 0, False, "", Nothing, False)
        Catch ex As Exception
            Log.Error(ex, "Error while variance bad formatting")
        End Try

        Log.InfoExtended("END", "BtnBad_Click")
    End Sub

    ''' <summary>
    ''' Neutral: fifth argument 2.
    ''' </summary>
    Private Sub BtnNeutral_Click(sender As Object, e As EventArgs) Handles BtnNeutral.Click
        Log.InfoExtended("BEG", "BtnNeutral_Click")

        Try
            VELBENO_Formatting.ChangeFormatting(CbxPoint.SelectedIndex, CbxSeries.SelectedIndex, 1, False, 2, False, "", Nothing, False)
        Catch ex As Exception
            Log.Error(ex, "Error while variance neutral formatting")
        End Try

        Log.InfoExtended("END", "BtnNeutral_Click")
    End Sub

#End Region

#Region "Cutting Outliers"

    ''' <summary>
    ''' Filters typed characters so that only digits, comma, minus, period, backspace and other
    ''' control keys reach the text box; setting Handled discards every other key.
    ''' </summary>
    Private Sub TxtCutPos_KeyPress(sender As Object, e As KeyPressEventArgs)

        Try

            If (e.KeyChar <> ChrW(Keys.Back)) AndAlso
                Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso
                (e.KeyChar <> ","c) AndAlso (e.KeyChar <> "-"c) AndAlso (e.KeyChar <> "."c) Then
                e.Handled = True
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in TxtCutPos_KeyPress event")
        End Try

    End Sub

    ''' <summary>
    ''' Same character filter as TxtCutPos_KeyPress, for the negative threshold box.
    ''' </summary>
    Private Sub TxtCutNeg_KeyPress(sender As Object, e As KeyPressEventArgs)

        Try

            If (e.KeyChar <> ChrW(Keys.Back)) AndAlso
                Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso
                (e.KeyChar <> ","c) AndAlso (e.KeyChar <> "-"c) AndAlso (e.KeyChar <> "."c) Then
                e.Handled = True
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in TxtCutNeg_KeyPress event")
        End Try

    End Sub

    ''' <summary>
    ''' Cuts positive outliers at the point chosen in CbxPoint, using a threshold that depends on
    ''' the CbxCutPos selection.
    ''' </summary>
    Private Sub BtnCutPos_Click(sender As Object, e As EventArgs) Handles BtnCutPos.Click

        Log.InfoExtended("BEG", "BtnCutPos_Click")

        Try
            Dim TextVal As Double
            Dim lastChar As String = ""
            ' If nothing is selected, SelectedItem is Nothing and ToString throws, and the Catch
            ' below logs the error. A "%" in the item text tells CutValTranslator that the entry
            ' is a percentage.
            If CbxCutPos.SelectedItem.ToString.Contains("%") Then
                lastChar = "%"
            End If
            ' Only entries after the first are translated by CutValTranslator; the first entry
            ' passes the fixed value 123456789 instead.
            If CbxCutPos.SelectedIndex > 0 Then
                TextVal = CutValTranslator(CbxCutPos.SelectedIndex, True, lastChar)
            Else
                TextVal = 123456789
            End If
            Log.InfoExtended("Val: " & TextVal, "BtnCutPos_Click")
            ' The final True marks this as the positive side; BtnCutNeg_Click passes False.
            VELBENO_ChartsMisc.VELBENO_Formatting.CuttingOutliers(CbxPoint.SelectedIndex, TextVal, True)

        Catch ex As Exception
            Log.Error(ex, "Erorr during cutting outliers from pos values")
        End Try

        Log.InfoExtended("END", "BtnCutPos_Click")

    End Sub

    ''' <summary>
    ''' Mirror of BtnCutPos_Click for negative values: it reads CbxCutNeg and passes False to both
    ''' CutValTranslator and CuttingOutliers.
    ''' </summary>
    Private Sub BtnCutNeg_Click(sender As Object, e As EventArgs) Handles BtnCutNeg.Click

        Log.InfoExtended("BEG", "BtnCutNeg_Click")

        Try
            Dim TextVal As Double
            Dim lastChar As String = ""
            ' As on the positive side, an empty selection throws here and the error is logged.
            If CbxCutNeg.SelectedItem.ToString.Contains("%") Then
                lastChar = "%"
            End If
            ' The first entry passes the fixed value 123456789 instead of a translated threshold.
            If CbxCutNeg.SelectedIndex > 0 Then
                TextVal = CutValTranslator(CbxCutNeg.SelectedIndex, False, lastChar)
            Else
                TextVal = 123456789
            End If
            Log.InfoExtended("Val: " & TextVal, "BtnCutNeg_Click")
            VELBENO_ChartsMisc.VELBENO_Formatting.CuttingOutliers(CbxPoint.SelectedIndex, TextVal, False)

        Catch ex As Exception
            Log.Error(ex, "Erorr during cutting outliers from neg values")
        End Try

        Log.InfoExtended("END", "BtnCutNeg_Click")

    End Sub

#End Region

#Region "Column Cumulative"

    ''' <summary>
    ''' Makes the chart column at the chosen point cumulative, then refreshes the pane's controls.
    ''' </summary>
    Private Sub BtnColumnCumulative_Click(sender As Object, e As EventArgs) Handles BtnColumnCumulative.Click

        Log.InfoExtended("BEG", "BtnColumnCumulative_Click")

        Try

            Log.InfoExtended("Point: " & CbxPoint.SelectedIndex, "BtnColumnCumulative_Click")
            ' Index 0 only shows an information message and -1 (no point chosen) does nothing; any
            ' other index calls MakeColumnCumulative.
            If CbxPoint.SelectedIndex = 0 Then
                MsgBox(MsgCannotMakeCumulative, MsgBoxStyle.Information, MsgBoxTITLE)
            ElseIf CbxPoint.SelectedIndex = -1 Then

            Else
                VELBENO_ChartsMisc.VELBENO_Formatting.MakeColumnCumulative(CbxPoint.SelectedIndex)
            End If

            ' The index is saved before PopulateEverything and restored after it, so the same
            ' point stays selected whichever branch ran above.
            Dim PointIndexTemp As Integer = CbxPoint.SelectedIndex

            PopulateEverything()

            CbxPoint.SelectedIndex = PointIndexTemp

        Catch ex As Exception
            Log.Error(ex, "Erorr during making column cumulative")
        End Try

        Log.InfoExtended("END", "BtnColumnCumulative_Click")

    End Sub

#End Region

End Class
