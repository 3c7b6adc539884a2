' Copies the current state of the form's chart-formatting controls into one of five numbered
' groups of application settings, then writes that group to storage. The caller passes a style
' number from 0 to 4. SettingsSave picks the matching StyleN-prefixed keys, assigns 36 values read
' from combo boxes, colour buttons and numeric spinners, and then calls My.Settings.Save so the
' whole group is persisted in one step. The same controls feed every group, so the controls hold
' one style at a time and the argument alone decides where that state is stored. Any exception is
' caught and logged, never passed back to the caller.
Imports NLog

Partial Public Class FrmChtVariancesAbsolute
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Style selects the destination key group, and only 0, 1, 2, 3 and 4 have a branch. Any other
    ''' value, such as 5 or -1, matches no Case, so no setting is written, Save is not called and
    ''' nothing is logged. A new style number needs its own Case with all 36 assignments. A new
    ''' control needs a line in each of the five branches to keep them in step.
    ''' </summary>
    Private Sub SettingsSave(Style As Integer)
        ' Every step that can throw, from a settings setter to the final Save, sits inside this
        ' block, so a failure ends the method after logging. Assignments made before the failure
        ' remain in My.Settings in memory but are not written to storage here. A later Save call
        ' anywhere in the program would persist that partial group.
        Try
            ' The five branches are identical line for line except for the key prefix, so each
            ' control always maps to the same slot. For example, CbxLineStyle3 always lands in the
            ' Scenario3 axis line style key of whichever group is chosen.
            Select Case Style
                ' The controls are read at the moment of the call and nothing is cached on the
                ' form. The stored values are exactly what the controls show when SettingsSave
                ' runs.
                Case 0
                    ' SelectedIndex is the zero-based position of the chosen item, not its text.
                    ' The stored number only keeps its meaning while the item order of each
                    ' fill-pattern list stays the same. A combo box with nothing selected reports
                    ' -1, and that -1 is stored as it is.
                    My.Settings.Style0VarAbsScenario1Pattern = CbxFillPattern1.SelectedIndex
                    My.Settings.Style0VarAbsScenario2Pattern = CbxFillPattern2.SelectedIndex
                    My.Settings.Style0VarAbsScenario3Pattern = CbxFillPattern3.SelectedIndex
                    My.Settings.Style0VarAbsScenario4Pattern = CbxFillPattern4.SelectedIndex
                    ' The next four values come from the BackColor of buttons used as colour
                    ' swatches for the positive, negative, neutral and area fills. These colours
                    ' are shared by all scenarios, unlike the fill patterns above, which are
                    ' stored once per scenario.
                    My.Settings.Style0VarAbsPos = BtnFillPositive.BackColor
                    My.Settings.Style0VarAbsNeg = BtnFillNegative.BackColor
                    My.Settings.Style0VarAbsNeutral = BtnFillNeutral.BackColor
                    My.Settings.Style0VarAbsArea = BtnFillArea.BackColor
                    ' Axis colours are stored per scenario and read the same way from swatch
                    ' buttons. The column block below stores patterns, styles and weights but no
                    ' colour keys.
                    My.Settings.Style0VarAbsAxisScenario1Color = BtnAxisColor1.BackColor
                    My.Settings.Style0VarAbsAxisScenario2Color = BtnAxisColor2.BackColor
                    My.Settings.Style0VarAbsAxisScenario3Color = BtnAxisColor3.BackColor
                    My.Settings.Style0VarAbsAxisScenario4Color = BtnAxisColor4.BackColor
                    ' Line pattern and line style are separate indices per scenario, each tied to
                    ' the item order of its own combo box. Reordering a list changes what
                    ' previously saved numbers mean.
                    My.Settings.Style0VarAbsAxisScenario1LinePattern = CbxLinePattern1.SelectedIndex
                    My.Settings.Style0VarAbsAxisScenario2LinePattern = CbxLinePattern2.SelectedIndex
                    My.Settings.Style0VarAbsAxisScenario3LinePattern = CbxLinePattern3.SelectedIndex
                    My.Settings.Style0VarAbsAxisScenario4LinePattern = CbxLinePattern4.SelectedIndex
                    ' Line styles follow the same rule as patterns: one index per scenario, and -1
                    ' when the combo box has no selection.
                    My.Settings.Style0VarAbsAxisScenario1LineStyle = CbxLineStyle1.SelectedIndex
                    My.Settings.Style0VarAbsAxisScenario2LineStyle = CbxLineStyle2.SelectedIndex
                    My.Settings.Style0VarAbsAxisScenario3LineStyle = CbxLineStyle3.SelectedIndex
                    My.Settings.Style0VarAbsAxisScenario4LineStyle = CbxLineStyle4.SelectedIndex
                    My.Settings.Style0VarAbsAxisScenario1Weight = Convert.ToDouble(UpDown1.Value)
                    My.Settings.Style0VarAbsAxisScenario2Weight = Convert.ToDouble(UpDown2.Value)
                    My.Settings.Style0VarAbsAxisScenario3Weight = Convert.ToDouble(UpDown3.Value)
                    My.Settings.Style0VarAbsAxisScenario4Weight = Convert.ToDouble(UpDown4.Value)
                    ' The column block mirrors the axis block but uses the Column-prefixed
                    ' controls and keys. This lets axis lines and column outlines be styled
                    ' independently for the same scenario.
                    My.Settings.Style0VarAbsColumnScenario1LinePattern = CbxColumnLinePattern1.SelectedIndex
                    My.Settings.Style0VarAbsColumnScenario2LinePattern = CbxColumnLinePattern2.SelectedIndex
                    My.Settings.Style0VarAbsColumnScenario3LinePattern = CbxColumnLinePattern3.SelectedIndex
                    My.Settings.Style0VarAbsColumnScenario4LinePattern = CbxColumnLinePattern4.SelectedIndex
                    ' Column line styles, like the axis ones, are stored as list positions rather
                    ' than item text.
                    My.Settings.Style0VarAbsColumnScenario1LineStyle = CbxColumnLineStyle1.SelectedIndex
                    My.Settings.Style0VarAbsColumnScenario2LineStyle = CbxColumnLineStyle2.SelectedIndex
                    My.Settings.Style0VarAbsColumnScenario3LineStyle = CbxColumnLineStyle3.SelectedIndex
                    My.Settings.Style0VarAbsColumnScenario4LineStyle = CbxColumnLineStyle4.SelectedIndex
                    ' Column weights go through the same Decimal-to-Double conversion as the axis
                    ' weights above.
                    My.Settings.Style0VarAbsColumnScenario1Weight = Convert.ToDouble(UpDownColumn1.Value)
                    My.Settings.Style0VarAbsColumnScenario2Weight = Convert.ToDouble(UpDownColumn2.Value)
                    My.Settings.Style0VarAbsColumnScenario3Weight = Convert.ToDouble(UpDownColumn3.Value)
                    My.Settings.Style0VarAbsColumnScenario4Weight = Convert.ToDouble(UpDownColumn4.Value)
                    ' Save runs only after all 36 values are assigned, so a successful call stores
                    ' the group as a whole. Without this call, the new values would exist only in
                    ' memory for the current run unless something else saved the settings.
                    My.Settings.Save()
                ' Performs the same 36 assignments as style 0, but targets the Style1 keys.
                Case 1
                    My.Settings.Style1VarAbsScenario1Pattern = CbxFillPattern1.SelectedIndex
                    My.Settings.Style1VarAbsScenario2Pattern = CbxFillPattern2.SelectedIndex
                    My.Settings.Style1VarAbsScenario3Pattern = CbxFillPattern3.SelectedIndex
                    My.Settings.Style1VarAbsScenario4Pattern = CbxFillPattern4.SelectedIndex
                    My.Settings.Style1VarAbsPos = BtnFillPositive.BackColor
                    My.Settings.Style1VarAbsNeg = BtnFillNegative.BackColor
                    My.Settings.Style1VarAbsNeutral = BtnFillNeutral.BackColor
                    My.Settings.Style1VarAbsArea = BtnFillArea.BackColor
                    My.Settings.Style1VarAbsAxisScenario1Color = BtnAxisColor1.BackColor
                    My.Settings.Style1VarAbsAxisScenario2Color = BtnAxisColor2.BackColor
                    My.Settings.Style1VarAbsAxisScenario3Color = BtnAxisColor3.BackColor
                    My.Settings.Style1VarAbsAxisScenario4Color = BtnAxisColor4.BackColor
                    My.Settings.Style1VarAbsAxisScenario1LinePattern = CbxLinePattern1.SelectedIndex
                    My.Settings.Style1VarAbsAxisScenario2LinePattern = CbxLinePattern2.SelectedIndex
                    My.Settings.Style1VarAbsAxisScenario3LinePattern = CbxLinePattern3.SelectedIndex
                    My.Settings.Style1VarAbsAxisScenario4LinePattern = CbxLinePattern4.SelectedIndex
                    My.Settings.Style1VarAbsAxisScenario1LineStyle = CbxLineStyle1.SelectedIndex
                    My.Settings.Style1VarAbsAxisScenario2LineStyle = CbxLineStyle2.SelectedIndex
                    My.Settings.Style1VarAbsAxisScenario3LineStyle = CbxLineStyle3.SelectedIndex
                    My.Settings.Style1VarAbsAxisScenario4LineStyle = CbxLineStyle4.SelectedIndex
                    My.Settings.Style1VarAbsAxisScenario1Weight = Convert.ToDouble(UpDown1.Value)
                    My.Settings.Style1VarAbsAxisScenario2Weight = Convert.ToDouble(UpDown2.Value)
                    My.Settings.Style1VarAbsAxisScenario3Weight = Convert.ToDouble(UpDown3.Value)
                    My.Settings.Style1VarAbsAxisScenario4Weight = Convert.ToDouble(UpDown4.Value)
                    My.Settings.Style1VarAbsColumnScenario1LinePattern = CbxColumnLinePattern1.SelectedIndex
                    My.Settings.Style1VarAbsColumnScenario2LinePattern = CbxColumnLinePattern2.SelectedIndex
                    My.Settings.Style1VarAbsColumnScenario3LinePattern = CbxColumnLinePattern3.SelectedIndex
                    My.Settings.Style1VarAbsColumnScenario4LinePattern = CbxColumnLinePattern4.SelectedIndex
                    My.Settings.Style1VarAbsColumnScenario1LineStyle = CbxColumnLineStyle1.SelectedIndex
                    My.Settings.Style1VarAbsColumnScenario2LineStyle = CbxColumnLineStyle2.SelectedIndex
                    My.Settings.Style1VarAbsColumnScenario3LineStyle = CbxColumnLineStyle3.SelectedIndex
                    My.Settings.Style1VarAbsColumnScenario4LineStyle = CbxColumnLineStyle4.SelectedIndex
                    My.Settings.Style1VarAbsColumnScenario1Weight = Convert.ToDouble(UpDownColumn1.Value)
                    My.Settings.Style1VarAbsColumnScenario2Weight = Convert.ToDouble(UpDownColumn2.Value)
                    My.Settings.Style1VarAbsColumnScenario3Weight = Convert.ToDouble(UpDownColumn3.Value)
                    My.Settings.Style1VarAbsColumnScenario4Weight = Convert.ToDouble(UpDownColumn4.Value)
                    My.Settings.Save()
                ' Targets the Style2 keys with the same control-to-key mapping.
                Case 2
                    My.Settings.Style2VarAbsScenario1Pattern = CbxFillPattern1.SelectedIndex
                    My.Settings.Style2VarAbsScenario2Pattern = CbxFillPattern2.SelectedIndex
                    My.Settings.Style2VarAbsScenario3Pattern = CbxFillPattern3.SelectedIndex
                    My.Settings.Style2VarAbsScenario4Pattern = CbxFillPattern4.SelectedIndex
                    My.Settings.Style2VarAbsPos = BtnFillPositive.BackColor
                    My.Settings.Style2VarAbsNeg = BtnFillNegative.BackColor
                    My.Settings.Style2VarAbsNeutral = BtnFillNeutral.BackColor
                    My.Settings.Style2VarAbsArea = BtnFillArea.BackColor
                    My.Settings.Style2VarAbsAxisScenario1Color = BtnAxisColor1.BackColor
                    My.Settings.Style2VarAbsAxisScenario2Color = BtnAxisColor2.BackColor
                    My.Settings.Style2VarAbsAxisScenario3Color = BtnAxisColor3.BackColor
                    My.Settings.Style2VarAbsAxisScenario4Color = BtnAxisColor4.BackColor
                    My.Settings.Style2VarAbsAxisScenario1LinePattern = CbxLinePattern1.SelectedIndex
                    My.Settings.Style2VarAbsAxisScenario2LinePattern = CbxLinePattern2.SelectedIndex
                    My.Settings.Style2VarAbsAxisScenario3LinePattern = CbxLinePattern3.SelectedIndex
                    My.Settings.Style2VarAbsAxisScenario4LinePattern = CbxLinePattern4.SelectedIndex
                    My.Settings.Style2VarAbsAxisScenario1LineStyle = CbxLineStyle1.SelectedIndex
                    My.Settings.Style2VarAbsAxisScenario2LineStyle = CbxLineStyle2.SelectedIndex
                    My.Settings.Style2VarAbsAxisScenario3LineStyle = CbxLineStyle3.SelectedIndex
                    My.Settings.Style2VarAbsAxisScenario4LineStyle = CbxLineStyle4.SelectedIndex
                    My.Settings.Style2VarAbsAxisScenario1Weight = Convert.ToDouble(UpDown1.Value)
                    My.Settings.Style2VarAbsAxisScenario2Weight = Convert.ToDouble(UpDown2.Value)
                    My.Settings.Style2VarAbsAxisScenario3Weight = Convert.ToDouble(UpDown3.Value)
                    My.Settings.Style2VarAbsAxisScenario4Weight = Convert.ToDouble(UpDown4.Value)
                    My.Settings.Style2VarAbsColumnScenario1LinePattern = CbxColumnLinePattern1.SelectedIndex
                    My.Settings.Style2VarAbsColumnScenario2LinePattern = CbxColumnLinePattern2.SelectedIndex
                    My.Settings.Style2VarAbsColumnScenario3LinePattern = CbxColumnLinePattern3.SelectedIndex
                    My.Settings.Style2VarAbsColumnScenario4LinePattern = CbxColumnLinePattern4.SelectedIndex
                    My.Settings.Style2VarAbsColumnScenario1LineStyle = CbxColumnLineStyle1.SelectedIndex
                    My.Settings.Style2VarAbsColumnScenario2LineStyle = CbxColumnLineStyle2.SelectedIndex
                    My.Settings.Style2VarAbsColumnScenario3LineStyle = CbxColumnLineStyle3.SelectedIndex
                    My.Settings.Style2VarAbsColumnScenario4LineStyle = CbxColumnLineStyle4.SelectedIndex
                    My.Settings.Style2VarAbsColumnScenario1Weight = Convert.ToDouble(UpDownColumn1.Value)
                    My.Settings.Style2VarAbsColumnScenario2Weight = Convert.ToDouble(UpDownColumn2.Value)
                    My.Settings.Style2VarAbsColumnScenario3Weight = Convert.ToDouble(UpDownColumn3.Value)
                    My.Settings.Style2VarAbsColumnScenario4Weight = Convert.ToDouble(UpDownColumn4.Value)
                    My.Settings.Save()
                ' Targets the Style3 keys with the same mapping.
                Case 3
                    My.Settings.Style3VarAbsScenario1Pattern = CbxFillPattern1.SelectedIndex
                    My.Settings.Style3VarAbsScenario2Pattern = CbxFillPattern2.SelectedIndex
                    My.Settings.Style3VarAbsScenario3Pattern = CbxFillPattern3.SelectedIndex
                    My.Settings.Style3VarAbsScenario4Pattern = CbxFillPattern4.SelectedIndex
                    My.Settings.Style3VarAbsPos = BtnFillPositive.BackColor
                    My.Settings.Style3VarAbsNeg = BtnFillNegative.BackColor
                    My.Settings.Style3VarAbsNeutral = BtnFillNeutral.BackColor
                    My.Settings.Style3VarAbsArea = BtnFillArea.BackColor
                    My.Settings.Style3VarAbsAxisScenario1Color = BtnAxisColor1.BackColor
                    My.Settings.Style3VarAbsAxisScenario2Color = BtnAxisColor2.BackColor
                    My.Settings.Style3VarAbsAxisScenario3Color = BtnAxisColor3.BackColor
                    My.Settings.Style3VarAbsAxisScenario4Color = BtnAxisColor4.BackColor
                    My.Settings.Style3VarAbsAxisScenario1LinePattern = CbxLinePattern1.SelectedIndex
                    My.Settings.Style3VarAbsAxisScenario2LinePattern = CbxLinePattern2.SelectedIndex
                    My.Settings.Style3VarAbsAxisScenario3LinePattern = CbxLinePattern3.SelectedIndex
                    My.Settings.Style3VarAbsAxisScenario4LinePattern = CbxLinePattern4.SelectedIndex
                    My.Settings.Style3VarAbsAxisScenario1LineStyle = CbxLineStyle1.SelectedIndex
                    My.Settings.Style3VarAbsAxisScenario2LineStyle = CbxLineStyle2.SelectedIndex
                    My.Settings.Style3VarAbsAxisScenario3LineStyle = CbxLineStyle3.SelectedIndex
                    My.Settings.Style3VarAbsAxisScenario4LineStyle = CbxLineStyle4.SelectedIndex
                    My.Settings.Style3VarAbsAxisScenario1Weight = Convert.ToDouble(UpDown1.Value)
                    My.Settings.Style3VarAbsAxisScenario2Weight = Convert.ToDouble(UpDown2.Value)
                    My.Settings.Style3VarAbsAxisScenario3Weight = Convert.ToDouble(UpDown3.Value)
                    My.Settings.Style3VarAbsAxisScenario4Weight = Convert.ToDouble(UpDown4.Value)
                    My.Settings.Style3VarAbsColumnScenario1LinePattern = CbxColumnLinePattern1.SelectedIndex
                    My.Settings.Style3VarAbsColumnScenario2LinePattern = CbxColumnLinePattern2.SelectedIndex
                    My.Settings.Style3VarAbsColumnScenario3LinePattern = CbxColumnLinePattern3.SelectedIndex
                    My.Settings.Style3VarAbsColumnScenario4LinePattern = CbxColumnLinePattern4.SelectedIndex
                    My.Settings.Style3VarAbsColumnScenario1LineStyle = CbxColumnLineStyle1.SelectedIndex
                    My.Settings.Style3VarAbsColumnScenario2LineStyle = CbxColumnLineStyle2.SelectedIndex
                    My.Settings.Style3VarAbsColumnScenario3LineStyle = CbxColumnLineStyle3.SelectedIndex
                    My.Settings.Style3VarAbsColumnScenario4LineStyle = CbxColumnLineStyle4.SelectedIndex
                    My.Settings.Style3VarAbsColumnScenario1Weight = Convert.ToDouble(UpDownColumn1.Value)
                    My.Settings.Style3VarAbsColumnScenario2Weight = Convert.ToDouble(UpDownColumn2.Value)
                    My.Settings.Style3VarAbsColumnScenario3Weight = Convert.ToDouble(UpDownColumn3.Value)
                    My.Settings.Style3VarAbsColumnScenario4Weight = Convert.ToDouble(UpDownColumn4.Value)
                    My.Settings.Save()
                ' Style 4 is the highest number with a branch. Larger values pass through the
                ' Select without any effect.
                Case 4
                    My.Settings.Style4VarAbsScenario1Pattern = CbxFillPattern1.SelectedIndex
                    My.Settings.Style4VarAbsScenario2Pattern = CbxFillPattern2.SelectedIndex
                    My.Settings.Style4VarAbsScenario3Pattern = CbxFillPattern3.SelectedIndex
                    My.Settings.Style4VarAbsScenario4Pattern = CbxFillPattern4.SelectedIndex
                    My.Settings.Style4VarAbsPos = BtnFillPositive.BackColor
                    My.Settings.Style4VarAbsNeg = BtnFillNegative.BackColor
                    My.Settings.Style4VarAbsNeutral = BtnFillNeutral.BackColor
                    My.Settings.Style4VarAbsArea = BtnFillArea.BackColor
                    My.Settings.Style4VarAbsAxisScenario1Color = BtnAxisColor1.BackColor
                    My.Settings.Style4VarAbsAxisScenario2Color = BtnAxisColor2.BackColor
                    My.Settings.Style4VarAbsAxisScenario3Color = BtnAxisColor3.BackColor
                    My.Settings.Style4VarAbsAxisScenario4Color = BtnAxisColor4.BackColor
                    My.Settings.Style4VarAbsAxisScenario1LinePattern = CbxLinePattern1.SelectedIndex
                    My.Settings.Style4VarAbsAxisScenario2LinePattern = CbxLinePattern2.SelectedIndex
                    My.Settings.Style4VarAbsAxisScenario3LinePattern = CbxLinePattern3.SelectedIndex
                    My.Settings.Style4VarAbsAxisScenario4LinePattern = CbxLinePattern4.SelectedIndex
                    My.Settings.Style4VarAbsAxisScenario1LineStyle = CbxLineStyle1.SelectedIndex
                    My.Settings.Style4VarAbsAxisScenario2LineStyle = CbxLineStyle2.SelectedIndex
                    My.Settings.Style4VarAbsAxisScenario3LineStyle = CbxLineStyle3.SelectedIndex
                    My.Settings.Style4VarAbsAxisScenario4LineStyle = CbxLineStyle4.SelectedIndex
                    My.Settings.Style4VarAbsAxisScenario1Weight = Convert.ToDouble(UpDown1.Value)
                    My.Settings.Style4VarAbsAxisScenario2Weight = Convert.ToDouble(UpDown2.Value)
                    My.Settings.Style4VarAbsAxisScenario3Weight = Convert.ToDouble(UpDown3.Value)
                    My.Settings.Style4VarAbsAxisScenario4Weight = Convert.ToDouble(UpDown4.Value)
                    My.Settings.Style4VarAbsColumnScenario1LinePattern = CbxColumnLinePattern1.SelectedIndex
                    My.Settings.Style4VarAbsColumnScenario2LinePattern = CbxColumnLinePattern2.SelectedIndex
                    My.Settings.Style4VarAbsColumnScenario3LinePattern = CbxColumnLinePattern3.SelectedIndex
                    My.Settings.Style4VarAbsColumnScenario4LinePattern = CbxColumnLinePattern4.SelectedIndex
                    My.Settings.Style4VarAbsColumnScenario1LineStyle = CbxColumnLineStyle1.SelectedIndex
                    My.Settings.Style4VarAbsColumnScenario2LineStyle = CbxColumnLineStyle2.SelectedIndex
                    My.Settings.Style4VarAbsColumnScenario3LineStyle = CbxColumnLineStyle3.SelectedIndex
                    My.Settings.Style4VarAbsColumnScenario4LineStyle = CbxColumnLineStyle4.SelectedIndex
                    My.Settings.Style4VarAbsColumnScenario1Weight = Convert.ToDouble(UpDownColumn1.Value)
                    My.Settings.Style4VarAbsColumnScenario2Weight = Convert.ToDouble(UpDownColumn2.Value)
                    My.Settings.Style4VarAbsColumnScenario3Weight = Convert.ToDouble(UpDownColumn3.Value)
                    My.Settings.Style4VarAbsColumnScenario4Weight = Convert.ToDouble(UpDownColumn4.Value)
                    ' As in every branch, Save is the last step, so the style 4 settings reach
                    ' storage only when no earlier assignment threw.
                    My.Settings.Save()
            End Select
        Catch ex As Exception
            ' The exception and a fixed message go to Log.Error, and the method then returns
            ' normally, so the caller cannot tell whether the save succeeded. The message does not
            ' include the style number, so the log entry alone does not show which group failed.
            Log.Error(ex, "Error while saving settings")
        End Try
    End Sub
End Class
