' Copies one of five stored chart style presets from the application settings into this form's
' editing controls, so the user sees each saved value and can adjust it. SettingsLoad is the only
' method: the Style number picks a Select Case branch. Each branch reads the same forty settings
' whose names carry that number and writes them into labels, combo boxes, color buttons and
' numeric up-down controls. It keeps no fields and returns nothing; the controls are the only
' state it changes. Any exception during the copy is caught and logged through NLog rather than
' passed to the caller.
Imports NLog

Partial Public Class FrmChtVariancesAbsolute
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Reads the preset numbered Style and writes it into the editing controls; it never writes to
  ''' the settings. Before it is called, the combo boxes need their items and the up-down controls
  ''' their ranges, or the first out-of-range assignment ends the load. If the controls have not
  ''' been created yet, the first access throws NullReferenceException, which is caught and logged
  ''' like any other failure.
  ''' </summary>
  Private Sub SettingsLoad(ByVal Style As Integer)

    ' The whole copy sits in one Try, so the first assignment that throws ends the branch.
    ' Controls set before it keep their new values, and those after it keep whatever they showed
    ' before. For example, if a preset's third fill-pattern setting holds 9 and CbxFillPattern3
    ' has four items, the labels and first two patterns load, everything from the third pattern on
    ' is skipped, and the error is logged.
    Try
      ' Style chooses which numbered family of settings is read, and the digit in every setting
      ' name of a branch equals its Case value. There is no Case Else, so a Style of 5 or -1
      ' matches nothing, leaves every control unchanged and logs nothing.
      Select Case Style
        ' Preset 0. Every branch makes the same forty assignments in the same order, in ten groups
        ' of four, where control suffix 1 to 4 pairs with Scenario1 to Scenario4 in the setting
        ' name. A control assigned in only some branches keeps its previous value when another
        ' preset is loaded.
        Case 0
          ' The four captions come from the ChartScenario settings rather than the Style-prefixed
          ' ones, but they share the same trailing digit. Label 1 shows the Actual text, 2 Past, 3
          ' Forecast and 4 Budget for the chosen preset.
          LblScenario1.Text = My.MySettings.Default.ChartScenarioActual0
          LblScenario2.Text = My.MySettings.Default.ChartScenarioPast0
          LblScenario3.Text = My.MySettings.Default.ChartScenarioForecast0
          LblScenario4.Text = My.MySettings.Default.ChartScenarioBudget0
          ' SelectedIndex accepts -1, which clears the selection, or 0 up to the item count minus
          ' one; any other value throws ArgumentOutOfRangeException. A changed index raises
          ' SelectedIndexChanged, so any handler wired to these boxes runs during the load.
          CbxFillPattern1.SelectedIndex = My.MySettings.Default.Style0VarAbsScenario1Pattern
          CbxFillPattern2.SelectedIndex = My.MySettings.Default.Style0VarAbsScenario2Pattern
          CbxFillPattern3.SelectedIndex = My.MySettings.Default.Style0VarAbsScenario3Pattern
          CbxFillPattern4.SelectedIndex = My.MySettings.Default.Style0VarAbsScenario4Pattern
          ' The four fill colors are held as button BackColor values, so each button face shows
          ' its stored color. Changing it raises BackColorChanged on that button.
          BtnFillPositive.BackColor = My.MySettings.Default.Style0VarAbsPos
          BtnFillNegative.BackColor = My.MySettings.Default.Style0VarAbsNeg
          BtnFillNeutral.BackColor = My.MySettings.Default.Style0VarAbsNeutral
          BtnFillArea.BackColor = My.MySettings.Default.Style0VarAbsArea
          ' These colors are per scenario, unlike the four fill colors above, which apply to the
          ' whole preset rather than to a numbered scenario.
          BtnAxisColor1.BackColor = My.MySettings.Default.Style0VarAbsAxisScenario1Color
          BtnAxisColor2.BackColor = My.MySettings.Default.Style0VarAbsAxisScenario2Color
          BtnAxisColor3.BackColor = My.MySettings.Default.Style0VarAbsAxisScenario3Color
          BtnAxisColor4.BackColor = My.MySettings.Default.Style0VarAbsAxisScenario4Color
          ' Pattern and style are two separate indexes per scenario, each in its own combo box,
          ' and both follow the same SelectedIndex range rule as the fill patterns.
          CbxLinePattern1.SelectedIndex = My.MySettings.Default.Style0VarAbsAxisScenario1LinePattern
          CbxLinePattern2.SelectedIndex = My.MySettings.Default.Style0VarAbsAxisScenario2LinePattern
          CbxLinePattern3.SelectedIndex = My.MySettings.Default.Style0VarAbsAxisScenario3LinePattern
          CbxLinePattern4.SelectedIndex = My.MySettings.Default.Style0VarAbsAxisScenario4LinePattern
          CbxLineStyle1.SelectedIndex = My.MySettings.Default.Style0VarAbsAxisScenario1LineStyle
          CbxLineStyle2.SelectedIndex = My.MySettings.Default.Style0VarAbsAxisScenario2LineStyle
          CbxLineStyle3.SelectedIndex = My.MySettings.Default.Style0VarAbsAxisScenario3LineStyle
          CbxLineStyle4.SelectedIndex = My.MySettings.Default.Style0VarAbsAxisScenario4LineStyle
          ' NumericUpDown.Value must lie between the control's Minimum and Maximum, or the setter
          ' throws ArgumentOutOfRangeException. With the default range of 0 to 100, a stored
          ' weight of 150 stops the branch here, so none of the column settings load.
          UpDown1.Value = My.MySettings.Default.Style0VarAbsAxisScenario1Weight
          UpDown2.Value = My.MySettings.Default.Style0VarAbsAxisScenario2Weight
          UpDown3.Value = My.MySettings.Default.Style0VarAbsAxisScenario3Weight
          UpDown4.Value = My.MySettings.Default.Style0VarAbsAxisScenario4Weight
          ' The column group repeats the pattern, style and weight trio for a second set of
          ' controls, reading ColumnScenario settings instead of AxisScenario ones; this group has
          ' no color of its own.
          CbxColumnLinePattern1.SelectedIndex = My.MySettings.Default.Style0VarAbsColumnScenario1LinePattern
          CbxColumnLinePattern2.SelectedIndex = My.MySettings.Default.Style0VarAbsColumnScenario2LinePattern
          CbxColumnLinePattern3.SelectedIndex = My.MySettings.Default.Style0VarAbsColumnScenario3LinePattern
          CbxColumnLinePattern4.SelectedIndex = My.MySettings.Default.Style0VarAbsColumnScenario4LinePattern
          ' The CbxColumnLineStyle boxes take the ColumnScenario LineStyle settings, while
          ' CbxLineStyle above takes the AxisScenario ones. Keeping these two names apart keeps
          ' the two groups from mixing.
          CbxColumnLineStyle1.SelectedIndex = My.MySettings.Default.Style0VarAbsColumnScenario1LineStyle
          CbxColumnLineStyle2.SelectedIndex = My.MySettings.Default.Style0VarAbsColumnScenario2LineStyle
          CbxColumnLineStyle3.SelectedIndex = My.MySettings.Default.Style0VarAbsColumnScenario3LineStyle
          CbxColumnLineStyle4.SelectedIndex = My.MySettings.Default.Style0VarAbsColumnScenario4LineStyle
          ' These are the last assignments of preset 0. Control then passes End Select, and the
          ' method returns without saving anything.
          UpDownColumn1.Value = My.MySettings.Default.Style0VarAbsColumnScenario1Weight
          UpDownColumn2.Value = My.MySettings.Default.Style0VarAbsColumnScenario2Weight
          UpDownColumn3.Value = My.MySettings.Default.Style0VarAbsColumnScenario3Weight
          UpDownColumn4.Value = My.MySettings.Default.Style0VarAbsColumnScenario4Weight
        ' Preset 1 makes the same forty assignments, reading names with the digit 1; for example,
        ' Style1VarAbsPos feeds BtnFillPositive.
        Case 1
          LblScenario1.Text = My.MySettings.Default.ChartScenarioActual1
          LblScenario2.Text = My.MySettings.Default.ChartScenarioPast1
          LblScenario3.Text = My.MySettings.Default.ChartScenarioForecast1
          LblScenario4.Text = My.MySettings.Default.ChartScenarioBudget1
          CbxFillPattern1.SelectedIndex = My.MySettings.Default.Style1VarAbsScenario1Pattern
          CbxFillPattern2.SelectedIndex = My.MySettings.Default.Style1VarAbsScenario2Pattern
          CbxFillPattern3.SelectedIndex = My.MySettings.Default.Style1VarAbsScenario3Pattern
          CbxFillPattern4.SelectedIndex = My.MySettings.Default.Style1VarAbsScenario4Pattern
          BtnFillPositive.BackColor = My.MySettings.Default.Style1VarAbsPos
          BtnFillNegative.BackColor = My.MySettings.Default.Style1VarAbsNeg
          BtnFillNeutral.BackColor = My.MySettings.Default.Style1VarAbsNeutral
          BtnFillArea.BackColor = My.MySettings.Default.Style1VarAbsArea
          BtnAxisColor1.BackColor = My.MySettings.Default.Style1VarAbsAxisScenario1Color
          BtnAxisColor2.BackColor = My.MySettings.Default.Style1VarAbsAxisScenario2Color
          BtnAxisColor3.BackColor = My.MySettings.Default.Style1VarAbsAxisScenario3Color
          BtnAxisColor4.BackColor = My.MySettings.Default.Style1VarAbsAxisScenario4Color
          CbxLinePattern1.SelectedIndex = My.MySettings.Default.Style1VarAbsAxisScenario1LinePattern
          CbxLinePattern2.SelectedIndex = My.MySettings.Default.Style1VarAbsAxisScenario2LinePattern
          CbxLinePattern3.SelectedIndex = My.MySettings.Default.Style1VarAbsAxisScenario3LinePattern
          CbxLinePattern4.SelectedIndex = My.MySettings.Default.Style1VarAbsAxisScenario4LinePattern
          CbxLineStyle1.SelectedIndex = My.MySettings.Default.Style1VarAbsAxisScenario1LineStyle
          CbxLineStyle2.SelectedIndex = My.MySettings.Default.Style1VarAbsAxisScenario2LineStyle
          CbxLineStyle3.SelectedIndex = My.MySettings.Default.Style1VarAbsAxisScenario3LineStyle
          CbxLineStyle4.SelectedIndex = My.MySettings.Default.Style1VarAbsAxisScenario4LineStyle
          UpDown1.Value = My.MySettings.Default.Style1VarAbsAxisScenario1Weight
          UpDown2.Value = My.MySettings.Default.Style1VarAbsAxisScenario2Weight
          UpDown3.Value = My.MySettings.Default.Style1VarAbsAxisScenario3Weight
          UpDown4.Value = My.MySettings.Default.Style1VarAbsAxisScenario4Weight
          CbxColumnLinePattern1.SelectedIndex = My.MySettings.Default.Style1VarAbsColumnScenario1LinePattern
          CbxColumnLinePattern2.SelectedIndex = My.MySettings.Default.Style1VarAbsColumnScenario2LinePattern
          CbxColumnLinePattern3.SelectedIndex = My.MySettings.Default.Style1VarAbsColumnScenario3LinePattern
          CbxColumnLinePattern4.SelectedIndex = My.MySettings.Default.Style1VarAbsColumnScenario4LinePattern
          CbxColumnLineStyle1.SelectedIndex = My.MySettings.Default.Style1VarAbsColumnScenario1LineStyle
          CbxColumnLineStyle2.SelectedIndex = My.MySettings.Default.Style1VarAbsColumnScenario2LineStyle
          CbxColumnLineStyle3.SelectedIndex = My.MySettings.Default.Style1VarAbsColumnScenario3LineStyle
          CbxColumnLineStyle4.SelectedIndex = My.MySettings.Default.Style1VarAbsColumnScenario4LineStyle
          UpDownColumn1.Value = My.MySettings.Default.Style1VarAbsColumnScenario1Weight
          UpDownColumn2.Value = My.MySettings.Default.Style1VarAbsColumnScenario2Weight
          UpDownColumn3.Value = My.MySettings.Default.Style1VarAbsColumnScenario3Weight
          UpDownColumn4.Value = My.MySettings.Default.Style1VarAbsColumnScenario4Weight
        ' Preset 2: for Style = 2, the branch reads ChartScenarioActual2 first and
        ' Style2VarAbsColumnScenario4Weight last.
        Case 2
          LblScenario1.Text = My.MySettings.Default.ChartScenarioActual2
          LblScenario2.Text = My.MySettings.Default.ChartScenarioPast2
          LblScenario3.Text = My.MySettings.Default.ChartScenarioForecast2
          LblScenario4.Text = My.MySettings.Default.ChartScenarioBudget2
          CbxFillPattern1.SelectedIndex = My.MySettings.Default.Style2VarAbsScenario1Pattern
          CbxFillPattern2.SelectedIndex = My.MySettings.Default.Style2VarAbsScenario2Pattern
          CbxFillPattern3.SelectedIndex = My.MySettings.Default.Style2VarAbsScenario3Pattern
          CbxFillPattern4.SelectedIndex = My.MySettings.Default.Style2VarAbsScenario4Pattern
          BtnFillPositive.BackColor = My.MySettings.Default.Style2VarAbsPos
          BtnFillNegative.BackColor = My.MySettings.Default.Style2VarAbsNeg
          BtnFillNeutral.BackColor = My.MySettings.Default.Style2VarAbsNeutral
          BtnFillArea.BackColor = My.MySettings.Default.Style2VarAbsArea
          BtnAxisColor1.BackColor = My.MySettings.Default.Style2VarAbsAxisScenario1Color
          BtnAxisColor2.BackColor = My.MySettings.Default.Style2VarAbsAxisScenario2Color
          BtnAxisColor3.BackColor = My.MySettings.Default.Style2VarAbsAxisScenario3Color
          BtnAxisColor4.BackColor = My.MySettings.Default.Style2VarAbsAxisScenario4Color
          CbxLinePattern1.SelectedIndex = My.MySettings.Default.Style2VarAbsAxisScenario1LinePattern
          CbxLinePattern2.SelectedIndex = My.MySettings.Default.Style2VarAbsAxisScenario2LinePattern
          CbxLinePattern3.SelectedIndex = My.MySettings.Default.Style2VarAbsAxisScenario3LinePattern
          CbxLinePattern4.SelectedIndex = My.MySettings.Default.Style2VarAbsAxisScenario4LinePattern
          CbxLineStyle1.SelectedIndex = My.MySettings.Default.Style2VarAbsAxisScenario1LineStyle
          CbxLineStyle2.SelectedIndex = My.MySettings.Default.Style2VarAbsAxisScenario2LineStyle
          CbxLineStyle3.SelectedIndex = My.MySettings.Default.Style2VarAbsAxisScenario3LineStyle
          CbxLineStyle4.SelectedIndex = My.MySettings.Default.Style2VarAbsAxisScenario4LineStyle
          UpDown1.Value = My.MySettings.Default.Style2VarAbsAxisScenario1Weight
          UpDown2.Value = My.MySettings.Default.Style2VarAbsAxisScenario2Weight
          UpDown3.Value = My.MySettings.Default.Style2VarAbsAxisScenario3Weight
          UpDown4.Value = My.MySettings.Default.Style2VarAbsAxisScenario4Weight
          CbxColumnLinePattern1.SelectedIndex = My.MySettings.Default.Style2VarAbsColumnScenario1LinePattern
          CbxColumnLinePattern2.SelectedIndex = My.MySettings.Default.Style2VarAbsColumnScenario2LinePattern
          CbxColumnLinePattern3.SelectedIndex = My.MySettings.Default.Style2VarAbsColumnScenario3LinePattern
          CbxColumnLinePattern4.SelectedIndex = My.MySettings.Default.Style2VarAbsColumnScenario4LinePattern
          CbxColumnLineStyle1.SelectedIndex = My.MySettings.Default.Style2VarAbsColumnScenario1LineStyle
          CbxColumnLineStyle2.SelectedIndex = My.MySettings.Default.Style2VarAbsColumnScenario2LineStyle
          CbxColumnLineStyle3.SelectedIndex = My.MySettings.Default.Style2VarAbsColumnScenario3LineStyle
          CbxColumnLineStyle4.SelectedIndex = My.MySettings.Default.Style2VarAbsColumnScenario4LineStyle
          UpDownColumn1.Value = My.MySettings.Default.Style2VarAbsColumnScenario1Weight
          UpDownColumn2.Value = My.MySettings.Default.Style2VarAbsColumnScenario2Weight
          UpDownColumn3.Value = My.MySettings.Default.Style2VarAbsColumnScenario3Weight
          UpDownColumn4.Value = My.MySettings.Default.Style2VarAbsColumnScenario4Weight
        ' Preset 3 follows the same order, so a failing assignment here skips the same later
        ' controls as it would in the other branches.
        Case 3
          LblScenario1.Text = My.MySettings.Default.ChartScenarioActual3
          LblScenario2.Text = My.MySettings.Default.ChartScenarioPast3
          LblScenario3.Text = My.MySettings.Default.ChartScenarioForecast3
          LblScenario4.Text = My.MySettings.Default.ChartScenarioBudget3
          CbxFillPattern1.SelectedIndex = My.MySettings.Default.Style3VarAbsScenario1Pattern
          CbxFillPattern2.SelectedIndex = My.MySettings.Default.Style3VarAbsScenario2Pattern
          CbxFillPattern3.SelectedIndex = My.MySettings.Default.Style3VarAbsScenario3Pattern
          CbxFillPattern4.SelectedIndex = My.MySettings.Default.Style3VarAbsScenario4Pattern
          BtnFillPositive.BackColor = My.MySettings.Default.Style3VarAbsPos
          BtnFillNegative.BackColor = My.MySettings.Default.Style3VarAbsNeg
          BtnFillNeutral.BackColor = My.MySettings.Default.Style3VarAbsNeutral
          BtnFillArea.BackColor = My.MySettings.Default.Style3VarAbsArea
          BtnAxisColor1.BackColor = My.MySettings.Default.Style3VarAbsAxisScenario1Color
          BtnAxisColor2.BackColor = My.MySettings.Default.Style3VarAbsAxisScenario2Color
          BtnAxisColor3.BackColor = My.MySettings.Default.Style3VarAbsAxisScenario3Color
          BtnAxisColor4.BackColor = My.MySettings.Default.Style3VarAbsAxisScenario4Color
          CbxLinePattern1.SelectedIndex = My.MySettings.Default.Style3VarAbsAxisScenario1LinePattern
          CbxLinePattern2.SelectedIndex = My.MySettings.Default.Style3VarAbsAxisScenario2LinePattern
          CbxLinePattern3.SelectedIndex = My.MySettings.Default.Style3VarAbsAxisScenario3LinePattern
          CbxLinePattern4.SelectedIndex = My.MySettings.Default.Style3VarAbsAxisScenario4LinePattern
          CbxLineStyle1.SelectedIndex = My.MySettings.Default.Style3VarAbsAxisScenario1LineStyle
          CbxLineStyle2.SelectedIndex = My.MySettings.Default.Style3VarAbsAxisScenario2LineStyle
          CbxLineStyle3.SelectedIndex = My.MySettings.Default.Style3VarAbsAxisScenario3LineStyle
          CbxLineStyle4.SelectedIndex = My.MySettings.Default.Style3VarAbsAxisScenario4LineStyle
          UpDown1.Value = My.MySettings.Default.Style3VarAbsAxisScenario1Weight
          UpDown2.Value = My.MySettings.Default.Style3VarAbsAxisScenario2Weight
          UpDown3.Value = My.MySettings.Default.Style3VarAbsAxisScenario3Weight
          UpDown4.Value = My.MySettings.Default.Style3VarAbsAxisScenario4Weight
          CbxColumnLinePattern1.SelectedIndex = My.MySettings.Default.Style3VarAbsColumnScenario1LinePattern
          CbxColumnLinePattern2.SelectedIndex = My.MySettings.Default.Style3VarAbsColumnScenario2LinePattern
          CbxColumnLinePattern3.SelectedIndex = My.MySettings.Default.Style3VarAbsColumnScenario3LinePattern
          CbxColumnLinePattern4.SelectedIndex = My.MySettings.Default.Style3VarAbsColumnScenario4LinePattern
          CbxColumnLineStyle1.SelectedIndex = My.MySettings.Default.Style3VarAbsColumnScenario1LineStyle
          CbxColumnLineStyle2.SelectedIndex = My.MySettings.Default.Style3VarAbsColumnScenario2LineStyle
          CbxColumnLineStyle3.SelectedIndex = My.MySettings.Default.Style3VarAbsColumnScenario3LineStyle
          CbxColumnLineStyle4.SelectedIndex = My.MySettings.Default.Style3VarAbsColumnScenario4LineStyle
          UpDownColumn1.Value = My.MySettings.Default.Style3VarAbsColumnScenario1Weight
          UpDownColumn2.Value = My.MySettings.Default.Style3VarAbsColumnScenario2Weight
          UpDownColumn3.Value = My.MySettings.Default.Style3VarAbsColumnScenario3Weight
          UpDownColumn4.Value = My.MySettings.Default.Style3VarAbsColumnScenario4Weight
        ' Preset 4 is the highest value handled; a Style above 4 passes through the Select without
        ' a match.
        Case 4
          LblScenario1.Text = My.MySettings.Default.ChartScenarioActual4
          LblScenario2.Text = My.MySettings.Default.ChartScenarioPast4
          LblScenario3.Text = My.MySettings.Default.ChartScenarioForecast4
          LblScenario4.Text = My.MySettings.Default.ChartScenarioBudget4
          CbxFillPattern1.SelectedIndex = My.MySettings.Default.Style4VarAbsScenario1Pattern
          CbxFillPattern2.SelectedIndex = My.MySettings.Default.Style4VarAbsScenario2Pattern
          CbxFillPattern3.SelectedIndex = My.MySettings.Default.Style4VarAbsScenario3Pattern
          CbxFillPattern4.SelectedIndex = My.MySettings.Default.Style4VarAbsScenario4Pattern
          BtnFillPositive.BackColor = My.MySettings.Default.Style4VarAbsPos
          BtnFillNegative.BackColor = My.MySettings.Default.Style4VarAbsNeg
          BtnFillNeutral.BackColor = My.MySettings.Default.Style4VarAbsNeutral
          BtnFillArea.BackColor = My.MySettings.Default.Style4VarAbsArea
          BtnAxisColor1.BackColor = My.MySettings.Default.Style4VarAbsAxisScenario1Color
          BtnAxisColor2.BackColor = My.MySettings.Default.Style4VarAbsAxisScenario2Color
          BtnAxisColor3.BackColor = My.MySettings.Default.Style4VarAbsAxisScenario3Color
          BtnAxisColor4.BackColor = My.MySettings.Default.Style4VarAbsAxisScenario4Color
          CbxLinePattern1.SelectedIndex = My.MySettings.Default.Style4VarAbsAxisScenario1LinePattern
          CbxLinePattern2.SelectedIndex = My.MySettings.Default.Style4VarAbsAxisScenario2LinePattern
          CbxLinePattern3.SelectedIndex = My.MySettings.Default.Style4VarAbsAxisScenario3LinePattern
          CbxLinePattern4.SelectedIndex = My.MySettings.Default.Style4VarAbsAxisScenario4LinePattern
          CbxLineStyle1.SelectedIndex = My.MySettings.Default.Style4VarAbsAxisScenario1LineStyle
          CbxLineStyle2.SelectedIndex = My.MySettings.Default.Style4VarAbsAxisScenario2LineStyle
          CbxLineStyle3.SelectedIndex = My.MySettings.Default.Style4VarAbsAxisScenario3LineStyle
          CbxLineStyle4.SelectedIndex = My.MySettings.Default.Style4VarAbsAxisScenario4LineStyle
          ' As in the other presets, weights are set after the colors and combo indexes. A weight
          ' outside the up-down range leaves the earlier controls of preset 4 loaded and only the
          ' remaining weights and column settings stale.
          UpDown1.Value = My.MySettings.Default.Style4VarAbsAxisScenario1Weight
          UpDown2.Value = My.MySettings.Default.Style4VarAbsAxisScenario2Weight
          UpDown3.Value = My.MySettings.Default.Style4VarAbsAxisScenario3Weight
          UpDown4.Value = My.MySettings.Default.Style4VarAbsAxisScenario4Weight
          CbxColumnLinePattern1.SelectedIndex = My.MySettings.Default.Style4VarAbsColumnScenario1LinePattern
          CbxColumnLinePattern2.SelectedIndex = My.MySettings.Default.Style4VarAbsColumnScenario2LinePattern
          CbxColumnLinePattern3.SelectedIndex = My.MySettings.Default.Style4VarAbsColumnScenario3LinePattern
          CbxColumnLinePattern4.SelectedIndex = My.MySettings.Default.Style4VarAbsColumnScenario4LinePattern
          CbxColumnLineStyle1.SelectedIndex = My.MySettings.Default.Style4VarAbsColumnScenario1LineStyle
          CbxColumnLineStyle2.SelectedIndex = My.MySettings.Default.Style4VarAbsColumnScenario2LineStyle
          CbxColumnLineStyle3.SelectedIndex = My.MySettings.Default.Style4VarAbsColumnScenario3LineStyle
          CbxColumnLineStyle4.SelectedIndex = My.MySettings.Default.Style4VarAbsColumnScenario4LineStyle
          ' The column weights come last in every branch, so they are the controls most likely to
          ' stay stale when any earlier assignment fails.
          UpDownColumn1.Value = My.MySettings.Default.Style4VarAbsColumnScenario1Weight
          UpDownColumn2.Value = My.MySettings.Default.Style4VarAbsColumnScenario2Weight
          UpDownColumn3.Value = My.MySettings.Default.Style4VarAbsColumnScenario3Weight
          UpDownColumn4.Value = My.MySettings.Default.Style4VarAbsColumnScenario4Weight
      End Select

    Catch ex As Exception
      ' The exception is recorded with a fixed message but neither shown nor rethrown, so the
      ' caller cannot tell a partial load from a full one. The form goes on showing whatever the
      ' controls hold.
      Log.Error(ex, "Error while loading settings")
    End Try

  End Sub

End Class
