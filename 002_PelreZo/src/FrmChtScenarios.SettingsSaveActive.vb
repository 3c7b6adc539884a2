Imports Microsoft.Office.Interop.Excel
Imports NLog

Partial Public Class FrmChtScenarios
    Inherits System.Windows.Forms.Form

#Region "Class variables"
#End Region

#Region " Private methods "

    ''' <summary>
    ''' Copy the chosen style into the active style settings
    ''' </summary>
    Private Sub SettingsSaveActive(Style As Integer)

        ' Properties are copied one at a time. If an exception is thrown partway through, the
        ' properties already assigned hold the new style's values and the rest keep the old ones,
        ' so the active set can end up mixing two styles. This method only assigns values through
        ' My.Settings and makes no Save call of its own.
        Try
            ' Only Style values 0 to 4 are handled and there is no Case Else. Any other value
            ' changes nothing and logs nothing, so the active settings keep whatever they held
            ' before.
            Select Case Style
                ' Each case writes the same 60 active properties: 4 scenario names plus 14
                ' properties for each of 4 series (4 + 4 × 14 = 60). Because every handled style
                ' overwrites the full set, no active property is left over from a style chosen
                ' earlier.
                Case 0
                    ' The scenario slots are fixed by position: slot 1 takes Actual, slot 2 Past,
                    ' slot 3 Forecast and slot 4 Budget. Every case repeats this mapping, so
                    ' anything reading StyleActiveScenarioN depends on this order.
                    My.Settings.StyleActiveScenario1 = My.Settings.ChartScenarioActual0
                    ' The scenario sources use the ChartScenario prefix rather than StyleN. Their
                    ' style number sits at the end of the name, so ChartScenarioPast0 belongs to
                    ' style 0. In StyleActiveScenario2 the trailing 2 is the slot instead, so the
                    ' two trailing digits in a scenario line mean different things and agree only
                    ' by chance, as in case 2, slot 2.
                    My.Settings.StyleActiveScenario2 = My.Settings.ChartScenarioPast0
                    ' Nothing here compares the four scenario values. If a style's Actual and
                    ' Forecast settings hold the same text, two active slots receive the same
                    ' name.
                    My.Settings.StyleActiveScenario3 = My.Settings.ChartScenarioForecast0
                    ' Budget is the last of the four scenario writes. From here on every source
                    ' name in this case starts with Style0 and only the per-series properties
                    ' remain.
                    My.Settings.StyleActiveScenario4 = My.Settings.ChartScenarioBudget0
                    ' In the source names, the digit after "Style" is the style number and the
                    ' trailing digit is the series number, 1 to 4. For example, the line color for
                    ' style 2, series 3 comes from Style2LineColor3 and lands in
                    ' StyleActiveLineColor3.
                    My.Settings.StyleActiveColumnFillColor1 = My.Settings.Style0ColumnFillColor1
                    ' The fill pattern travels with the fill color, so once the case finishes a
                    ' series' column fill comes from one style. Column fill is the only group with
                    ' two properties. The line, marker and column outline groups carry four each,
                    ' which gives 2 + 4 + 4 + 4 = 14 per series.
                    My.Settings.StyleActiveColumnFillPattern1 = My.Settings.Style0ColumnFillPattern1
                    ' The line group is color, pattern, style and size, in that order. The marker
                    ' group and the column outline group below reuse the same four attributes in
                    ' the same order, so the three groups line up when compared side by side.
                    My.Settings.StyleActiveLineColor1 = My.Settings.Style0LineColor1
                    My.Settings.StyleActiveLinePattern1 = My.Settings.Style0LinePattern1
                    My.Settings.StyleActiveLineStyle1 = My.Settings.Style0LineStyle1
                    ' LineSize1 closes the line group for series 1, and the next four writes set
                    ' the markers of the same series.
                    My.Settings.StyleActiveLineSize1 = My.Settings.Style0LineSize1
                    ' Marker properties are stored apart from line properties, so a style can give
                    ' a series a marker color that differs from its line color. The method copies
                    ' both as stored without comparing them.
                    My.Settings.StyleActiveMarkerColor1 = My.Settings.Style0MarkerColor1
                    My.Settings.StyleActiveMarkerPattern1 = My.Settings.Style0MarkerPattern1
                    My.Settings.StyleActiveMarkerStyle1 = My.Settings.Style0MarkerStyle1
                    ' MarkerSize1 ends the marker group. The column outline group that follows
                    ' supplies the last four of the 14 writes for series 1.
                    My.Settings.StyleActiveMarkerSize1 = My.Settings.Style0MarkerSize1
                    ' The ColumnLine properties are kept apart from the Line properties above, so
                    ' a series holds one set of outline values for its columns and a separate set
                    ' for its line.
                    My.Settings.StyleActiveColumnLineColor1 = My.Settings.Style0ColumnLineColor1
                    ' The column outline pattern, style and size come from the Style0ColumnLine
                    ' settings and never from Style0Line, so changing a style's line width leaves
                    ' its column borders as they were.
                    My.Settings.StyleActiveColumnLinePattern1 = My.Settings.Style0ColumnLinePattern1
                    My.Settings.StyleActiveColumnLineStyle1 = My.Settings.Style0ColumnLineStyle1
                    ' After this write, series 1 holds all 14 values of style 0. Together with the
                    ' 4 scenario writes, that is 18 of the 60 assignments in this case.
                    My.Settings.StyleActiveColumnLineSize1 = My.Settings.Style0ColumnLineSize1
                    ' Series 2 lists the same 14 properties in the same order as series 1: column
                    ' fill, line, marker, then column outline. Keeping that order makes the blocks
                    ' and cases easy to compare line by line.
                    My.Settings.StyleActiveColumnFillColor2 = My.Settings.Style0ColumnFillColor2
                    ' In each assignment of this case the series digit of the target matches the
                    ' series digit of the source, so series 2 never receives series 1 values. An
                    ' edit that breaks this pairing would still compile and run, and would mix the
                    ' series without any error or log entry.
                    My.Settings.StyleActiveColumnFillPattern2 = My.Settings.Style0ColumnFillPattern2
                    My.Settings.StyleActiveLineColor2 = My.Settings.Style0LineColor2
                    My.Settings.StyleActiveLinePattern2 = My.Settings.Style0LinePattern2
                    My.Settings.StyleActiveLineStyle2 = My.Settings.Style0LineStyle2
                    My.Settings.StyleActiveLineSize2 = My.Settings.Style0LineSize2
                    My.Settings.StyleActiveMarkerColor2 = My.Settings.Style0MarkerColor2
                    My.Settings.StyleActiveMarkerPattern2 = My.Settings.Style0MarkerPattern2
                    My.Settings.StyleActiveMarkerStyle2 = My.Settings.Style0MarkerStyle2
                    ' MarkerSize2 is the tenth of the 14 writes for series 2. The four column
                    ' outline writes that finish the series follow.
                    My.Settings.StyleActiveMarkerSize2 = My.Settings.Style0MarkerSize2
                    My.Settings.StyleActiveColumnLineColor2 = My.Settings.Style0ColumnLineColor2
                    My.Settings.StyleActiveColumnLinePattern2 = My.Settings.Style0ColumnLinePattern2
                    My.Settings.StyleActiveColumnLineStyle2 = My.Settings.Style0ColumnLineStyle2
                    ' Series 2 is complete here: 4 + 2 × 14 = 32 writes are done, and 28 remain
                    ' for series 3 and 4.
                    My.Settings.StyleActiveColumnLineSize2 = My.Settings.Style0ColumnLineSize2
                    ' Series 3 follows the same 14-property order.
                    My.Settings.StyleActiveColumnFillColor3 = My.Settings.Style0ColumnFillColor3
                    ' As in the first two series, every source in this case carries the style
                    ' number 0. No case reads a source from a style number other than its own, and
                    ' the scenario sources follow the same rule.
                    My.Settings.StyleActiveColumnFillPattern3 = My.Settings.Style0ColumnFillPattern3
                    My.Settings.StyleActiveLineColor3 = My.Settings.Style0LineColor3
                    My.Settings.StyleActiveLinePattern3 = My.Settings.Style0LinePattern3
                    My.Settings.StyleActiveLineStyle3 = My.Settings.Style0LineStyle3
                    My.Settings.StyleActiveLineSize3 = My.Settings.Style0LineSize3
                    My.Settings.StyleActiveMarkerColor3 = My.Settings.Style0MarkerColor3
                    My.Settings.StyleActiveMarkerPattern3 = My.Settings.Style0MarkerPattern3
                    My.Settings.StyleActiveMarkerStyle3 = My.Settings.Style0MarkerStyle3
                    My.Settings.StyleActiveMarkerSize3 = My.Settings.Style0MarkerSize3
                    My.Settings.StyleActiveColumnLineColor3 = My.Settings.Style0ColumnLineColor3
                    My.Settings.StyleActiveColumnLinePattern3 = My.Settings.Style0ColumnLinePattern3
                    My.Settings.StyleActiveColumnLineStyle3 = My.Settings.Style0ColumnLineStyle3
                    ' After series 3, 4 + 3 × 14 = 46 of the 60 writes are done.
                    My.Settings.StyleActiveColumnLineSize3 = My.Settings.Style0ColumnLineSize3
                    ' Series 4 is the last series copied. No series beyond 4 exists in any case.
                    My.Settings.StyleActiveColumnFillColor4 = My.Settings.Style0ColumnFillColor4
                    My.Settings.StyleActiveColumnFillPattern4 = My.Settings.Style0ColumnFillPattern4
                    My.Settings.StyleActiveLineColor4 = My.Settings.Style0LineColor4
                    My.Settings.StyleActiveLinePattern4 = My.Settings.Style0LinePattern4
                    My.Settings.StyleActiveLineStyle4 = My.Settings.Style0LineStyle4
                    My.Settings.StyleActiveLineSize4 = My.Settings.Style0LineSize4
                    My.Settings.StyleActiveMarkerColor4 = My.Settings.Style0MarkerColor4
                    My.Settings.StyleActiveMarkerPattern4 = My.Settings.Style0MarkerPattern4
                    My.Settings.StyleActiveMarkerStyle4 = My.Settings.Style0MarkerStyle4
                    My.Settings.StyleActiveMarkerSize4 = My.Settings.Style0MarkerSize4
                    My.Settings.StyleActiveColumnLineColor4 = My.Settings.Style0ColumnLineColor4
                    My.Settings.StyleActiveColumnLinePattern4 = My.Settings.Style0ColumnLinePattern4
                    My.Settings.StyleActiveColumnLineStyle4 = My.Settings.Style0ColumnLineStyle4
                    ' This is the final write of case 0. Control then leaves the Select Case and
                    ' the Try without reaching the Catch, and the method returns with no log entry
                    ' for a successful copy.
                    My.Settings.StyleActiveColumnLineSize4 = My.Settings.Style0ColumnLineSize4
                ' Same layout as case 0, with every source name taking the style number 1. A
                ' property added to one case has to be added to all five. One new per-series
                ' property means 4 series × 5 cases = 20 new lines.
                Case 1
                    ' Visual Basic runs only the matching Case branch and never falls through to
                    ' the next one. A call with Style = 1 therefore executes exactly these 60
                    ' assignments and none from cases 0, 2, 3 or 4.
                    My.Settings.StyleActiveScenario1 = My.Settings.ChartScenarioActual1
                    My.Settings.StyleActiveScenario2 = My.Settings.ChartScenarioPast1
                    My.Settings.StyleActiveScenario3 = My.Settings.ChartScenarioForecast1
                    My.Settings.StyleActiveScenario4 = My.Settings.ChartScenarioBudget1
                    ' The targets here are the same StyleActive properties that case 0 writes.
                    ' Calling with Style = 0 and then with Style = 1 therefore leaves only the
                    ' style 1 values in place.
                    My.Settings.StyleActiveColumnFillColor1 = My.Settings.Style1ColumnFillColor1
                    My.Settings.StyleActiveColumnFillPattern1 = My.Settings.Style1ColumnFillPattern1
                    My.Settings.StyleActiveLineColor1 = My.Settings.Style1LineColor1
                    My.Settings.StyleActiveLinePattern1 = My.Settings.Style1LinePattern1
                    My.Settings.StyleActiveLineStyle1 = My.Settings.Style1LineStyle1
                    My.Settings.StyleActiveLineSize1 = My.Settings.Style1LineSize1
                    My.Settings.StyleActiveMarkerColor1 = My.Settings.Style1MarkerColor1
                    My.Settings.StyleActiveMarkerPattern1 = My.Settings.Style1MarkerPattern1
                    My.Settings.StyleActiveMarkerStyle1 = My.Settings.Style1MarkerStyle1
                    My.Settings.StyleActiveMarkerSize1 = My.Settings.Style1MarkerSize1
                    My.Settings.StyleActiveColumnLineColor1 = My.Settings.Style1ColumnLineColor1
                    My.Settings.StyleActiveColumnLinePattern1 = My.Settings.Style1ColumnLinePattern1
                    My.Settings.StyleActiveColumnLineStyle1 = My.Settings.Style1ColumnLineStyle1
                    My.Settings.StyleActiveColumnLineSize1 = My.Settings.Style1ColumnLineSize1
                    ' Series 2 of style 1 starts here, again with the two fill properties first.
                    My.Settings.StyleActiveColumnFillColor2 = My.Settings.Style1ColumnFillColor2
                    My.Settings.StyleActiveColumnFillPattern2 = My.Settings.Style1ColumnFillPattern2
                    My.Settings.StyleActiveLineColor2 = My.Settings.Style1LineColor2
                    My.Settings.StyleActiveLinePattern2 = My.Settings.Style1LinePattern2
                    My.Settings.StyleActiveLineStyle2 = My.Settings.Style1LineStyle2
                    My.Settings.StyleActiveLineSize2 = My.Settings.Style1LineSize2
                    My.Settings.StyleActiveMarkerColor2 = My.Settings.Style1MarkerColor2
                    My.Settings.StyleActiveMarkerPattern2 = My.Settings.Style1MarkerPattern2
                    My.Settings.StyleActiveMarkerStyle2 = My.Settings.Style1MarkerStyle2
                    My.Settings.StyleActiveMarkerSize2 = My.Settings.Style1MarkerSize2
                    My.Settings.StyleActiveColumnLineColor2 = My.Settings.Style1ColumnLineColor2
                    My.Settings.StyleActiveColumnLinePattern2 = My.Settings.Style1ColumnLinePattern2
                    My.Settings.StyleActiveColumnLineStyle2 = My.Settings.Style1ColumnLineStyle2
                    My.Settings.StyleActiveColumnLineSize2 = My.Settings.Style1ColumnLineSize2
                    ' Series 3 begins after 4 + 2 × 14 = 32 writes, the same offset as in case 0.
                    My.Settings.StyleActiveColumnFillColor3 = My.Settings.Style1ColumnFillColor3
                    My.Settings.StyleActiveColumnFillPattern3 = My.Settings.Style1ColumnFillPattern3
                    My.Settings.StyleActiveLineColor3 = My.Settings.Style1LineColor3
                    My.Settings.StyleActiveLinePattern3 = My.Settings.Style1LinePattern3
                    My.Settings.StyleActiveLineStyle3 = My.Settings.Style1LineStyle3
                    My.Settings.StyleActiveLineSize3 = My.Settings.Style1LineSize3
                    My.Settings.StyleActiveMarkerColor3 = My.Settings.Style1MarkerColor3
                    My.Settings.StyleActiveMarkerPattern3 = My.Settings.Style1MarkerPattern3
                    My.Settings.StyleActiveMarkerStyle3 = My.Settings.Style1MarkerStyle3
                    My.Settings.StyleActiveMarkerSize3 = My.Settings.Style1MarkerSize3
                    My.Settings.StyleActiveColumnLineColor3 = My.Settings.Style1ColumnLineColor3
                    My.Settings.StyleActiveColumnLinePattern3 = My.Settings.Style1ColumnLinePattern3
                    My.Settings.StyleActiveColumnLineStyle3 = My.Settings.Style1ColumnLineStyle3
                    My.Settings.StyleActiveColumnLineSize3 = My.Settings.Style1ColumnLineSize3
                    ' The series 4 block starts at write 47 of 60 and runs to the end of the case.
                    My.Settings.StyleActiveColumnFillColor4 = My.Settings.Style1ColumnFillColor4
                    My.Settings.StyleActiveColumnFillPattern4 = My.Settings.Style1ColumnFillPattern4
                    My.Settings.StyleActiveLineColor4 = My.Settings.Style1LineColor4
                    My.Settings.StyleActiveLinePattern4 = My.Settings.Style1LinePattern4
                    My.Settings.StyleActiveLineStyle4 = My.Settings.Style1LineStyle4
                    My.Settings.StyleActiveLineSize4 = My.Settings.Style1LineSize4
                    My.Settings.StyleActiveMarkerColor4 = My.Settings.Style1MarkerColor4
                    My.Settings.StyleActiveMarkerPattern4 = My.Settings.Style1MarkerPattern4
                    My.Settings.StyleActiveMarkerStyle4 = My.Settings.Style1MarkerStyle4
                    My.Settings.StyleActiveMarkerSize4 = My.Settings.Style1MarkerSize4
                    My.Settings.StyleActiveColumnLineColor4 = My.Settings.Style1ColumnLineColor4
                    My.Settings.StyleActiveColumnLinePattern4 = My.Settings.Style1ColumnLinePattern4
                    My.Settings.StyleActiveColumnLineStyle4 = My.Settings.Style1ColumnLineStyle4
                    ' This is the last write of case 1. Like case 0, it makes 60 assignments,
                    ' matching case 0 line for line with only the style digit changed.
                    My.Settings.StyleActiveColumnLineSize4 = My.Settings.Style1ColumnLineSize4
                ' Same layout as case 0, with sources using style number 2.
                Case 2
                    ' Calling the method twice with Style = 2 writes the same 60 values both
                    ' times, so a repeated call leaves the active settings exactly as the first
                    ' call did.
                    My.Settings.StyleActiveScenario1 = My.Settings.ChartScenarioActual2
                    My.Settings.StyleActiveScenario2 = My.Settings.ChartScenarioPast2
                    My.Settings.StyleActiveScenario3 = My.Settings.ChartScenarioForecast2
                    My.Settings.StyleActiveScenario4 = My.Settings.ChartScenarioBudget2
                    ' No StyleActive property is read anywhere in this method, and no Style2
                    ' source is written. The order of these assignments therefore does not change
                    ' the final values. It matters only for which properties are already updated
                    ' if an exception stops the case.
                    My.Settings.StyleActiveColumnFillColor1 = My.Settings.Style2ColumnFillColor1
                    My.Settings.StyleActiveColumnFillPattern1 = My.Settings.Style2ColumnFillPattern1
                    My.Settings.StyleActiveLineColor1 = My.Settings.Style2LineColor1
                    My.Settings.StyleActiveLinePattern1 = My.Settings.Style2LinePattern1
                    My.Settings.StyleActiveLineStyle1 = My.Settings.Style2LineStyle1
                    My.Settings.StyleActiveLineSize1 = My.Settings.Style2LineSize1
                    My.Settings.StyleActiveMarkerColor1 = My.Settings.Style2MarkerColor1
                    My.Settings.StyleActiveMarkerPattern1 = My.Settings.Style2MarkerPattern1
                    My.Settings.StyleActiveMarkerStyle1 = My.Settings.Style2MarkerStyle1
                    My.Settings.StyleActiveMarkerSize1 = My.Settings.Style2MarkerSize1
                    My.Settings.StyleActiveColumnLineColor1 = My.Settings.Style2ColumnLineColor1
                    My.Settings.StyleActiveColumnLinePattern1 = My.Settings.Style2ColumnLinePattern1
                    My.Settings.StyleActiveColumnLineStyle1 = My.Settings.Style2ColumnLineStyle1
                    My.Settings.StyleActiveColumnLineSize1 = My.Settings.Style2ColumnLineSize1
                    My.Settings.StyleActiveColumnFillColor2 = My.Settings.Style2ColumnFillColor2
                    My.Settings.StyleActiveColumnFillPattern2 = My.Settings.Style2ColumnFillPattern2
                    My.Settings.StyleActiveLineColor2 = My.Settings.Style2LineColor2
                    My.Settings.StyleActiveLinePattern2 = My.Settings.Style2LinePattern2
                    My.Settings.StyleActiveLineStyle2 = My.Settings.Style2LineStyle2
                    My.Settings.StyleActiveLineSize2 = My.Settings.Style2LineSize2
                    My.Settings.StyleActiveMarkerColor2 = My.Settings.Style2MarkerColor2
                    My.Settings.StyleActiveMarkerPattern2 = My.Settings.Style2MarkerPattern2
                    My.Settings.StyleActiveMarkerStyle2 = My.Settings.Style2MarkerStyle2
                    ' Suppose this MarkerSize2 write is the one that throws. By then 4 scenario
                    ' writes, the 14 of series 1 and the first 9 of series 2 already hold style 2
                    ' values, 27 in all. The other 33 keep their earlier values, and the Catch
                    ' logs the error.
                    My.Settings.StyleActiveMarkerSize2 = My.Settings.Style2MarkerSize2
                    My.Settings.StyleActiveColumnLineColor2 = My.Settings.Style2ColumnLineColor2
                    My.Settings.StyleActiveColumnLinePattern2 = My.Settings.Style2ColumnLinePattern2
                    My.Settings.StyleActiveColumnLineStyle2 = My.Settings.Style2ColumnLineStyle2
                    My.Settings.StyleActiveColumnLineSize2 = My.Settings.Style2ColumnLineSize2
                    My.Settings.StyleActiveColumnFillColor3 = My.Settings.Style2ColumnFillColor3
                    My.Settings.StyleActiveColumnFillPattern3 = My.Settings.Style2ColumnFillPattern3
                    My.Settings.StyleActiveLineColor3 = My.Settings.Style2LineColor3
                    My.Settings.StyleActiveLinePattern3 = My.Settings.Style2LinePattern3
                    My.Settings.StyleActiveLineStyle3 = My.Settings.Style2LineStyle3
                    My.Settings.StyleActiveLineSize3 = My.Settings.Style2LineSize3
                    My.Settings.StyleActiveMarkerColor3 = My.Settings.Style2MarkerColor3
                    My.Settings.StyleActiveMarkerPattern3 = My.Settings.Style2MarkerPattern3
                    My.Settings.StyleActiveMarkerStyle3 = My.Settings.Style2MarkerStyle3
                    My.Settings.StyleActiveMarkerSize3 = My.Settings.Style2MarkerSize3
                    My.Settings.StyleActiveColumnLineColor3 = My.Settings.Style2ColumnLineColor3
                    My.Settings.StyleActiveColumnLinePattern3 = My.Settings.Style2ColumnLinePattern3
                    My.Settings.StyleActiveColumnLineStyle3 = My.Settings.Style2ColumnLineStyle3
                    ' Series 3 of style 2 ends here, and only the 14 writes for series 4 remain in
                    ' this case.
                    My.Settings.StyleActiveColumnLineSize3 = My.Settings.Style2ColumnLineSize3
                    My.Settings.StyleActiveColumnFillColor4 = My.Settings.Style2ColumnFillColor4
                    My.Settings.StyleActiveColumnFillPattern4 = My.Settings.Style2ColumnFillPattern4
                    My.Settings.StyleActiveLineColor4 = My.Settings.Style2LineColor4
                    My.Settings.StyleActiveLinePattern4 = My.Settings.Style2LinePattern4
                    My.Settings.StyleActiveLineStyle4 = My.Settings.Style2LineStyle4
                    My.Settings.StyleActiveLineSize4 = My.Settings.Style2LineSize4
                    My.Settings.StyleActiveMarkerColor4 = My.Settings.Style2MarkerColor4
                    My.Settings.StyleActiveMarkerPattern4 = My.Settings.Style2MarkerPattern4
                    My.Settings.StyleActiveMarkerStyle4 = My.Settings.Style2MarkerStyle4
                    My.Settings.StyleActiveMarkerSize4 = My.Settings.Style2MarkerSize4
                    My.Settings.StyleActiveColumnLineColor4 = My.Settings.Style2ColumnLineColor4
                    My.Settings.StyleActiveColumnLinePattern4 = My.Settings.Style2ColumnLinePattern4
                    My.Settings.StyleActiveColumnLineStyle4 = My.Settings.Style2ColumnLineStyle4
                    ' This is the final write of case 2. The next statement reached is End Select,
                    ' and the method then returns.
                    My.Settings.StyleActiveColumnLineSize4 = My.Settings.Style2ColumnLineSize4
                ' Same layout as case 0, with sources using style number 3.
                Case 3
                    My.Settings.StyleActiveScenario1 = My.Settings.ChartScenarioActual3
                    My.Settings.StyleActiveScenario2 = My.Settings.ChartScenarioPast3
                    My.Settings.StyleActiveScenario3 = My.Settings.ChartScenarioForecast3
                    My.Settings.StyleActiveScenario4 = My.Settings.ChartScenarioBudget3
                    ' In this case the digit after Style is 3 and the trailing digit is the
                    ' series, so Style3ColumnFillColor1 is style 3, series 1, and it lands in
                    ' StyleActiveColumnFillColor1.
                    My.Settings.StyleActiveColumnFillColor1 = My.Settings.Style3ColumnFillColor1
                    My.Settings.StyleActiveColumnFillPattern1 = My.Settings.Style3ColumnFillPattern1
                    My.Settings.StyleActiveLineColor1 = My.Settings.Style3LineColor1
                    My.Settings.StyleActiveLinePattern1 = My.Settings.Style3LinePattern1
                    My.Settings.StyleActiveLineStyle1 = My.Settings.Style3LineStyle1
                    My.Settings.StyleActiveLineSize1 = My.Settings.Style3LineSize1
                    My.Settings.StyleActiveMarkerColor1 = My.Settings.Style3MarkerColor1
                    My.Settings.StyleActiveMarkerPattern1 = My.Settings.Style3MarkerPattern1
                    My.Settings.StyleActiveMarkerStyle1 = My.Settings.Style3MarkerStyle1
                    My.Settings.StyleActiveMarkerSize1 = My.Settings.Style3MarkerSize1
                    ' The column outline group of series 1 follows the marker group here too. Each
                    ' property therefore sits at the same position within every case, so the cases
                    ' can be compared directly.
                    My.Settings.StyleActiveColumnLineColor1 = My.Settings.Style3ColumnLineColor1
                    My.Settings.StyleActiveColumnLinePattern1 = My.Settings.Style3ColumnLinePattern1
                    My.Settings.StyleActiveColumnLineStyle1 = My.Settings.Style3ColumnLineStyle1
                    My.Settings.StyleActiveColumnLineSize1 = My.Settings.Style3ColumnLineSize1
                    My.Settings.StyleActiveColumnFillColor2 = My.Settings.Style3ColumnFillColor2
                    My.Settings.StyleActiveColumnFillPattern2 = My.Settings.Style3ColumnFillPattern2
                    My.Settings.StyleActiveLineColor2 = My.Settings.Style3LineColor2
                    My.Settings.StyleActiveLinePattern2 = My.Settings.Style3LinePattern2
                    My.Settings.StyleActiveLineStyle2 = My.Settings.Style3LineStyle2
                    My.Settings.StyleActiveLineSize2 = My.Settings.Style3LineSize2
                    My.Settings.StyleActiveMarkerColor2 = My.Settings.Style3MarkerColor2
                    My.Settings.StyleActiveMarkerPattern2 = My.Settings.Style3MarkerPattern2
                    My.Settings.StyleActiveMarkerStyle2 = My.Settings.Style3MarkerStyle2
                    My.Settings.StyleActiveMarkerSize2 = My.Settings.Style3MarkerSize2
                    My.Settings.StyleActiveColumnLineColor2 = My.Settings.Style3ColumnLineColor2
                    My.Settings.StyleActiveColumnLinePattern2 = My.Settings.Style3ColumnLinePattern2
                    My.Settings.StyleActiveColumnLineStyle2 = My.Settings.Style3ColumnLineStyle2
                    My.Settings.StyleActiveColumnLineSize2 = My.Settings.Style3ColumnLineSize2
                    ' For series 3 of style 3 both digits in the source name are 3, as in
                    ' Style3ColumnFillColor3. The first digit is still the style and the last is
                    ' still the series.
                    My.Settings.StyleActiveColumnFillColor3 = My.Settings.Style3ColumnFillColor3
                    My.Settings.StyleActiveColumnFillPattern3 = My.Settings.Style3ColumnFillPattern3
                    My.Settings.StyleActiveLineColor3 = My.Settings.Style3LineColor3
                    My.Settings.StyleActiveLinePattern3 = My.Settings.Style3LinePattern3
                    My.Settings.StyleActiveLineStyle3 = My.Settings.Style3LineStyle3
                    My.Settings.StyleActiveLineSize3 = My.Settings.Style3LineSize3
                    My.Settings.StyleActiveMarkerColor3 = My.Settings.Style3MarkerColor3
                    My.Settings.StyleActiveMarkerPattern3 = My.Settings.Style3MarkerPattern3
                    My.Settings.StyleActiveMarkerStyle3 = My.Settings.Style3MarkerStyle3
                    My.Settings.StyleActiveMarkerSize3 = My.Settings.Style3MarkerSize3
                    My.Settings.StyleActiveColumnLineColor3 = My.Settings.Style3ColumnLineColor3
                    My.Settings.StyleActiveColumnLinePattern3 = My.Settings.Style3ColumnLinePattern3
                    My.Settings.StyleActiveColumnLineStyle3 = My.Settings.Style3ColumnLineStyle3
                    My.Settings.StyleActiveColumnLineSize3 = My.Settings.Style3ColumnLineSize3
                    My.Settings.StyleActiveColumnFillColor4 = My.Settings.Style3ColumnFillColor4
                    My.Settings.StyleActiveColumnFillPattern4 = My.Settings.Style3ColumnFillPattern4
                    My.Settings.StyleActiveLineColor4 = My.Settings.Style3LineColor4
                    My.Settings.StyleActiveLinePattern4 = My.Settings.Style3LinePattern4
                    My.Settings.StyleActiveLineStyle4 = My.Settings.Style3LineStyle4
                    My.Settings.StyleActiveLineSize4 = My.Settings.Style3LineSize4
                    My.Settings.StyleActiveMarkerColor4 = My.Settings.Style3MarkerColor4
                    My.Settings.StyleActiveMarkerPattern4 = My.Settings.Style3MarkerPattern4
                    My.Settings.StyleActiveMarkerStyle4 = My.Settings.Style3MarkerStyle4
                    My.Settings.StyleActiveMarkerSize4 = My.Settings.Style3MarkerSize4
                    My.Settings.StyleActiveColumnLineColor4 = My.Settings.Style3ColumnLineColor4
                    My.Settings.StyleActiveColumnLinePattern4 = My.Settings.Style3ColumnLinePattern4
                    My.Settings.StyleActiveColumnLineStyle4 = My.Settings.Style3ColumnLineStyle4
                    ' Case 3 ends with the column outline size for series 4, as every other case
                    ' does.
                    My.Settings.StyleActiveColumnLineSize4 = My.Settings.Style3ColumnLineSize4
                ' Same layout as case 0, with sources using style number 4. This is the highest
                ' style number the method accepts.
                Case 4
                    ' A call with Style = 4 runs these lines. Style 4 is handled like the others:
                    ' 4 scenario writes followed by 4 × 14 = 56 series writes.
                    My.Settings.StyleActiveScenario1 = My.Settings.ChartScenarioActual4
                    My.Settings.StyleActiveScenario2 = My.Settings.ChartScenarioPast4
                    My.Settings.StyleActiveScenario3 = My.Settings.ChartScenarioForecast4
                    My.Settings.StyleActiveScenario4 = My.Settings.ChartScenarioBudget4
                    My.Settings.StyleActiveColumnFillColor1 = My.Settings.Style4ColumnFillColor1
                    My.Settings.StyleActiveColumnFillPattern1 = My.Settings.Style4ColumnFillPattern1
                    My.Settings.StyleActiveLineColor1 = My.Settings.Style4LineColor1
                    My.Settings.StyleActiveLinePattern1 = My.Settings.Style4LinePattern1
                    My.Settings.StyleActiveLineStyle1 = My.Settings.Style4LineStyle1
                    My.Settings.StyleActiveLineSize1 = My.Settings.Style4LineSize1
                    My.Settings.StyleActiveMarkerColor1 = My.Settings.Style4MarkerColor1
                    My.Settings.StyleActiveMarkerPattern1 = My.Settings.Style4MarkerPattern1
                    My.Settings.StyleActiveMarkerStyle1 = My.Settings.Style4MarkerStyle1
                    My.Settings.StyleActiveMarkerSize1 = My.Settings.Style4MarkerSize1
                    My.Settings.StyleActiveColumnLineColor1 = My.Settings.Style4ColumnLineColor1
                    My.Settings.StyleActiveColumnLinePattern1 = My.Settings.Style4ColumnLinePattern1
                    My.Settings.StyleActiveColumnLineStyle1 = My.Settings.Style4ColumnLineStyle1
                    My.Settings.StyleActiveColumnLineSize1 = My.Settings.Style4ColumnLineSize1
                    ' Series 2 of style 4 starts at write 19, the same offset at which series 2
                    ' starts in every case.
                    My.Settings.StyleActiveColumnFillColor2 = My.Settings.Style4ColumnFillColor2
                    My.Settings.StyleActiveColumnFillPattern2 = My.Settings.Style4ColumnFillPattern2
                    My.Settings.StyleActiveLineColor2 = My.Settings.Style4LineColor2
                    My.Settings.StyleActiveLinePattern2 = My.Settings.Style4LinePattern2
                    My.Settings.StyleActiveLineStyle2 = My.Settings.Style4LineStyle2
                    My.Settings.StyleActiveLineSize2 = My.Settings.Style4LineSize2
                    My.Settings.StyleActiveMarkerColor2 = My.Settings.Style4MarkerColor2
                    My.Settings.StyleActiveMarkerPattern2 = My.Settings.Style4MarkerPattern2
                    My.Settings.StyleActiveMarkerStyle2 = My.Settings.Style4MarkerStyle2
                    My.Settings.StyleActiveMarkerSize2 = My.Settings.Style4MarkerSize2
                    My.Settings.StyleActiveColumnLineColor2 = My.Settings.Style4ColumnLineColor2
                    My.Settings.StyleActiveColumnLinePattern2 = My.Settings.Style4ColumnLinePattern2
                    My.Settings.StyleActiveColumnLineStyle2 = My.Settings.Style4ColumnLineStyle2
                    My.Settings.StyleActiveColumnLineSize2 = My.Settings.Style4ColumnLineSize2
                    ' Series 3 of style 4 starts at write 33 of 60.
                    My.Settings.StyleActiveColumnFillColor3 = My.Settings.Style4ColumnFillColor3
                    My.Settings.StyleActiveColumnFillPattern3 = My.Settings.Style4ColumnFillPattern3
                    My.Settings.StyleActiveLineColor3 = My.Settings.Style4LineColor3
                    My.Settings.StyleActiveLinePattern3 = My.Settings.Style4LinePattern3
                    My.Settings.StyleActiveLineStyle3 = My.Settings.Style4LineStyle3
                    My.Settings.StyleActiveLineSize3 = My.Settings.Style4LineSize3
                    My.Settings.StyleActiveMarkerColor3 = My.Settings.Style4MarkerColor3
                    My.Settings.StyleActiveMarkerPattern3 = My.Settings.Style4MarkerPattern3
                    My.Settings.StyleActiveMarkerStyle3 = My.Settings.Style4MarkerStyle3
                    My.Settings.StyleActiveMarkerSize3 = My.Settings.Style4MarkerSize3
                    My.Settings.StyleActiveColumnLineColor3 = My.Settings.Style4ColumnLineColor3
                    My.Settings.StyleActiveColumnLinePattern3 = My.Settings.Style4ColumnLinePattern3
                    My.Settings.StyleActiveColumnLineStyle3 = My.Settings.Style4ColumnLineStyle3
                    My.Settings.StyleActiveColumnLineSize3 = My.Settings.Style4ColumnLineSize3
                    ' Series 4 of style 4 is the only block in which the style digit, the source
                    ' series digit and the target series digit are all 4.
                    My.Settings.StyleActiveColumnFillColor4 = My.Settings.Style4ColumnFillColor4
                    My.Settings.StyleActiveColumnFillPattern4 = My.Settings.Style4ColumnFillPattern4
                    My.Settings.StyleActiveLineColor4 = My.Settings.Style4LineColor4
                    My.Settings.StyleActiveLinePattern4 = My.Settings.Style4LinePattern4
                    My.Settings.StyleActiveLineStyle4 = My.Settings.Style4LineStyle4
                    My.Settings.StyleActiveLineSize4 = My.Settings.Style4LineSize4
                    My.Settings.StyleActiveMarkerColor4 = My.Settings.Style4MarkerColor4
                    My.Settings.StyleActiveMarkerPattern4 = My.Settings.Style4MarkerPattern4
                    My.Settings.StyleActiveMarkerStyle4 = My.Settings.Style4MarkerStyle4
                    My.Settings.StyleActiveMarkerSize4 = My.Settings.Style4MarkerSize4
                    My.Settings.StyleActiveColumnLineColor4 = My.Settings.Style4ColumnLineColor4
                    My.Settings.StyleActiveColumnLinePattern4 = My.Settings.Style4ColumnLinePattern4
                    My.Settings.StyleActiveColumnLineStyle4 = My.Settings.Style4ColumnLineStyle4
                    ' This write completes case 4, and the active set now holds only style 4
                    ' values. Case 4 is the last branch, so a Style above 4 skips every
                    ' assignment.
                    My.Settings.StyleActiveColumnLineSize4 = My.Settings.Style4ColumnLineSize4
            End Select
        Catch ex As Exception
            ' The exception is logged and not rethrown, so the caller cannot tell whether the copy
            ' finished. Passing ex as the first argument keeps its type and stack trace in the log
            ' entry.
            Log.Error(ex, "Error while saving settings active")
        End Try

    End Sub

#End Region

End Class
