Partial Public Class FrmChtVariancesRelative
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Copies one saved preset (Style 0 to 4) over the active relative-variance style fields, then
    ''' persists all settings. Each field is a plain assignment, so whatever the preset holds
    ''' becomes the active value. Active fields not listed here keep their previous value. The sub
    ''' returns nothing and never rethrows, so a caller cannot tell an applied preset from a skipped
    ''' or failed one.
    ''' </summary>
    Private Sub SettingsSaveActive(Style As Integer)
        ' One Try covers the whole Select, so a failure stops the copy at the failing field and
        ' nothing after it runs. The order of assignments therefore decides what has already
        ' switched. Example: if reading the scenario 3 marker pattern throws under preset 2, the
        ' Pos, Neg and Neutral fields, the three scenario 1 line fields, all four marker colours
        ' and the scenario 1 and 2 marker patterns already hold preset 2 values. Every later field
        ' keeps its earlier active value.
        Try
            ' Only 0 to 4 match. There is no Case Else, so any other value, including a negative
            ' one, falls through silently: nothing is copied, Save is not called and nothing is
            ' logged.
            Select Case Style
                ' All five cases copy the same fields in the same order and differ only in the
                ' preset number in the source names. A field added to or removed from the active
                ' style must be changed in every case, or the presets will apply it unevenly.
                Case 0
                    ' Save_Click calls this with VELBENO_Language.CurrentStyle just after
                    ' SettingsSave gets the same number, so the preset copied here is the one that
                    ' call has just handled. Save_Click shows its success message after this sub
                    ' returns, so a failure logged here is still followed by that message.
                    My.Settings.StyleActiveVarRelPos = My.Settings.Style0VarRelPos
                    ' Unlike every group below, these three fields carry no scenario number, so
                    ' each preset supplies one value for each of them.
                    My.Settings.StyleActiveVarRelNeg = My.Settings.Style0VarRelNeg
                    My.Settings.StyleActiveVarRelNeutral = My.Settings.Style0VarRelNeutral

                    ' Only scenario 1 gets a line pattern, line style and line weight. No line
                    ' settings for scenarios 2 to 4 are assigned anywhere in this method, so those
                    ' scenarios take their look from the marker and axis fields alone.
                    My.Settings.StyleActiveVarRelScenario1LinePattern = My.Settings.Style0VarRelScenario1LinePattern
                    ' Pattern and style are copied as two separate values. The form's rule that a
                    ' non-zero pattern pins the style combo to index 0 lives only in
                    ' CbxLinePattern1_SelectedIndexChanged. It is not applied here, so the active
                    ' style is whatever the preset stored.
                    My.Settings.StyleActiveVarRelScenario1LineStyle = My.Settings.Style0VarRelScenario1LineStyle
                    ' The word order differs from its neighbours: LineScenario1Weight, not
                    ' Scenario1LineWeight. A search or rename keyed on the Scenario1Line prefix
                    ' misses this field in all five cases.
                    My.Settings.StyleActiveVarRelLineScenario1Weight = My.Settings.Style0VarRelLineScenario1Weight

                    ' Marker colour, pattern, style and size are each copied for scenarios 1 to 4,
                    ' one group of four assignments per property.
                    My.Settings.StyleActiveVarRelScenario1MarkerColor = My.Settings.Style0VarRelScenario1MarkerColor
                    My.Settings.StyleActiveVarRelScenario2MarkerColor = My.Settings.Style0VarRelScenario2MarkerColor
                    My.Settings.StyleActiveVarRelScenario3MarkerColor = My.Settings.Style0VarRelScenario3MarkerColor
                    My.Settings.StyleActiveVarRelScenario4MarkerColor = My.Settings.Style0VarRelScenario4MarkerColor

                    ' In these names the digit after Style picks the preset (0 to 4) and the digit
                    ' after Scenario picks the series (1 to 4). A swapped digit still names an
                    ' existing setting, so it compiles but copies the wrong value.
                    My.Settings.StyleActiveVarRelScenario1MarkerPattern = My.Settings.Style0VarRelScenario1MarkerPattern
                    My.Settings.StyleActiveVarRelScenario2MarkerPattern = My.Settings.Style0VarRelScenario2MarkerPattern
                    My.Settings.StyleActiveVarRelScenario3MarkerPattern = My.Settings.Style0VarRelScenario3MarkerPattern
                    My.Settings.StyleActiveVarRelScenario4MarkerPattern = My.Settings.Style0VarRelScenario4MarkerPattern

                    ' Marker style is copied beside marker pattern with no pairing rule. The
                    ' form's marker combos also have no enable or disable link between them,
                    ' unlike the line and axis combos.
                    My.Settings.StyleActiveVarRelScenario1MarkerStyle = My.Settings.Style0VarRelScenario1MarkerStyle
                    My.Settings.StyleActiveVarRelScenario2MarkerStyle = My.Settings.Style0VarRelScenario2MarkerStyle
                    My.Settings.StyleActiveVarRelScenario3MarkerStyle = My.Settings.Style0VarRelScenario3MarkerStyle
                    My.Settings.StyleActiveVarRelScenario4MarkerStyle = My.Settings.Style0VarRelScenario4MarkerStyle

                    ' Size uses the MarkerScenarioNSize word order, unlike the ScenarioNMarkerX
                    ' names just above, so these four lines need separate care when renaming.
                    My.Settings.StyleActiveVarRelMarkerScenario1Size = My.Settings.Style0VarRelMarkerScenario1Size
                    My.Settings.StyleActiveVarRelMarkerScenario2Size = My.Settings.Style0VarRelMarkerScenario2Size
                    My.Settings.StyleActiveVarRelMarkerScenario3Size = My.Settings.Style0VarRelMarkerScenario3Size
                    My.Settings.StyleActiveVarRelMarkerScenario4Size = My.Settings.Style0VarRelMarkerScenario4Size

                    ' Axis fields cover all four scenarios, matching the form's four
                    ' CbxAxisLinePattern and CbxAxisLineStyle pairs. The series line fields exist
                    ' only for scenario 1, matching the single CbxLinePattern1 and CbxLineStyle1
                    ' pair.
                    My.Settings.StyleActiveVarRelAxisScenario1Color = My.Settings.Style0VarRelAxisScenario1Color
                    My.Settings.StyleActiveVarRelAxisScenario2Color = My.Settings.Style0VarRelAxisScenario2Color
                    My.Settings.StyleActiveVarRelAxisScenario3Color = My.Settings.Style0VarRelAxisScenario3Color
                    My.Settings.StyleActiveVarRelAxisScenario4Color = My.Settings.Style0VarRelAxisScenario4Color

                    ' While the axis pattern is not 0, the form holds the axis style at index 0
                    ' and disabled. This copy does not apply that rule, so each pattern and style
                    ' pair arrives exactly as stored in the preset.
                    My.Settings.StyleActiveVarRelAxisScenario1LinePattern = My.Settings.Style0VarRelAxisScenario1LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario2LinePattern = My.Settings.Style0VarRelAxisScenario2LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario3LinePattern = My.Settings.Style0VarRelAxisScenario3LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario4LinePattern = My.Settings.Style0VarRelAxisScenario4LinePattern

                    My.Settings.StyleActiveVarRelAxisScenario1LineStyle = My.Settings.Style0VarRelAxisScenario1LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario2LineStyle = My.Settings.Style0VarRelAxisScenario2LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario3LineStyle = My.Settings.Style0VarRelAxisScenario3LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario4LineStyle = My.Settings.Style0VarRelAxisScenario4LineStyle

                    ' Weights are the last group in the case, so they are the last fields
                    ' switched. A failure anywhere above leaves all four axis weights on their
                    ' previous active values.
                    My.Settings.StyleActiveVarRelAxisScenario1Weight = My.Settings.Style0VarRelAxisScenario1Weight
                    My.Settings.StyleActiveVarRelAxisScenario2Weight = My.Settings.Style0VarRelAxisScenario2Weight
                    My.Settings.StyleActiveVarRelAxisScenario3Weight = My.Settings.Style0VarRelAxisScenario3Weight
                    My.Settings.StyleActiveVarRelAxisScenario4Weight = My.Settings.Style0VarRelAxisScenario4Weight

                    ' Save is reached only after every assignment in this case has succeeded. If
                    ' one assignment throws, control jumps to the Catch and Save is skipped. Any
                    ' active fields already assigned in this call stay changed in memory but are
                    ' not written out by this call.
                    My.Settings.Save()
                ' Case 1 repeats the 38 assignments of case 0 with Style1 sources, then saves.
                ' They are 3 Pos, Neg and Neutral fields, 3 scenario 1 line fields, 16 marker
                ' fields and 16 axis fields. Comparing a case line by line against case 0 is the
                ' quickest check that no field was missed or pointed at another preset.
                Case 1
                    My.Settings.StyleActiveVarRelPos = My.Settings.Style1VarRelPos
                    My.Settings.StyleActiveVarRelNeg = My.Settings.Style1VarRelNeg
                    My.Settings.StyleActiveVarRelNeutral = My.Settings.Style1VarRelNeutral

                    My.Settings.StyleActiveVarRelScenario1LinePattern = My.Settings.Style1VarRelScenario1LinePattern
                    My.Settings.StyleActiveVarRelScenario1LineStyle = My.Settings.Style1VarRelScenario1LineStyle
                    My.Settings.StyleActiveVarRelLineScenario1Weight = My.Settings.Style1VarRelLineScenario1Weight

                    ' Each scenario's active marker colour comes only from the same scenario of
                    ' the preset. No scenario borrows another's value, so a preset can give the
                    ' four series different colours.
                    My.Settings.StyleActiveVarRelScenario1MarkerColor = My.Settings.Style1VarRelScenario1MarkerColor
                    My.Settings.StyleActiveVarRelScenario2MarkerColor = My.Settings.Style1VarRelScenario2MarkerColor
                    My.Settings.StyleActiveVarRelScenario3MarkerColor = My.Settings.Style1VarRelScenario3MarkerColor
                    My.Settings.StyleActiveVarRelScenario4MarkerColor = My.Settings.Style1VarRelScenario4MarkerColor

                    My.Settings.StyleActiveVarRelScenario1MarkerPattern = My.Settings.Style1VarRelScenario1MarkerPattern
                    My.Settings.StyleActiveVarRelScenario2MarkerPattern = My.Settings.Style1VarRelScenario2MarkerPattern
                    My.Settings.StyleActiveVarRelScenario3MarkerPattern = My.Settings.Style1VarRelScenario3MarkerPattern
                    My.Settings.StyleActiveVarRelScenario4MarkerPattern = My.Settings.Style1VarRelScenario4MarkerPattern

                    My.Settings.StyleActiveVarRelScenario1MarkerStyle = My.Settings.Style1VarRelScenario1MarkerStyle
                    My.Settings.StyleActiveVarRelScenario2MarkerStyle = My.Settings.Style1VarRelScenario2MarkerStyle
                    My.Settings.StyleActiveVarRelScenario3MarkerStyle = My.Settings.Style1VarRelScenario3MarkerStyle
                    My.Settings.StyleActiveVarRelScenario4MarkerStyle = My.Settings.Style1VarRelScenario4MarkerStyle

                    My.Settings.StyleActiveVarRelMarkerScenario1Size = My.Settings.Style1VarRelMarkerScenario1Size
                    My.Settings.StyleActiveVarRelMarkerScenario2Size = My.Settings.Style1VarRelMarkerScenario2Size
                    My.Settings.StyleActiveVarRelMarkerScenario3Size = My.Settings.Style1VarRelMarkerScenario3Size
                    My.Settings.StyleActiveVarRelMarkerScenario4Size = My.Settings.Style1VarRelMarkerScenario4Size

                    ' As in case 0, axis colours for scenarios 1 to 4 are copied here whatever the
                    ' axis pattern of that scenario is.
                    My.Settings.StyleActiveVarRelAxisScenario1Color = My.Settings.Style1VarRelAxisScenario1Color
                    My.Settings.StyleActiveVarRelAxisScenario2Color = My.Settings.Style1VarRelAxisScenario2Color
                    My.Settings.StyleActiveVarRelAxisScenario3Color = My.Settings.Style1VarRelAxisScenario3Color
                    My.Settings.StyleActiveVarRelAxisScenario4Color = My.Settings.Style1VarRelAxisScenario4Color

                    My.Settings.StyleActiveVarRelAxisScenario1LinePattern = My.Settings.Style1VarRelAxisScenario1LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario2LinePattern = My.Settings.Style1VarRelAxisScenario2LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario3LinePattern = My.Settings.Style1VarRelAxisScenario3LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario4LinePattern = My.Settings.Style1VarRelAxisScenario4LinePattern

                    My.Settings.StyleActiveVarRelAxisScenario1LineStyle = My.Settings.Style1VarRelAxisScenario1LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario2LineStyle = My.Settings.Style1VarRelAxisScenario2LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario3LineStyle = My.Settings.Style1VarRelAxisScenario3LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario4LineStyle = My.Settings.Style1VarRelAxisScenario4LineStyle

                    My.Settings.StyleActiveVarRelAxisScenario1Weight = My.Settings.Style1VarRelAxisScenario1Weight
                    My.Settings.StyleActiveVarRelAxisScenario2Weight = My.Settings.Style1VarRelAxisScenario2Weight
                    My.Settings.StyleActiveVarRelAxisScenario3Weight = My.Settings.Style1VarRelAxisScenario3Weight
                    My.Settings.StyleActiveVarRelAxisScenario4Weight = My.Settings.Style1VarRelAxisScenario4Weight

                    ' Save sits inside each case, not after End Select. If it were moved out, an
                    ' unmatched Style would write the current active values to storage, which this
                    ' layout never does.
                    My.Settings.Save()
                ' Case 2 reads the Style2 group. The field list and order match cases 0 and 1, so
                ' the partial-failure trace under the Try holds unchanged, with Style2 values in
                ' place of Style0.
                Case 2
                    My.Settings.StyleActiveVarRelPos = My.Settings.Style2VarRelPos
                    My.Settings.StyleActiveVarRelNeg = My.Settings.Style2VarRelNeg
                    My.Settings.StyleActiveVarRelNeutral = My.Settings.Style2VarRelNeutral

                    My.Settings.StyleActiveVarRelScenario1LinePattern = My.Settings.Style2VarRelScenario1LinePattern
                    My.Settings.StyleActiveVarRelScenario1LineStyle = My.Settings.Style2VarRelScenario1LineStyle
                    My.Settings.StyleActiveVarRelLineScenario1Weight = My.Settings.Style2VarRelLineScenario1Weight

                    My.Settings.StyleActiveVarRelScenario1MarkerColor = My.Settings.Style2VarRelScenario1MarkerColor
                    My.Settings.StyleActiveVarRelScenario2MarkerColor = My.Settings.Style2VarRelScenario2MarkerColor
                    My.Settings.StyleActiveVarRelScenario3MarkerColor = My.Settings.Style2VarRelScenario3MarkerColor
                    My.Settings.StyleActiveVarRelScenario4MarkerColor = My.Settings.Style2VarRelScenario4MarkerColor

                    My.Settings.StyleActiveVarRelScenario1MarkerPattern = My.Settings.Style2VarRelScenario1MarkerPattern
                    My.Settings.StyleActiveVarRelScenario2MarkerPattern = My.Settings.Style2VarRelScenario2MarkerPattern
                    My.Settings.StyleActiveVarRelScenario3MarkerPattern = My.Settings.Style2VarRelScenario3MarkerPattern
                    My.Settings.StyleActiveVarRelScenario4MarkerPattern = My.Settings.Style2VarRelScenario4MarkerPattern

                    My.Settings.StyleActiveVarRelScenario1MarkerStyle = My.Settings.Style2VarRelScenario1MarkerStyle
                    My.Settings.StyleActiveVarRelScenario2MarkerStyle = My.Settings.Style2VarRelScenario2MarkerStyle
                    My.Settings.StyleActiveVarRelScenario3MarkerStyle = My.Settings.Style2VarRelScenario3MarkerStyle
                    My.Settings.StyleActiveVarRelScenario4MarkerStyle = My.Settings.Style2VarRelScenario4MarkerStyle

                    ' Sizes are plain assignments with no range check, so whatever number the
                    ' preset holds, zero included, becomes the active size for that scenario.
                    My.Settings.StyleActiveVarRelMarkerScenario1Size = My.Settings.Style2VarRelMarkerScenario1Size
                    My.Settings.StyleActiveVarRelMarkerScenario2Size = My.Settings.Style2VarRelMarkerScenario2Size
                    My.Settings.StyleActiveVarRelMarkerScenario3Size = My.Settings.Style2VarRelMarkerScenario3Size
                    My.Settings.StyleActiveVarRelMarkerScenario4Size = My.Settings.Style2VarRelMarkerScenario4Size

                    My.Settings.StyleActiveVarRelAxisScenario1Color = My.Settings.Style2VarRelAxisScenario1Color
                    My.Settings.StyleActiveVarRelAxisScenario2Color = My.Settings.Style2VarRelAxisScenario2Color
                    My.Settings.StyleActiveVarRelAxisScenario3Color = My.Settings.Style2VarRelAxisScenario3Color
                    My.Settings.StyleActiveVarRelAxisScenario4Color = My.Settings.Style2VarRelAxisScenario4Color

                    My.Settings.StyleActiveVarRelAxisScenario1LinePattern = My.Settings.Style2VarRelAxisScenario1LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario2LinePattern = My.Settings.Style2VarRelAxisScenario2LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario3LinePattern = My.Settings.Style2VarRelAxisScenario3LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario4LinePattern = My.Settings.Style2VarRelAxisScenario4LinePattern

                    My.Settings.StyleActiveVarRelAxisScenario1LineStyle = My.Settings.Style2VarRelAxisScenario1LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario2LineStyle = My.Settings.Style2VarRelAxisScenario2LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario3LineStyle = My.Settings.Style2VarRelAxisScenario3LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario4LineStyle = My.Settings.Style2VarRelAxisScenario4LineStyle

                    ' Axis weights also pass through without any check; each active weight ends up
                    ' equal to the matching Style2 weight.
                    My.Settings.StyleActiveVarRelAxisScenario1Weight = My.Settings.Style2VarRelAxisScenario1Weight
                    My.Settings.StyleActiveVarRelAxisScenario2Weight = My.Settings.Style2VarRelAxisScenario2Weight
                    My.Settings.StyleActiveVarRelAxisScenario3Weight = My.Settings.Style2VarRelAxisScenario3Weight
                    My.Settings.StyleActiveVarRelAxisScenario4Weight = My.Settings.Style2VarRelAxisScenario4Weight

                    ' If Save throws here, all 38 active fields already hold Style2 values in
                    ' memory. The Catch logs the exception and the save is not tried again in this
                    ' call.
                    My.Settings.Save()
                ' Case 3 copies the same 38 fields in the same order from the Style3 group and
                ' ends with its own Save.
                Case 3
                    My.Settings.StyleActiveVarRelPos = My.Settings.Style3VarRelPos
                    My.Settings.StyleActiveVarRelNeg = My.Settings.Style3VarRelNeg
                    My.Settings.StyleActiveVarRelNeutral = My.Settings.Style3VarRelNeutral

                    My.Settings.StyleActiveVarRelScenario1LinePattern = My.Settings.Style3VarRelScenario1LinePattern
                    My.Settings.StyleActiveVarRelScenario1LineStyle = My.Settings.Style3VarRelScenario1LineStyle
                    My.Settings.StyleActiveVarRelLineScenario1Weight = My.Settings.Style3VarRelLineScenario1Weight

                    My.Settings.StyleActiveVarRelScenario1MarkerColor = My.Settings.Style3VarRelScenario1MarkerColor
                    My.Settings.StyleActiveVarRelScenario2MarkerColor = My.Settings.Style3VarRelScenario2MarkerColor
                    My.Settings.StyleActiveVarRelScenario3MarkerColor = My.Settings.Style3VarRelScenario3MarkerColor
                    My.Settings.StyleActiveVarRelScenario4MarkerColor = My.Settings.Style3VarRelScenario4MarkerColor

                    My.Settings.StyleActiveVarRelScenario1MarkerPattern = My.Settings.Style3VarRelScenario1MarkerPattern
                    My.Settings.StyleActiveVarRelScenario2MarkerPattern = My.Settings.Style3VarRelScenario2MarkerPattern
                    My.Settings.StyleActiveVarRelScenario3MarkerPattern = My.Settings.Style3VarRelScenario3MarkerPattern
                    My.Settings.StyleActiveVarRelScenario4MarkerPattern = My.Settings.Style3VarRelScenario4MarkerPattern

                    ' Marker styles are copied per scenario with no dependence on the marker
                    ' pattern just copied, so both values reach the active set as stored.
                    My.Settings.StyleActiveVarRelScenario1MarkerStyle = My.Settings.Style3VarRelScenario1MarkerStyle
                    My.Settings.StyleActiveVarRelScenario2MarkerStyle = My.Settings.Style3VarRelScenario2MarkerStyle
                    My.Settings.StyleActiveVarRelScenario3MarkerStyle = My.Settings.Style3VarRelScenario3MarkerStyle
                    My.Settings.StyleActiveVarRelScenario4MarkerStyle = My.Settings.Style3VarRelScenario4MarkerStyle

                    My.Settings.StyleActiveVarRelMarkerScenario1Size = My.Settings.Style3VarRelMarkerScenario1Size
                    My.Settings.StyleActiveVarRelMarkerScenario2Size = My.Settings.Style3VarRelMarkerScenario2Size
                    My.Settings.StyleActiveVarRelMarkerScenario3Size = My.Settings.Style3VarRelMarkerScenario3Size
                    My.Settings.StyleActiveVarRelMarkerScenario4Size = My.Settings.Style3VarRelMarkerScenario4Size

                    My.Settings.StyleActiveVarRelAxisScenario1Color = My.Settings.Style3VarRelAxisScenario1Color
                    My.Settings.StyleActiveVarRelAxisScenario2Color = My.Settings.Style3VarRelAxisScenario2Color
                    My.Settings.StyleActiveVarRelAxisScenario3Color = My.Settings.Style3VarRelAxisScenario3Color
                    My.Settings.StyleActiveVarRelAxisScenario4Color = My.Settings.Style3VarRelAxisScenario4Color

                    My.Settings.StyleActiveVarRelAxisScenario1LinePattern = My.Settings.Style3VarRelAxisScenario1LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario2LinePattern = My.Settings.Style3VarRelAxisScenario2LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario3LinePattern = My.Settings.Style3VarRelAxisScenario3LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario4LinePattern = My.Settings.Style3VarRelAxisScenario4LinePattern

                    ' Axis line styles for preset 3 are copied even where the matching axis
                    ' pattern is non-zero, the case in which the form would show the style combo
                    ' disabled at index 0.
                    My.Settings.StyleActiveVarRelAxisScenario1LineStyle = My.Settings.Style3VarRelAxisScenario1LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario2LineStyle = My.Settings.Style3VarRelAxisScenario2LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario3LineStyle = My.Settings.Style3VarRelAxisScenario3LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario4LineStyle = My.Settings.Style3VarRelAxisScenario4LineStyle

                    My.Settings.StyleActiveVarRelAxisScenario1Weight = My.Settings.Style3VarRelAxisScenario1Weight
                    My.Settings.StyleActiveVarRelAxisScenario2Weight = My.Settings.Style3VarRelAxisScenario2Weight
                    My.Settings.StyleActiveVarRelAxisScenario3Weight = My.Settings.Style3VarRelAxisScenario3Weight
                    My.Settings.StyleActiveVarRelAxisScenario4Weight = My.Settings.Style3VarRelAxisScenario4Weight

                    ' Save for preset 3 runs only after all 38 of its assignments succeed. A
                    ' failure before this line means nothing is written by this call.
                    My.Settings.Save()
                ' Case 4 is the highest preset number handled. A further preset needs a new Case
                ' with its own 38 assignments and Save, because no loop or lookup maps a number to
                ' a settings group.
                Case 4
                    My.Settings.StyleActiveVarRelPos = My.Settings.Style4VarRelPos
                    My.Settings.StyleActiveVarRelNeg = My.Settings.Style4VarRelNeg
                    My.Settings.StyleActiveVarRelNeutral = My.Settings.Style4VarRelNeutral

                    My.Settings.StyleActiveVarRelScenario1LinePattern = My.Settings.Style4VarRelScenario1LinePattern
                    My.Settings.StyleActiveVarRelScenario1LineStyle = My.Settings.Style4VarRelScenario1LineStyle
                    My.Settings.StyleActiveVarRelLineScenario1Weight = My.Settings.Style4VarRelLineScenario1Weight

                    ' Marker colours for preset 4 follow the same scenario 1 to 4 order as every
                    ' other case, which keeps the partial-failure outcome the same for all
                    ' presets.
                    My.Settings.StyleActiveVarRelScenario1MarkerColor = My.Settings.Style4VarRelScenario1MarkerColor
                    My.Settings.StyleActiveVarRelScenario2MarkerColor = My.Settings.Style4VarRelScenario2MarkerColor
                    My.Settings.StyleActiveVarRelScenario3MarkerColor = My.Settings.Style4VarRelScenario3MarkerColor
                    My.Settings.StyleActiveVarRelScenario4MarkerColor = My.Settings.Style4VarRelScenario4MarkerColor

                    My.Settings.StyleActiveVarRelScenario1MarkerPattern = My.Settings.Style4VarRelScenario1MarkerPattern
                    My.Settings.StyleActiveVarRelScenario2MarkerPattern = My.Settings.Style4VarRelScenario2MarkerPattern
                    My.Settings.StyleActiveVarRelScenario3MarkerPattern = My.Settings.Style4VarRelScenario3MarkerPattern
                    My.Settings.StyleActiveVarRelScenario4MarkerPattern = My.Settings.Style4VarRelScenario4MarkerPattern

                    My.Settings.StyleActiveVarRelScenario1MarkerStyle = My.Settings.Style4VarRelScenario1MarkerStyle
                    My.Settings.StyleActiveVarRelScenario2MarkerStyle = My.Settings.Style4VarRelScenario2MarkerStyle
                    My.Settings.StyleActiveVarRelScenario3MarkerStyle = My.Settings.Style4VarRelScenario3MarkerStyle
                    My.Settings.StyleActiveVarRelScenario4MarkerStyle = My.Settings.Style4VarRelScenario4MarkerStyle

                    My.Settings.StyleActiveVarRelMarkerScenario1Size = My.Settings.Style4VarRelMarkerScenario1Size
                    My.Settings.StyleActiveVarRelMarkerScenario2Size = My.Settings.Style4VarRelMarkerScenario2Size
                    My.Settings.StyleActiveVarRelMarkerScenario3Size = My.Settings.Style4VarRelMarkerScenario3Size
                    My.Settings.StyleActiveVarRelMarkerScenario4Size = My.Settings.Style4VarRelMarkerScenario4Size

                    My.Settings.StyleActiveVarRelAxisScenario1Color = My.Settings.Style4VarRelAxisScenario1Color
                    My.Settings.StyleActiveVarRelAxisScenario2Color = My.Settings.Style4VarRelAxisScenario2Color
                    My.Settings.StyleActiveVarRelAxisScenario3Color = My.Settings.Style4VarRelAxisScenario3Color
                    My.Settings.StyleActiveVarRelAxisScenario4Color = My.Settings.Style4VarRelAxisScenario4Color

                    ' Axis line patterns for preset 4 are copied one per scenario, in step with
                    ' the four axis pattern combos on the form.
                    My.Settings.StyleActiveVarRelAxisScenario1LinePattern = My.Settings.Style4VarRelAxisScenario1LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario2LinePattern = My.Settings.Style4VarRelAxisScenario2LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario3LinePattern = My.Settings.Style4VarRelAxisScenario3LinePattern
                    My.Settings.StyleActiveVarRelAxisScenario4LinePattern = My.Settings.Style4VarRelAxisScenario4LinePattern

                    My.Settings.StyleActiveVarRelAxisScenario1LineStyle = My.Settings.Style4VarRelAxisScenario1LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario2LineStyle = My.Settings.Style4VarRelAxisScenario2LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario3LineStyle = My.Settings.Style4VarRelAxisScenario3LineStyle
                    My.Settings.StyleActiveVarRelAxisScenario4LineStyle = My.Settings.Style4VarRelAxisScenario4LineStyle

                    My.Settings.StyleActiveVarRelAxisScenario1Weight = My.Settings.Style4VarRelAxisScenario1Weight
                    My.Settings.StyleActiveVarRelAxisScenario2Weight = My.Settings.Style4VarRelAxisScenario2Weight
                    My.Settings.StyleActiveVarRelAxisScenario3Weight = My.Settings.Style4VarRelAxisScenario3Weight
                    My.Settings.StyleActiveVarRelAxisScenario4Weight = My.Settings.Style4VarRelAxisScenario4Weight

                    ' This is the final Save, after which End Select is reached and the sub
                    ' returns normally. My.Settings.Save persists the whole settings object, so
                    ' other user-scoped values changed earlier in the session are written along
                    ' with these.
                    My.Settings.Save()
            End Select
        Catch ex As Exception
            ' Every failure ends here and is logged with the exception, then swallowed. This
            ' includes reading a preset, assigning an active field, or Save writing the settings.
            ' The form keeps running, possibly with the active fields only partly switched to the
            ' chosen preset.
            Log.Error(ex, "Error while saving active settings")
        End Try
    End Sub


End Class
