Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Excel

Partial Public Class TaskPaneChartGeneral
    Inherits ObroVik.XL.ADXExcelTaskPane

#Region "Axis Buttons"

    ''' <summary>
    ''' Restyles the axis of the variance chart in scenario Scenario (1 to 4). In multi mode every
    ''' chart of the current shape selection gets the point picked in CbxPointMulti; otherwise the
    ''' selected chart gets the point picked in CbxPoint (0 = every point).
    ''' </summary>
    Private Sub AxisFormat(Scenario As Integer)

        Dim app As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim selobj As Object = Nothing
        Dim shprng As Excel.ShapeRange = Nothing
        Dim sh As Object = Nothing
        Dim ch As Chart = Nothing

        Try
            ' The multi flag is read on each click, so the path taken follows the mode that is
            ' current when the button is pressed.
            If isTaskPaneSTARTmulti Then
                selobj = app.Selection
                ' The selection is late-bound; when it has no ShapeRange, such as a cell range,
                ' this line throws, the Catch logs it and no chart is formatted.
                shprng = CType(selobj.ShapeRange, Excel.ShapeRange)
                ' ShapeRange is a 1-based COM collection, so the loop runs 1 to Count and does
                ' nothing for an empty range.
                For shapeindex As Integer = 1 To shprng.Count
                    sh = shprng.Item(shapeindex)
                    ' Shapes of the selection that are not charts are skipped.
                    If sh.Type = MsoShapeType.msoChart Then
                        ch = sh.Chart
                        ' Each chart is passed in explicitly, and every chart in the selection
                        ' gets the same point index and the same Scenario.
                        VELBENO_ChartsMisc.VELBENO_Formatting.ChangeAxisFormatting(CbxPointMulti.SelectedIndex, Scenario, ch)
                        ' The chart reference is released on each pass so references do not pile
                        ' up across a large selection.
                        Release(ch)
                    End If
                    Release(sh)
                Next
            Else
                ' The single path passes no chart, so finding the target chart is left to
                ' ChangeAxisFormatting.
                VELBENO_ChartsMisc.VELBENO_Formatting.ChangeAxisFormatting(CbxPoint.SelectedIndex, Scenario)
            End If
        Catch ex As Exception
            ' The error is logged here and not rethrown, so the calling click handler's Catch does
            ' not see it. Charts formatted before the failure keep their new formatting.
            Log.Error(ex, "Error while axis formatting")
        Finally
            ' The Finally releases the last references held, including the ones left when the loop
            ' is interrupted by an exception.
            Release(ch)
            Release(sh)
            Release(shprng)
            Release(selobj)
        End Try

    End Sub

    ''' <summary>
    ''' The four axis buttons differ only in the scenario number, 1 to 4. Their captions are set
    ''' from the StyleActiveScenario settings each time the pane is shown.
    ''' </summary>
    Private Sub BtnAxis1_Click(sender As Object, e As EventArgs) Handles BtnAxis1.Click
        ' BEG and END entries bracket the call in the log. END is written even when formatting
        ' fails, because the Catch below swallows the exception.
        Log.InfoExtended("BEG", "BtnAxis1_Click")

        Try
            AxisFormat(1)
        Catch ex As Exception
            Log.Error(ex, "Error while Axis1 formatting")
        End Try

        Log.InfoExtended("END", "BtnAxis1_Click")
    End Sub

    Private Sub BtnAxis2_Click(sender As Object, e As EventArgs) Handles BtnAxis2.Click
        Log.InfoExtended("BEG", "BtnAxis2_Click")

        Try
            AxisFormat(2)
        Catch ex As Exception
            Log.Error(ex, "Error while Axis2 formatting")
        End Try

        Log.InfoExtended("END", "BtnAxis2_Click")
    End Sub

    Private Sub BtnAxis3_Click(sender As Object, e As EventArgs) Handles BtnAxis3.Click
        Log.InfoExtended("BEG", "BtnAxis3_Click")

        Try
            AxisFormat(3)
        Catch ex As Exception
            Log.Error(ex, "Error while Axis3 formatting")
        End Try

        Log.InfoExtended("END", "BtnAxis3_Click")
    End Sub

    Private Sub BtnAxis4_Click(sender As Object, e As EventArgs) Handles BtnAxis4.Click
        Log.InfoExtended("BEG", "BtnAxis4_Click")

        Try
            AxisFormat(4)
        Catch ex As Exception
            Log.Error(ex, "Error while Axis4 formatting")
        End Try

        Log.InfoExtended("END", "BtnAxis4_Click")
    End Sub

#End Region

#Region "Sum of previous bars"

    ''' <summary>
    ''' The bar picked in CbxPoint shows the sum of the UpDownSum previous bars; a second click
    ''' with the same count takes the sum off again (SumPreviousBars toggles).
    ''' </summary>
    Private Sub BtnSum_Click(sender As Object, e As EventArgs) Handles BtnSum.Click
        Log.InfoExtended("BEG", "BtnSum_Click")

        Try
            ' The bar comes from CbxPoint's index and the count from UpDownSum. UpDownSum_KeyPress
            ' sends the same pair of values when Enter is pressed.
            VELBENO_ChartsMisc.VELBENO_Formatting.SumPreviousBars(CbxPoint.SelectedIndex, CInt(UpDownSum.Value))
        Catch ex As Exception
            Log.Error(ex, "Error during summing previous bars")
        End Try

        Log.InfoExtended("END", "BtnSum_Click")
    End Sub

    ''' <summary>
    ''' A count of 0 clears the sum of the bar picked in CbxPoint.
    ''' </summary>
    Private Sub BtnDel_Click(sender As Object, e As EventArgs) Handles BtnDel.Click
        Log.InfoExtended("BEG", "BtnDel_Click")

        Try
            ' This uses the same bar index as BtnSum, so the sum that is removed is on the bar
            ' currently picked in CbxPoint.
            VELBENO_ChartsMisc.VELBENO_Formatting.SumPreviousBars(CbxPoint.SelectedIndex, 0)
        Catch ex As Exception
            Log.Error(ex, "Error during deleting sum of previous bars")
        End Try

        Log.InfoExtended("END", "BtnDel_Click")
    End Sub

    ''' <summary>
    ''' Only digits and control keys reach the count; Enter applies it as BtnSum does.
    ''' </summary>
    Private Sub UpDownSum_KeyPress(sender As Object, e As KeyPressEventArgs) Handles UpDownSum.KeyPress

        Try

            ' ChrW(Keys.Enter) is character 13, the carriage return that KeyPress delivers for the
            ' Enter key.
            If e.KeyChar = ChrW(Keys.Enter) Then
                ' Setting Handled keeps the Enter character from also being processed by the
                ' control itself.
                e.Handled = True
                VELBENO_ChartsMisc.VELBENO_Formatting.SumPreviousBars(CbxPoint.SelectedIndex, CInt(UpDownSum.Value))
            ElseIf Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
                ' Control characters such as Backspace are left unhandled so editing still works.
                ' Other non-digits, including a minus sign and decimal separators, are swallowed.
                e.Handled = True
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in UpDownSum_KeyPress event")
        End Try

    End Sub

#End Region

#Region "Markers"

    Private Sub BtnMarkerShow_Click(sender As Object, e As EventArgs) Handles BtnMarkerShow.Click
        Log.InfoExtended("BEG", "BtnMarkerShow_Click")

        Try
            ' Point 0 (the "all" entry) shows every marker of the series.
            VELBENO_ChartsMisc.VELBENO_Formatting.MarkerShowHide(CbxSeries.SelectedIndex, CbxPoint.SelectedIndex, CStr(CbxSeries.SelectedItem), True)
        Catch ex As Exception
            Log.Error(ex, "Error while showing markers")
        End Try

        Log.InfoExtended("END", "BtnMarkerShow_Click")
    End Sub

    Private Sub BtnMarkerHide_Click(sender As Object, e As EventArgs) Handles BtnMarkerHide.Click
        Log.InfoExtended("BEG", "BtnMarkerHide_Click")

        Try
            ' The arguments are the same as for the show button, but with False. CStr also turns
            ' the integer middle-layer items of a stacked list into text; for example, 2 becomes
            ' "2".
            VELBENO_ChartsMisc.VELBENO_Formatting.MarkerShowHide(CbxSeries.SelectedIndex, CbxPoint.SelectedIndex, CStr(CbxSeries.SelectedItem), False)
        Catch ex As Exception
            Log.Error(ex, "Error while hiding markers")
        End Try

        Log.InfoExtended("END", "BtnMarkerHide_Click")
    End Sub

#End Region

#Region "Stacked layer formats"

    ''' <summary>
    ''' Gives the stacked layer picked in CbxSeries the active stacked style of layer LayerStyle
    ''' (1 to 8: fill colour and pattern, border colour, weight, dash and line style): the whole
    ''' layer for the "all" entry of CbxPoint, otherwise only that point. The layer is the n-th
    ''' series of the chart that plots a "_DATA_PLOT" range, n = CbxSeries index + 1.
    ''' </summary>
    Private Sub LayerFormat(LayerStyle As Integer)

        Dim app As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim ch As Chart = Nothing
        Dim chShapes As Excel.Shapes = Nothing
        Dim chShape As Excel.Shape = Nothing
        Dim serColl As Excel.SeriesCollection = Nothing
        Dim ser As Excel.Series = Nothing
        Dim layerSer As Excel.Series = Nothing
        Dim pts As Excel.Points = Nothing
        Dim pt As Excel.Point = Nothing
        Dim fmt As Excel.ChartFormat = Nothing

        Try
            ' Exit Sub inside Try still runs the Finally block, which here has only Nothing
            ' references to release.
            If CbxSeries.SelectedIndex < 0 Then Exit Sub
            ' The active chart is formatted, not the selection. With no active chart, ch is
            ' Nothing, ch.Shapes throws, and the Catch logs the error.
            ch = app.ActiveChart
            chShapes = ch.Shapes
            chShape = chShapes.Item(1)
            ' A shape name with no "#" gives -1 here, so Substring throws and nothing is
            ' formatted. For a shape named "<PrefixCht>A#2", baseName becomes "<Prefix>A".
            Dim ind As Integer = chShape.Name.IndexOf("#")
            Dim baseName As String = Replace(chShape.Name.Substring(0, ind), PrefixCht, Prefix)

            serColl = ch.SeriesCollection
            Dim layerNo As Integer = 0
            ' Layers are counted only among series whose formula contains the "_DATA_PLOT" name,
            ' so other series do not shift the numbering. For example, if series 1 is a helper and
            ' series 2 and 3 plot data, CbxSeries index 1 selects item 3.
            For k As Integer = 1 To serColl.Count
                ser = serColl.Item(k)
                If ser.Formula.Contains(baseName & "_DATA_PLOT") Then
                    layerNo += 1
                    If layerNo = CbxSeries.SelectedIndex + 1 Then
                        ' The match moves into layerSer and ser is cleared, so the Finally block
                        ' releases this series once, through layerSer.
                        layerSer = ser
                        ser = Nothing
                        Exit For
                    End If
                End If
                ' Each series that does not match is released on its own pass.
                Release(ser)
            Next
            ' If fewer matching series exist than the picked index needs, layerSer stays Nothing
            ' and the method exits without formatting anything.
            If layerSer Is Nothing Then Exit Sub

            ' Index 0 is the "all" entry: the whole layer. Point n sits at index n.
            If CbxPoint.SelectedIndex > 0 Then
                pts = layerSer.Points
                ' Points is 1-based. Because combo index 0 is the "all" entry, combo index n maps
                ' directly to point n.
                pt = pts.Item(CbxPoint.SelectedIndex)
                fmt = pt.Format
            Else
                fmt = layerSer.Format
            End If

            ' LayerStyle 1 to 8 becomes the 0-based index 0 to 7, so button 3 passes 2.
            ' StackedStyle is passed as the style source for that index.
            VELBENO_Charts.FormatColumn(fmt, LayerStyle - 1, AddressOf VELBENO_Charts.StackedStyle)

        Catch ex As Exception
            Log.Error(ex, "Error while stacked layer formatting")
        Finally
            ' References are released children first, in the reverse order of how they were taken.
            Release(fmt)
            Release(pt)
            Release(pts)
            Release(layerSer)
            Release(ser)
            Release(serColl)
            Release(chShape)
            Release(chShapes)
            Release(ch)
        End Try

    End Sub

    ''' <summary>
    ''' The eight layer buttons differ only in LayerStyle, 1 to 8. Their captions come from the
    ''' StyleActiveStackedLayerName settings each time the pane is shown.
    ''' </summary>
    Private Sub BtnLayerFormat1_Click(sender As Object, e As EventArgs) Handles BtnLayerFormat1.Click
        Log.InfoExtended("BEG", "BtnLayerFormat1_Click")
        Try
            LayerFormat(1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerFormat1_Click event")
        End Try
        Log.InfoExtended("END", "BtnLayerFormat1_Click")
    End Sub

    Private Sub BtnLayerFormat2_Click(sender As Object, e As EventArgs) Handles BtnLayerFormat2.Click
        Log.InfoExtended("BEG", "BtnLayerFormat2_Click")
        Try
            LayerFormat(2)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerFormat2_Click event")
        End Try
        Log.InfoExtended("END", "BtnLayerFormat2_Click")
    End Sub

    Private Sub BtnLayerFormat3_Click(sender As Object, e As EventArgs) Handles BtnLayerFormat3.Click
        Log.InfoExtended("BEG", "BtnLayerFormat3_Click")
        Try
            LayerFormat(3)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerFormat3_Click event")
        End Try
        Log.InfoExtended("END", "BtnLayerFormat3_Click")
    End Sub

    Private Sub BtnLayerFormat4_Click(sender As Object, e As EventArgs) Handles BtnLayerFormat4.Click
        Log.InfoExtended("BEG", "BtnLayerFormat4_Click")
        Try
            LayerFormat(4)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerFormat4_Click event")
        End Try
        Log.InfoExtended("END", "BtnLayerFormat4_Click")
    End Sub

    Private Sub BtnLayerFormat5_Click(sender As Object, e As EventArgs) Handles BtnLayerFormat5.Click
        Log.InfoExtended("BEG", "BtnLayerFormat5_Click")
        Try
            LayerFormat(5)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerFormat5_Click event")
        End Try
        Log.InfoExtended("END", "BtnLayerFormat5_Click")
    End Sub

    Private Sub BtnLayerFormat6_Click(sender As Object, e As EventArgs) Handles BtnLayerFormat6.Click
        Log.InfoExtended("BEG", "BtnLayerFormat6_Click")
        Try
            LayerFormat(6)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerFormat6_Click event")
        End Try
        Log.InfoExtended("END", "BtnLayerFormat6_Click")
    End Sub

    Private Sub BtnLayerFormat7_Click(sender As Object, e As EventArgs) Handles BtnLayerFormat7.Click
        Log.InfoExtended("BEG", "BtnLayerFormat7_Click")
        Try
            LayerFormat(7)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerFormat7_Click event")
        End Try
        Log.InfoExtended("END", "BtnLayerFormat7_Click")
    End Sub

    Private Sub BtnLayerFormat8_Click(sender As Object, e As EventArgs) Handles BtnLayerFormat8.Click
        Log.InfoExtended("BEG", "BtnLayerFormat8_Click")
        Try
            LayerFormat(8)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerFormat8_Click event")
        End Try
        Log.InfoExtended("END", "BtnLayerFormat8_Click")
    End Sub

#End Region

#Region "Back, key handling and painting"

    Private Sub BtnBack_Click(sender As Object, e As EventArgs) Handles BtnBack.Click
        ' As the other chart panes go back: hide, clear the visibility, show the start pane.
        Me.Hide()
        ' Because this flag is cleared, the next ADXBeforeTaskPaneShow of this pane sets Visible
        ' to False and exits before reading any chart, until the flag is set again.
        VELBENO_Language.TaskPaneVisibility = False
        Global.PelreZo.AddinModule.CurrentInstance.VELBENOTaskPaneShowWrapperSTART(Global.PelreZo.AddinModule.CurrentInstance.TaskPaneChartStart)
    End Sub

    ''' <summary>
    ''' Typed characters are swallowed, so the lists can only be picked from.
    ''' </summary>
    Private Sub CbxList_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxSeries.KeyPress, CbxPoint.KeyPress, CbxCutPos.KeyPress, CbxCutNeg.KeyPress

        ' Every character is handled, Backspace included. Arrow keys raise no KeyPress, so they
        ' can still move through the list.
        e.Handled = True

    End Sub

    ''' <summary>
    ''' Draws a light grey border, one pixel wide, round the painted panel.
    ''' </summary>
    Private Sub Panel_Paint(sender As Object, e As PaintEventArgs) Handles PanelMain.Paint, PanelMainMulti.Paint, PanelHighlight.Paint, PanelFormatting.Paint, PanelStackedFormatting.Paint, PanelMarkers.Paint, PanelVariance.Paint, PanelOutliers.Paint, PanelWaterfall.Paint
        Try
            ' The Handles list attaches only panels, so this cast matches every sender. A failure
            ' would be logged by the Catch.
            Dim pnl As Panel = CType(sender, Panel)
            ' Using disposes the pen after each paint, so GDI resources do not build up over
            ' repeated repaints.
            Using pen As New Pen(Color.LightGray, 1)
                ' Width - 1 and Height - 1 keep the right and bottom edges inside the panel. For a
                ' 300 by 85 panel, the rectangle runs from (0,0) to (299,84).
                e.Graphics.DrawRectangle(pen, New System.Drawing.Rectangle(0, 0, pnl.Width - 1, pnl.Height - 1))
            End Using
        Catch ex As Exception
            Log.Error(ex, "Error in Panel_Paint event")
        End Try
    End Sub

    Private Sub TaskPaneChartGeneral_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Try
            ' The pane border is drawn on every repaint. FirstRun is cleared after the first paint.
            Using pen As New Pen(Color.LightGray, 1)
                e.Graphics.DrawRectangle(pen, New System.Drawing.Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End Using
            ' ADXBeforeTaskPaneShow sets FirstRun to True on every show, so it stays True only
            ' until the first paint after a show.
            If FirstRun Then
                FirstRun = False
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in TaskPaneChartGeneral_Paint event")
        End Try
    End Sub

#End Region

End Class
