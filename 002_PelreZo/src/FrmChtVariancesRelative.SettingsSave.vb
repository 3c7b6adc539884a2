' Persists the relative-variance chart formatting currently shown on the form into one of five
' numbered style slots in the application's My.Settings store. The caller passes a slot number.
' SettingsSave reads each formatting control on the form, copies its value into the matching
' Style<n>VarRel property, and then persists the slot with one Save call. The form's controls are
' the only source of the values, so they must already hold the user's choices before this runs.
' Failures are passed to Log.[Error] rather than returned to the caller.
Imports NLog

Partial Public Class FrmChtVariancesRelative
    Inherits System.Windows.Forms.Form
#Region "Field Declarations"

#End Region

    ''' <summary>
    ''' Writes the form's current chart formatting into the settings slot chosen by Style. Only the
    ''' values 0 to 4 have a branch. Any other number, including a negative one, matches no Case, so
    ''' nothing is assigned, Save is not called, and the method returns silently. Example: Style = 3
    ''' sets only the Style3VarRel properties and leaves the other four slots untouched, so each
    ''' slot can hold a different look and saving one does not overwrite another.
    ''' </summary>
    Private Sub SettingsSave(ByVal Style As Integer)
        ' The Try spans every assignment, so a failure part-way through stops the remaining ones.
        ' Properties already assigned keep their new values in memory even though this call's Save
        ' is skipped, so a later Save elsewhere in the program would persist a partially updated
        ' slot.
        Try
            ' The five branches are the same sequence of 38 assignments, differing only in the
            ' Style<n> prefix of the property names, because each slot is a separate set of named
            ' settings rather than an indexed collection. Adding or renaming a formatting control
            ' means repeating the change in all five branches. The matching settings property must
            ' also exist for every prefix.
            Select Case Style
                ' Slot 0's properties all start with Style0VarRel.
                Case 0
                    ' The fill colors for positive, negative and neutral variances are read from
                    ' the buttons' BackColor. Those buttons therefore serve both as the color
                    ' swatch and as the place the chosen color is held, and whatever color a
                    ' button shows when this runs is what gets saved.
                    My.Settings.Style0VarRelPos = BtnFillPositive.BackColor
                    My.Settings.Style0VarRelNeg = BtnFillNegative.BackColor
                    My.Settings.Style0VarRelNeutral = BtnFillNeutral.BackColor
                    ' Line pattern, line style and line weight are stored for scenario 1 only,
                    ' while the marker and axis groups below cover scenarios 1 through 4. A line
                    ' setting for another scenario would need new controls and new settings
                    ' properties in every slot.
                    My.Settings.Style0VarRelScenario1LinePattern = CbxLinePattern1.SelectedIndex
                    My.Settings.Style0VarRelScenario1LineStyle = CbxLineStyle1.SelectedIndex
                    ' CDbl turns the control's Value into a Double for the weight setting, so a
                    ' fractional weight such as 1.5 is kept as 1.5 rather than rounded.
                    My.Settings.Style0VarRelLineScenario1Weight = CDbl(UpDownLine1.Value)
                    ' Marker colors, like the fill colors, come from button BackColor values, one
                    ' button per scenario 1 to 4. The digit on each control pairs it with the same
                    ' scenario number in the property name; for example, BtnMarkerColor3 feeds
                    ' Scenario3MarkerColor.
                    My.Settings.Style0VarRelScenario1MarkerColor = BtnMarkerColor1.BackColor
                    My.Settings.Style0VarRelScenario2MarkerColor = BtnMarkerColor2.BackColor
                    My.Settings.Style0VarRelScenario3MarkerColor = BtnMarkerColor3.BackColor
                    My.Settings.Style0VarRelScenario4MarkerColor = BtnMarkerColor4.BackColor
                    ' SelectedIndex is stored as the position in the list, not the item text. The
                    ' saved numbers only keep their meaning while the order of items in each
                    ' pattern and style list stays the same. Reordering a list would map every
                    ' saved index to a different entry.
                    My.Settings.Style0VarRelScenario1MarkerPattern = CbxMarkerPattern1.SelectedIndex
                    My.Settings.Style0VarRelScenario2MarkerPattern = CbxMarkerPattern2.SelectedIndex
                    My.Settings.Style0VarRelScenario3MarkerPattern = CbxMarkerPattern3.SelectedIndex
                    My.Settings.Style0VarRelScenario4MarkerPattern = CbxMarkerPattern4.SelectedIndex
                    My.Settings.Style0VarRelScenario1MarkerStyle = CbxMarkerStyle1.SelectedIndex
                    My.Settings.Style0VarRelScenario2MarkerStyle = CbxMarkerStyle2.SelectedIndex
                    My.Settings.Style0VarRelScenario3MarkerStyle = CbxMarkerStyle3.SelectedIndex
                    My.Settings.Style0VarRelScenario4MarkerStyle = CbxMarkerStyle4.SelectedIndex
                    ' CInt rounds the control's Value to the nearest whole number, with ties going
                    ' to the even neighbour: 6.4 is stored as 6, 6.5 as 6, and 7.5 as 8. A marker
                    ' size with a fraction therefore loses it here, unlike the weights converted
                    ' with CDbl.
                    My.Settings.Style0VarRelMarkerScenario1Size = CInt(UpDownMarker1.Value)
                    My.Settings.Style0VarRelMarkerScenario2Size = CInt(UpDownMarker2.Value)
                    My.Settings.Style0VarRelMarkerScenario3Size = CInt(UpDownMarker3.Value)
                    My.Settings.Style0VarRelMarkerScenario4Size = CInt(UpDownMarker4.Value)
                    ' Each of the four scenarios has its own axis color, pattern, style and
                    ' weight. The axis group therefore writes sixteen properties, four per
                    ' attribute, in the same scenario order as the marker group above.
                    My.Settings.Style0VarRelAxisScenario1Color = BtnAxisColor1.BackColor
                    My.Settings.Style0VarRelAxisScenario2Color = BtnAxisColor2.BackColor
                    My.Settings.Style0VarRelAxisScenario3Color = BtnAxisColor3.BackColor
                    My.Settings.Style0VarRelAxisScenario4Color = BtnAxisColor4.BackColor
                    My.Settings.Style0VarRelAxisScenario1LinePattern = CbxAxisLinePattern1.SelectedIndex
                    My.Settings.Style0VarRelAxisScenario2LinePattern = CbxAxisLinePattern2.SelectedIndex
                    My.Settings.Style0VarRelAxisScenario3LinePattern = CbxAxisLinePattern3.SelectedIndex
                    My.Settings.Style0VarRelAxisScenario4LinePattern = CbxAxisLinePattern4.SelectedIndex
                    My.Settings.Style0VarRelAxisScenario1LineStyle = CbxAxisLineStyle1.SelectedIndex
                    My.Settings.Style0VarRelAxisScenario2LineStyle = CbxAxisLineStyle2.SelectedIndex
                    My.Settings.Style0VarRelAxisScenario3LineStyle = CbxAxisLineStyle3.SelectedIndex
                    My.Settings.Style0VarRelAxisScenario4LineStyle = CbxAxisLineStyle4.SelectedIndex
                    ' Axis weights go through CDbl like the line weight above and keep their
                    ' fractions, whereas marker sizes go through CInt and are rounded. The
                    ' property names place words in different orders (LineScenario1Weight,
                    ' Scenario1LinePattern, AxisScenario1Weight), so names must be copied exactly
                    ' when editing.
                    My.Settings.Style0VarRelAxisScenario1Weight = CDbl(UpDownAxis1.Value)
                    My.Settings.Style0VarRelAxisScenario2Weight = CDbl(UpDownAxis2.Value)
                    My.Settings.Style0VarRelAxisScenario3Weight = CDbl(UpDownAxis3.Value)
                    My.Settings.Style0VarRelAxisScenario4Weight = CDbl(UpDownAxis4.Value)
                    ' Save persists all 38 values of this slot in one write after the assignments.
                    ' Without it, the new values would exist only in the in-memory settings object
                    ' for the running session.
                    My.Settings.Save()
                ' Slot 1 mirrors slot 0 line for line except for the Style1 prefix. A control
                ' added to one branch but not this one would be saved for some slots and ignored
                ' for others.
                Case 1
                    My.Settings.Style1VarRelPos = BtnFillPositive.BackColor
                    My.Settings.Style1VarRelNeg = BtnFillNegative.BackColor
                    My.Settings.Style1VarRelNeutral = BtnFillNeutral.BackColor
                    My.Settings.Style1VarRelScenario1LinePattern = CbxLinePattern1.SelectedIndex
                    My.Settings.Style1VarRelScenario1LineStyle = CbxLineStyle1.SelectedIndex
                    My.Settings.Style1VarRelLineScenario1Weight = CDbl(UpDownLine1.Value)
                    My.Settings.Style1VarRelScenario1MarkerColor = BtnMarkerColor1.BackColor
                    My.Settings.Style1VarRelScenario2MarkerColor = BtnMarkerColor2.BackColor
                    My.Settings.Style1VarRelScenario3MarkerColor = BtnMarkerColor3.BackColor
                    My.Settings.Style1VarRelScenario4MarkerColor = BtnMarkerColor4.BackColor
                    My.Settings.Style1VarRelScenario1MarkerPattern = CbxMarkerPattern1.SelectedIndex
                    My.Settings.Style1VarRelScenario2MarkerPattern = CbxMarkerPattern2.SelectedIndex
                    My.Settings.Style1VarRelScenario3MarkerPattern = CbxMarkerPattern3.SelectedIndex
                    My.Settings.Style1VarRelScenario4MarkerPattern = CbxMarkerPattern4.SelectedIndex
                    My.Settings.Style1VarRelScenario1MarkerStyle = CbxMarkerStyle1.SelectedIndex
                    My.Settings.Style1VarRelScenario2MarkerStyle = CbxMarkerStyle2.SelectedIndex
                    My.Settings.Style1VarRelScenario3MarkerStyle = CbxMarkerStyle3.SelectedIndex
                    My.Settings.Style1VarRelScenario4MarkerStyle = CbxMarkerStyle4.SelectedIndex
                    My.Settings.Style1VarRelMarkerScenario1Size = CInt(UpDownMarker1.Value)
                    My.Settings.Style1VarRelMarkerScenario2Size = CInt(UpDownMarker2.Value)
                    My.Settings.Style1VarRelMarkerScenario3Size = CInt(UpDownMarker3.Value)
                    My.Settings.Style1VarRelMarkerScenario4Size = CInt(UpDownMarker4.Value)
                    My.Settings.Style1VarRelAxisScenario1Color = BtnAxisColor1.BackColor
                    My.Settings.Style1VarRelAxisScenario2Color = BtnAxisColor2.BackColor
                    My.Settings.Style1VarRelAxisScenario3Color = BtnAxisColor3.BackColor
                    My.Settings.Style1VarRelAxisScenario4Color = BtnAxisColor4.BackColor
                    My.Settings.Style1VarRelAxisScenario1LinePattern = CbxAxisLinePattern1.SelectedIndex
                    My.Settings.Style1VarRelAxisScenario2LinePattern = CbxAxisLinePattern2.SelectedIndex
                    My.Settings.Style1VarRelAxisScenario3LinePattern = CbxAxisLinePattern3.SelectedIndex
                    My.Settings.Style1VarRelAxisScenario4LinePattern = CbxAxisLinePattern4.SelectedIndex
                    My.Settings.Style1VarRelAxisScenario1LineStyle = CbxAxisLineStyle1.SelectedIndex
                    My.Settings.Style1VarRelAxisScenario2LineStyle = CbxAxisLineStyle2.SelectedIndex
                    My.Settings.Style1VarRelAxisScenario3LineStyle = CbxAxisLineStyle3.SelectedIndex
                    My.Settings.Style1VarRelAxisScenario4LineStyle = CbxAxisLineStyle4.SelectedIndex
                    My.Settings.Style1VarRelAxisScenario1Weight = CDbl(UpDownAxis1.Value)
                    My.Settings.Style1VarRelAxisScenario2Weight = CDbl(UpDownAxis2.Value)
                    My.Settings.Style1VarRelAxisScenario3Weight = CDbl(UpDownAxis3.Value)
                    My.Settings.Style1VarRelAxisScenario4Weight = CDbl(UpDownAxis4.Value)
                    My.Settings.Save()
                ' Slot 2 uses the same control-to-property mapping as slots 0 and 1.
                Case 2
                    My.Settings.Style2VarRelPos = BtnFillPositive.BackColor
                    My.Settings.Style2VarRelNeg = BtnFillNegative.BackColor
                    My.Settings.Style2VarRelNeutral = BtnFillNeutral.BackColor
                    My.Settings.Style2VarRelScenario1LinePattern = CbxLinePattern1.SelectedIndex
                    My.Settings.Style2VarRelScenario1LineStyle = CbxLineStyle1.SelectedIndex
                    My.Settings.Style2VarRelLineScenario1Weight = CDbl(UpDownLine1.Value)
                    My.Settings.Style2VarRelScenario1MarkerColor = BtnMarkerColor1.BackColor
                    My.Settings.Style2VarRelScenario2MarkerColor = BtnMarkerColor2.BackColor
                    My.Settings.Style2VarRelScenario3MarkerColor = BtnMarkerColor3.BackColor
                    My.Settings.Style2VarRelScenario4MarkerColor = BtnMarkerColor4.BackColor
                    My.Settings.Style2VarRelScenario1MarkerPattern = CbxMarkerPattern1.SelectedIndex
                    My.Settings.Style2VarRelScenario2MarkerPattern = CbxMarkerPattern2.SelectedIndex
                    My.Settings.Style2VarRelScenario3MarkerPattern = CbxMarkerPattern3.SelectedIndex
                    My.Settings.Style2VarRelScenario4MarkerPattern = CbxMarkerPattern4.SelectedIndex
                    My.Settings.Style2VarRelScenario1MarkerStyle = CbxMarkerStyle1.SelectedIndex
                    My.Settings.Style2VarRelScenario2MarkerStyle = CbxMarkerStyle2.SelectedIndex
                    My.Settings.Style2VarRelScenario3MarkerStyle = CbxMarkerStyle3.SelectedIndex
                    My.Settings.Style2VarRelScenario4MarkerStyle = CbxMarkerStyle4.SelectedIndex
                    My.Settings.Style2VarRelMarkerScenario1Size = CInt(UpDownMarker1.Value)
                    My.Settings.Style2VarRelMarkerScenario2Size = CInt(UpDownMarker2.Value)
                    My.Settings.Style2VarRelMarkerScenario3Size = CInt(UpDownMarker3.Value)
                    My.Settings.Style2VarRelMarkerScenario4Size = CInt(UpDownMarker4.Value)
                    My.Settings.Style2VarRelAxisScenario1Color = BtnAxisColor1.BackColor
                    My.Settings.Style2VarRelAxisScenario2Color = BtnAxisColor2.BackColor
                    My.Settings.Style2VarRelAxisScenario3Color = BtnAxisColor3.BackColor
                    My.Settings.Style2VarRelAxisScenario4Color = BtnAxisColor4.BackColor
                    My.Settings.Style2VarRelAxisScenario1LinePattern = CbxAxisLinePattern1.SelectedIndex
                    My.Settings.Style2VarRelAxisScenario2LinePattern = CbxAxisLinePattern2.SelectedIndex
                    My.Settings.Style2VarRelAxisScenario3LinePattern = CbxAxisLinePattern3.SelectedIndex
                    My.Settings.Style2VarRelAxisScenario4LinePattern = CbxAxisLinePattern4.SelectedIndex
                    My.Settings.Style2VarRelAxisScenario1LineStyle = CbxAxisLineStyle1.SelectedIndex
                    My.Settings.Style2VarRelAxisScenario2LineStyle = CbxAxisLineStyle2.SelectedIndex
                    My.Settings.Style2VarRelAxisScenario3LineStyle = CbxAxisLineStyle3.SelectedIndex
                    My.Settings.Style2VarRelAxisScenario4LineStyle = CbxAxisLineStyle4.SelectedIndex
                    My.Settings.Style2VarRelAxisScenario1Weight = CDbl(UpDownAxis1.Value)
                    My.Settings.Style2VarRelAxisScenario2Weight = CDbl(UpDownAxis2.Value)
                    My.Settings.Style2VarRelAxisScenario3Weight = CDbl(UpDownAxis3.Value)
                    My.Settings.Style2VarRelAxisScenario4Weight = CDbl(UpDownAxis4.Value)
                    My.Settings.Save()
                ' Slot 3 reads the same controls as the other branches, so saving one unchanged
                ' form state into slots 0 and 3 gives two slots with equal contents.
                Case 3
                    My.Settings.Style3VarRelPos = BtnFillPositive.BackColor
                    My.Settings.Style3VarRelNeg = BtnFillNegative.BackColor
                    My.Settings.Style3VarRelNeutral = BtnFillNeutral.BackColor
                    My.Settings.Style3VarRelScenario1LinePattern = CbxLinePattern1.SelectedIndex
                    My.Settings.Style3VarRelScenario1LineStyle = CbxLineStyle1.SelectedIndex
                    My.Settings.Style3VarRelLineScenario1Weight = CDbl(UpDownLine1.Value)
                    My.Settings.Style3VarRelScenario1MarkerColor = BtnMarkerColor1.BackColor
                    My.Settings.Style3VarRelScenario2MarkerColor = BtnMarkerColor2.BackColor
                    My.Settings.Style3VarRelScenario3MarkerColor = BtnMarkerColor3.BackColor
                    My.Settings.Style3VarRelScenario4MarkerColor = BtnMarkerColor4.BackColor
                    My.Settings.Style3VarRelScenario1MarkerPattern = CbxMarkerPattern1.SelectedIndex
                    My.Settings.Style3VarRelScenario2MarkerPattern = CbxMarkerPattern2.SelectedIndex
                    My.Settings.Style3VarRelScenario3MarkerPattern = CbxMarkerPattern3.SelectedIndex
                    My.Settings.Style3VarRelScenario4MarkerPattern = CbxMarkerPattern4.SelectedIndex
                    My.Settings.Style3VarRelScenario1MarkerStyle = CbxMarkerStyle1.SelectedIndex
                    My.Settings.Style3VarRelScenario2MarkerStyle = CbxMarkerStyle2.SelectedIndex
                    My.Settings.Style3VarRelScenario3MarkerStyle = CbxMarkerStyle3.SelectedIndex
                    My.Settings.Style3VarRelScenario4MarkerStyle = CbxMarkerStyle4.SelectedIndex
                    My.Settings.Style3VarRelMarkerScenario1Size = CInt(UpDownMarker1.Value)
                    My.Settings.Style3VarRelMarkerScenario2Size = CInt(UpDownMarker2.Value)
                    My.Settings.Style3VarRelMarkerScenario3Size = CInt(UpDownMarker3.Value)
                    My.Settings.Style3VarRelMarkerScenario4Size = CInt(UpDownMarker4.Value)
                    My.Settings.Style3VarRelAxisScenario1Color = BtnAxisColor1.BackColor
                    My.Settings.Style3VarRelAxisScenario2Color = BtnAxisColor2.BackColor
                    My.Settings.Style3VarRelAxisScenario3Color = BtnAxisColor3.BackColor
                    My.Settings.Style3VarRelAxisScenario4Color = BtnAxisColor4.BackColor
                    My.Settings.Style3VarRelAxisScenario1LinePattern = CbxAxisLinePattern1.SelectedIndex
                    My.Settings.Style3VarRelAxisScenario2LinePattern = CbxAxisLinePattern2.SelectedIndex
                    My.Settings.Style3VarRelAxisScenario3LinePattern = CbxAxisLinePattern3.SelectedIndex
                    My.Settings.Style3VarRelAxisScenario4LinePattern = CbxAxisLinePattern4.SelectedIndex
                    My.Settings.Style3VarRelAxisScenario1LineStyle = CbxAxisLineStyle1.SelectedIndex
                    My.Settings.Style3VarRelAxisScenario2LineStyle = CbxAxisLineStyle2.SelectedIndex
                    My.Settings.Style3VarRelAxisScenario3LineStyle = CbxAxisLineStyle3.SelectedIndex
                    My.Settings.Style3VarRelAxisScenario4LineStyle = CbxAxisLineStyle4.SelectedIndex
                    My.Settings.Style3VarRelAxisScenario1Weight = CDbl(UpDownAxis1.Value)
                    My.Settings.Style3VarRelAxisScenario2Weight = CDbl(UpDownAxis2.Value)
                    My.Settings.Style3VarRelAxisScenario3Weight = CDbl(UpDownAxis3.Value)
                    My.Settings.Style3VarRelAxisScenario4Weight = CDbl(UpDownAxis4.Value)
                    My.Settings.Save()
                ' Slot 4 is the highest number handled. Style = 5 or above skips the whole Select
                ' without error or log entry, so callers must keep the slot number within 0 to 4.
                Case 4
                    My.Settings.Style4VarRelPos = BtnFillPositive.BackColor
                    My.Settings.Style4VarRelNeg = BtnFillNegative.BackColor
                    My.Settings.Style4VarRelNeutral = BtnFillNeutral.BackColor
                    My.Settings.Style4VarRelScenario1LinePattern = CbxLinePattern1.SelectedIndex
                    My.Settings.Style4VarRelScenario1LineStyle = CbxLineStyle1.SelectedIndex
                    My.Settings.Style4VarRelLineScenario1Weight = CDbl(UpDownLine1.Value)
                    My.Settings.Style4VarRelScenario1MarkerColor = BtnMarkerColor1.BackColor
                    My.Settings.Style4VarRelScenario2MarkerColor = BtnMarkerColor2.BackColor
                    My.Settings.Style4VarRelScenario3MarkerColor = BtnMarkerColor3.BackColor
                    My.Settings.Style4VarRelScenario4MarkerColor = BtnMarkerColor4.BackColor
                    My.Settings.Style4VarRelScenario1MarkerPattern = CbxMarkerPattern1.SelectedIndex
                    My.Settings.Style4VarRelScenario2MarkerPattern = CbxMarkerPattern2.SelectedIndex
                    My.Settings.Style4VarRelScenario3MarkerPattern = CbxMarkerPattern3.SelectedIndex
                    My.Settings.Style4VarRelScenario4MarkerPattern = CbxMarkerPattern4.SelectedIndex
                    My.Settings.Style4VarRelScenario1MarkerStyle = CbxMarkerStyle1.SelectedIndex
                    My.Settings.Style4VarRelScenario2MarkerStyle = CbxMarkerStyle2.SelectedIndex
                    My.Settings.Style4VarRelScenario3MarkerStyle = CbxMarkerStyle3.SelectedIndex
                    My.Settings.Style4VarRelScenario4MarkerStyle = CbxMarkerStyle4.SelectedIndex
                    My.Settings.Style4VarRelMarkerScenario1Size = CInt(UpDownMarker1.Value)
                    My.Settings.Style4VarRelMarkerScenario2Size = CInt(UpDownMarker2.Value)
                    My.Settings.Style4VarRelMarkerScenario3Size = CInt(UpDownMarker3.Value)
                    My.Settings.Style4VarRelMarkerScenario4Size = CInt(UpDownMarker4.Value)
                    My.Settings.Style4VarRelAxisScenario1Color = BtnAxisColor1.BackColor
                    My.Settings.Style4VarRelAxisScenario2Color = BtnAxisColor2.BackColor
                    My.Settings.Style4VarRelAxisScenario3Color = BtnAxisColor3.BackColor
                    My.Settings.Style4VarRelAxisScenario4Color = BtnAxisColor4.BackColor
                    My.Settings.Style4VarRelAxisScenario1LinePattern = CbxAxisLinePattern1.SelectedIndex
                    My.Settings.Style4VarRelAxisScenario2LinePattern = CbxAxisLinePattern2.SelectedIndex
                    My.Settings.Style4VarRelAxisScenario3LinePattern = CbxAxisLinePattern3.SelectedIndex
                    My.Settings.Style4VarRelAxisScenario4LinePattern = CbxAxisLinePattern4.SelectedIndex
                    My.Settings.Style4VarRelAxisScenario1LineStyle = CbxAxisLineStyle1.SelectedIndex
                    My.Settings.Style4VarRelAxisScenario2LineStyle = CbxAxisLineStyle2.SelectedIndex
                    My.Settings.Style4VarRelAxisScenario3LineStyle = CbxAxisLineStyle3.SelectedIndex
                    My.Settings.Style4VarRelAxisScenario4LineStyle = CbxAxisLineStyle4.SelectedIndex
                    My.Settings.Style4VarRelAxisScenario1Weight = CDbl(UpDownAxis1.Value)
                    My.Settings.Style4VarRelAxisScenario2Weight = CDbl(UpDownAxis2.Value)
                    My.Settings.Style4VarRelAxisScenario3Weight = CDbl(UpDownAxis3.Value)
                    My.Settings.Style4VarRelAxisScenario4Weight = CDbl(UpDownAxis4.Value)
                    ' As in every branch, Save is the last statement, so a slot reaches storage
                    ' only after all of its assignments have succeeded.
                    My.Settings.Save()
            End Select

        Catch ex As Exception
            ' The exception is handed to Log.[Error] with a fixed message and then swallowed, so
            ' the method returns normally and the caller cannot tell that the save failed. The log
            ' entry, which carries the exception, is the only record of whether an assignment or
            ' the Save itself failed.
            Log.[Error](ex, "Error while saving settings")
        End Try
    End Sub
End Class
