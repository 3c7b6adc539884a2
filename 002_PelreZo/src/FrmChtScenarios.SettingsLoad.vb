Imports Microsoft.Office.Interop

Partial Public Class FrmChtScenarios
    Inherits System.Windows.Forms.Form

#Region " Settings: Load, Save and Reset "
    ''' <summary>
    ''' Copies one stored look into the dialog's fourteen format controls: column outline colour,
    ''' pattern, style and size; column fill colour and pattern; line colour, pattern, style and
    ''' size; marker colour, pattern, style and size. Style runs 0 to 4 while Scenario runs 1 to 4,
    ''' so the two are numbered differently. Any other pair matches no branch, and the method
    ''' returns with every control unchanged and nothing logged. Each pair reads its own block of
    ''' settings keys; for example Style 2, Scenario 3 reads Style2ColumnLineColor3 through
    ''' Style2MarkerSize3. Five styles times four scenarios gives 20 blocks of 14 keys, 280 settings
    ''' in all.
    ''' </summary>
    Private Sub SettingsLoad(Style As Integer, Scenario As Integer)
        ' Everything sits in one Try, so the first assignment that throws ends the load. Controls
        ' earlier in the block already show the new look, and controls later in it keep whatever
        ' they showed before. The caller gets no sign of the failure, because the exception is
        ' only logged.
        Try
            ' Adding a style or scenario means a new branch here plus fourteen new settings keys.
            ' The new block must keep the same control order as the others, so that each control
            ' keeps reading its own kind of setting.
            Select Case Style
                ' Style is compared with whole literal values and no range, so a negative Style
                ' reaches no branch, just as one above 4 does. Style 0 is the lowest style that
                ' has stored settings, and its four blocks read the 56 keys that begin with
                ' Style0.
                Case 0
                    ' There is no Case Else here, so a Scenario of 0 or 5 leaves all controls as
                    ' they were.
                    Select Case Scenario
                        ' Within a style, Scenario chooses only the trailing digit of every key.
                        ' Style 0 with Scenario 1 reads the fourteen keys from
                        ' Style0ColumnLineColor1 to Style0MarkerSize1 and no key of any other
                        ' block.
                        Case 1
                            ' All twenty blocks assign the controls in the same order: column
                            ' outline, column fill, line, marker. Colours go into a button's
                            ' BackColor, and the other values go into combo box indexes or up-down
                            ' values. A control added to the dialog must be added to every block.
                            ' Otherwise, loading some style and scenario pairs leaves it showing
                            ' the value from the previous pair.
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style0ColumnLineColor1
                            ' SelectedIndex accepts -1, which clears the selection, or an index
                            ' below the combo box's item count. A stored value outside that range
                            ' raises ArgumentOutOfRangeException and stops the load at this
                            ' control. Stored patterns and styles are positions in the combo box's
                            ' item list, so reordering or removing items changes what each saved
                            ' index shows.
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style0ColumnLinePattern1
                            ' Setting SelectedIndex to a different value raises
                            ' SelectedIndexChanged. Any handler on these combo boxes therefore
                            ' runs once per changed control while the look is still being loaded,
                            ' before the remaining controls have been updated.
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style0ColumnLineStyle1
                            ' NumericUpDown.Value must lie between the control's Minimum and
                            ' Maximum. A stored size outside that range raises
                            ' ArgumentOutOfRangeException instead of being clamped, ending the
                            ' load here. Setting a different value also raises ValueChanged while
                            ' later controls still hold their old values.
                            UpDownColumnLineScenarios.Value = My.Settings.Style0ColumnLineSize1
                            ' The fill controls read the Column-prefixed keys ColumnFillColor and
                            ' ColumnFillPattern. Fill has no style or size key, which is why this
                            ' group sets two controls instead of four.
                            BtnFillColorScenarios.BackColor = My.Settings.Style0ColumnFillColor1
                            ' The fill pattern is the only index in the fill group. If
                            ' Style0ColumnFillPattern1 is out of range, the four column outline
                            ' controls and the fill colour already show Style 0, Scenario 1, while
                            ' every line and marker control keeps the previous pair's value.
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style0ColumnFillPattern1
                            ' From here on the keys drop the Column prefix. The Line keys feed the
                            ' line controls and the Marker keys feed the marker controls.
                            BtnLineColorScenarios.BackColor = My.Settings.Style0LineColor1
                            ' Pattern and style are separate indexes read from separate keys, so
                            ' one can be in range while the other throws. A bad Style0LinePattern1
                            ' stops the load after the line colour has changed, leaving the line
                            ' style, the line size and the four marker controls from the previous
                            ' pair.
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style0LinePattern1
                            ' LineStyle and ColumnLineStyle keys differ only by the Column prefix.
                            ' Both feed a combo box through SelectedIndex, so pointing this
                            ' assignment at the Column key would still compile and run, showing
                            ' the outline style in the line controls.
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style0LineStyle1
                            ' Nine controls have been set by this point: four column outline, two
                            ' fill and three line. If this size is out of range, those nine show
                            ' Style 0, Scenario 1, while the line size and the four marker
                            ' controls keep the previous pair's values.
                            UpDownLineScenarios.Value = My.Settings.Style0LineSize1
                            ' BackColor takes the stored Color as it is. A stored Color.Empty does
                            ' not leave the button blank; the button then shows its parent's
                            ' background colour.
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style0MarkerColor1
                            ' The marker group repeats the line group's order of colour, pattern,
                            ' style and size. Each combo box checks an index against its own item
                            ' count, so a number that is valid for the line pattern list can still
                            ' throw here if the marker pattern list is shorter.
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style0MarkerPattern1
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style0MarkerStyle1
                            ' Marker size is the last of the fourteen assignments, so once it
                            ' completes every control shows Style 0, Scenario 1. If it throws,
                            ' thirteen controls show the new pair and only the marker size keeps
                            ' its old value.
                            UpDownMarkerScenarios.Value = My.Settings.Style0MarkerSize1
                        ' Scenario 2 of Style 0 reads the same fourteen kinds of key with the
                        ' trailing digit 2, from Style0ColumnLineColor2 to Style0MarkerSize2.
                        Case 2
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style0ColumnLineColor2
                            ' If Style0ColumnLinePattern2 is out of range, the throw comes right
                            ' after the first assignment of the block, so the column outline
                            ' colour is the only control that shows Style 0, Scenario 2.
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style0ColumnLinePattern2
                            ' Outline pattern and outline style go to two different combo boxes. A
                            ' style number stored under the pattern key, or the reverse, shows the
                            ' wrong item without any error, as long as the number is within that
                            ' list's item count.
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style0ColumnLineStyle2
                            UpDownColumnLineScenarios.Value = My.Settings.Style0ColumnLineSize2
                            ' Two fill settings per block, against four each for the outline, line
                            ' and marker groups, make up the fourteen keys: 4 + 2 + 4 + 4.
                            BtnFillColorScenarios.BackColor = My.Settings.Style0ColumnFillColor2
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style0ColumnFillPattern2
                            BtnLineColorScenarios.BackColor = My.Settings.Style0LineColor2
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style0LinePattern2
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style0LineStyle2
                            ' Assigning the size that the up-down already holds raises no
                            ' ValueChanged. Loading the pair that is already shown therefore
                            ' changes no value and triggers none of the change handlers.
                            UpDownLineScenarios.Value = My.Settings.Style0LineSize2
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style0MarkerColor2
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style0MarkerPattern2
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style0MarkerStyle2
                            UpDownMarkerScenarios.Value = My.Settings.Style0MarkerSize2
                        ' Scenario 3 of Style 0 reads keys ending in 3, such as Style0LineColor3.
                        ' Blocks with the Style3 prefix are reached only through the outer Case 3,
                        ' never through this Scenario value.
                        Case 3
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style0ColumnLineColor3
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style0ColumnLinePattern3
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style0ColumnLineStyle3
                            ' UpDownColumnLineScenarios receives the outline size, and
                            ' UpDownLineScenarios further down receives the line size. Each is its
                            ' own NumericUpDown with its own Minimum and Maximum, so the same
                            ' stored number can fit one and throw in the other.
                            UpDownColumnLineScenarios.Value = My.Settings.Style0ColumnLineSize3
                            BtnFillColorScenarios.BackColor = My.Settings.Style0ColumnFillColor3
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style0ColumnFillPattern3
                            BtnLineColorScenarios.BackColor = My.Settings.Style0LineColor3
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style0LinePattern3
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style0LineStyle3
                            UpDownLineScenarios.Value = My.Settings.Style0LineSize3
                            ' Marker colour is the eleventh assignment. An exception in any of the
                            ' three marker assignments after it leaves this colour on the new pair
                            ' next to an older marker pattern, style or size.
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style0MarkerColor3
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style0MarkerPattern3
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style0MarkerStyle3
                            UpDownMarkerScenarios.Value = My.Settings.Style0MarkerSize3
                        ' Scenario 4 is the highest scenario value matched, so Style 0 with
                        ' Scenario 4 reads the last Style0 block, ending with Style0MarkerSize4.
                        Case 4
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style0ColumnLineColor4
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style0ColumnLinePattern4
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style0ColumnLineStyle4
                            UpDownColumnLineScenarios.Value = My.Settings.Style0ColumnLineSize4
                            ' Fill colour comes before fill pattern. A bad
                            ' Style0ColumnFillPattern4 therefore leaves the fill button recoloured
                            ' while the fill pattern combo box still shows its old item.
                            BtnFillColorScenarios.BackColor = My.Settings.Style0ColumnFillColor4
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style0ColumnFillPattern4
                            BtnLineColorScenarios.BackColor = My.Settings.Style0LineColor4
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style0LinePattern4
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style0LineStyle4
                            ' Line size here reads Style0LineSize4, not the Style0ColumnLineSize4
                            ' read four assignments earlier. The two keys differ only by the
                            ' Column prefix, and swapping them would put the outline size into the
                            ' line control with no error unless the value falls outside that
                            ' control's range.
                            UpDownLineScenarios.Value = My.Settings.Style0LineSize4
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style0MarkerColor4
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style0MarkerPattern4
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style0MarkerStyle4
                            ' With this block the Style 0 keys are done: 56 keys in four groups of
                            ' fourteen, and each of them is read by exactly one assignment in this
                            ' method.
                            UpDownMarkerScenarios.Value = My.Settings.Style0MarkerSize4
                    End Select
                ' Each style branch repeats the Style 0 block with its own key prefix; only the
                ' digit after "Style" and the trailing scenario digit differ between blocks.
                Case 1
                    ' Style 1 matches the same four Scenario values as Style 0, so under Style 1
                    ' too only Scenarios 1 to 4 change any control.
                    Select Case Scenario
                        Case 1
                            ' Each My.Settings property returns the value currently held in memory
                            ' for the running application. A setting assigned elsewhere but not
                            ' yet saved is what this assignment shows.
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style1ColumnLineColor1
                            ' A combo box with no items accepts only -1 as SelectedIndex. If its
                            ' item list has not been filled before this method runs, any stored
                            ' index of 0 or more throws here, and the load stops after the outline
                            ' colour.
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style1ColumnLinePattern1
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style1ColumnLineStyle1
                            UpDownColumnLineScenarios.Value = My.Settings.Style1ColumnLineSize1
                            BtnFillColorScenarios.BackColor = My.Settings.Style1ColumnFillColor1
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style1ColumnFillPattern1
                            BtnLineColorScenarios.BackColor = My.Settings.Style1LineColor1
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style1LinePattern1
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style1LineStyle1
                            UpDownLineScenarios.Value = My.Settings.Style1LineSize1
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style1MarkerColor1
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style1MarkerPattern1
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style1MarkerStyle1
                            UpDownMarkerScenarios.Value = My.Settings.Style1MarkerSize1
                        ' Scenario 2 of Style 1 reads keys such as Style1ColumnLineColor2. The two
                        ' digits are not interchangeable: Style2ColumnLineColor1 is read only
                        ' under Style 2, Scenario 1. Copying a block and editing only one digit
                        ' would therefore load another pair's look.
                        Case 2
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style1ColumnLineColor2
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style1ColumnLinePattern2
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style1ColumnLineStyle2
                            UpDownColumnLineScenarios.Value = My.Settings.Style1ColumnLineSize2
                            BtnFillColorScenarios.BackColor = My.Settings.Style1ColumnFillColor2
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style1ColumnFillPattern2
                            BtnLineColorScenarios.BackColor = My.Settings.Style1LineColor2
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style1LinePattern2
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style1LineStyle2
                            UpDownLineScenarios.Value = My.Settings.Style1LineSize2
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style1MarkerColor2
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style1MarkerPattern2
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style1MarkerStyle2
                            UpDownMarkerScenarios.Value = My.Settings.Style1MarkerSize2
                        Case 3
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style1ColumnLineColor3
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style1ColumnLinePattern3
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style1ColumnLineStyle3
                            UpDownColumnLineScenarios.Value = My.Settings.Style1ColumnLineSize3
                            BtnFillColorScenarios.BackColor = My.Settings.Style1ColumnFillColor3
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style1ColumnFillPattern3
                            BtnLineColorScenarios.BackColor = My.Settings.Style1LineColor3
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style1LinePattern3
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style1LineStyle3
                            UpDownLineScenarios.Value = My.Settings.Style1LineSize3
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style1MarkerColor3
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style1MarkerPattern3
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style1MarkerStyle3
                            UpDownMarkerScenarios.Value = My.Settings.Style1MarkerSize3
                        Case 4
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style1ColumnLineColor4
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style1ColumnLinePattern4
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style1ColumnLineStyle4
                            UpDownColumnLineScenarios.Value = My.Settings.Style1ColumnLineSize4
                            BtnFillColorScenarios.BackColor = My.Settings.Style1ColumnFillColor4
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style1ColumnFillPattern4
                            BtnLineColorScenarios.BackColor = My.Settings.Style1LineColor4
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style1LinePattern4
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style1LineStyle4
                            UpDownLineScenarios.Value = My.Settings.Style1LineSize4
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style1MarkerColor4
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style1MarkerPattern4
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style1MarkerStyle4
                            UpDownMarkerScenarios.Value = My.Settings.Style1MarkerSize4
                    End Select
                ' Select Case tests its cases in order and runs only the first one that matches.
                ' At most one of the twenty blocks runs per call, and no call mixes keys from two
                ' styles.
                Case 2
                    Select Case Scenario
                        Case 1
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style2ColumnLineColor1
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style2ColumnLinePattern1
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style2ColumnLineStyle1
                            ' In every block the sizes are the fourth, tenth and fourteenth
                            ' assignments. An out-of-range size stops the load with 3, 9 or 13
                            ' controls already on the new pair.
                            UpDownColumnLineScenarios.Value = My.Settings.Style2ColumnLineSize1
                            BtnFillColorScenarios.BackColor = My.Settings.Style2ColumnFillColor1
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style2ColumnFillPattern1
                            BtnLineColorScenarios.BackColor = My.Settings.Style2LineColor1
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style2LinePattern1
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style2LineStyle1
                            UpDownLineScenarios.Value = My.Settings.Style2LineSize1
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style2MarkerColor1
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style2MarkerPattern1
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style2MarkerStyle1
                            UpDownMarkerScenarios.Value = My.Settings.Style2MarkerSize1
                        ' Each of the fourteen values is read and applied on its own, with nothing
                        ' tying them together. Changing one stored key changes only the one
                        ' control that reads it the next time this pair loads.
                        Case 2
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style2ColumnLineColor2
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style2ColumnLinePattern2
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style2ColumnLineStyle2
                            UpDownColumnLineScenarios.Value = My.Settings.Style2ColumnLineSize2
                            ' With Style 2, Scenario 2, a bad Style2ColumnFillPattern2 in the next
                            ' assignment leaves the outline group and this fill colour on the new
                            ' pair. The fill pattern, line and marker controls keep their old
                            ' values, so five controls change and nine do not.
                            BtnFillColorScenarios.BackColor = My.Settings.Style2ColumnFillColor2
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style2ColumnFillPattern2
                            BtnLineColorScenarios.BackColor = My.Settings.Style2LineColor2
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style2LinePattern2
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style2LineStyle2
                            UpDownLineScenarios.Value = My.Settings.Style2LineSize2
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style2MarkerColor2
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style2MarkerPattern2
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style2MarkerStyle2
                            UpDownMarkerScenarios.Value = My.Settings.Style2MarkerSize2
                        Case 3
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style2ColumnLineColor3
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style2ColumnLinePattern3
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style2ColumnLineStyle3
                            UpDownColumnLineScenarios.Value = My.Settings.Style2ColumnLineSize3
                            BtnFillColorScenarios.BackColor = My.Settings.Style2ColumnFillColor3
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style2ColumnFillPattern3
                            ' Line colour is the seventh assignment. If Style2LinePattern3 right
                            ' after it is out of range, the dialog shows an even split: seven
                            ' controls on Style 2, Scenario 3 and seven on the previous pair.
                            BtnLineColorScenarios.BackColor = My.Settings.Style2LineColor3
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style2LinePattern3
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style2LineStyle3
                            UpDownLineScenarios.Value = My.Settings.Style2LineSize3
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style2MarkerColor3
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style2MarkerPattern3
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style2MarkerStyle3
                            UpDownMarkerScenarios.Value = My.Settings.Style2MarkerSize3
                        Case 4
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style2ColumnLineColor4
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style2ColumnLinePattern4
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style2ColumnLineStyle4
                            UpDownColumnLineScenarios.Value = My.Settings.Style2ColumnLineSize4
                            BtnFillColorScenarios.BackColor = My.Settings.Style2ColumnFillColor4
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style2ColumnFillPattern4
                            BtnLineColorScenarios.BackColor = My.Settings.Style2LineColor4
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style2LinePattern4
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style2LineStyle4
                            UpDownLineScenarios.Value = My.Settings.Style2LineSize4
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style2MarkerColor4
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style2MarkerPattern4
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style2MarkerStyle4
                            UpDownMarkerScenarios.Value = My.Settings.Style2MarkerSize4
                    End Select
                ' Style 3 has its own four blocks of keys beginning with Style3. None of them is
                ' read under any other Style value.
                Case 3
                    Select Case Scenario
                        Case 1
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style3ColumnLineColor1
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style3ColumnLinePattern1
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style3ColumnLineStyle1
                            UpDownColumnLineScenarios.Value = My.Settings.Style3ColumnLineSize1
                            BtnFillColorScenarios.BackColor = My.Settings.Style3ColumnFillColor1
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style3ColumnFillPattern1
                            BtnLineColorScenarios.BackColor = My.Settings.Style3LineColor1
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style3LinePattern1
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style3LineStyle1
                            UpDownLineScenarios.Value = My.Settings.Style3LineSize1
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style3MarkerColor1
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style3MarkerPattern1
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style3MarkerStyle1
                            UpDownMarkerScenarios.Value = My.Settings.Style3MarkerSize1
                        Case 2
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style3ColumnLineColor2
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style3ColumnLinePattern2
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style3ColumnLineStyle2
                            UpDownColumnLineScenarios.Value = My.Settings.Style3ColumnLineSize2
                            BtnFillColorScenarios.BackColor = My.Settings.Style3ColumnFillColor2
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style3ColumnFillPattern2
                            BtnLineColorScenarios.BackColor = My.Settings.Style3LineColor2
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style3LinePattern2
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style3LineStyle2
                            UpDownLineScenarios.Value = My.Settings.Style3LineSize2
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style3MarkerColor2
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style3MarkerPattern2
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style3MarkerStyle2
                            UpDownMarkerScenarios.Value = My.Settings.Style3MarkerSize2
                        Case 3
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style3ColumnLineColor3
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style3ColumnLinePattern3
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style3ColumnLineStyle3
                            ' If Style3ColumnLineSize3 lies outside this control's range, the load
                            ' stops with three controls changed and eleven unchanged. The dialog
                            ' then shows the new outline colour, pattern and style beside the
                            ' previous pair's outline size.
                            UpDownColumnLineScenarios.Value = My.Settings.Style3ColumnLineSize3
                            BtnFillColorScenarios.BackColor = My.Settings.Style3ColumnFillColor3
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style3ColumnFillPattern3
                            BtnLineColorScenarios.BackColor = My.Settings.Style3LineColor3
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style3LinePattern3
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style3LineStyle3
                            UpDownLineScenarios.Value = My.Settings.Style3LineSize3
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style3MarkerColor3
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style3MarkerPattern3
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style3MarkerStyle3
                            UpDownMarkerScenarios.Value = My.Settings.Style3MarkerSize3
                        Case 4
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style3ColumnLineColor4
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style3ColumnLinePattern4
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style3ColumnLineStyle4
                            UpDownColumnLineScenarios.Value = My.Settings.Style3ColumnLineSize4
                            BtnFillColorScenarios.BackColor = My.Settings.Style3ColumnFillColor4
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style3ColumnFillPattern4
                            BtnLineColorScenarios.BackColor = My.Settings.Style3LineColor4
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style3LinePattern4
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style3LineStyle4
                            UpDownLineScenarios.Value = My.Settings.Style3LineSize4
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style3MarkerColor4
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style3MarkerPattern4
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style3MarkerStyle4
                            UpDownMarkerScenarios.Value = My.Settings.Style3MarkerSize4
                    End Select
                ' Style 4 is the highest style handled. A Style of 5 or more falls through the
                ' outer Select without any change or log entry.
                Case 4
                    Select Case Scenario
                        Case 1
                            ' Style 4 with Scenario 1 begins the last four blocks, which read the
                            ' 56 keys with the Style4 prefix.
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style4ColumnLineColor1
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style4ColumnLinePattern1
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style4ColumnLineStyle1
                            UpDownColumnLineScenarios.Value = My.Settings.Style4ColumnLineSize1
                            BtnFillColorScenarios.BackColor = My.Settings.Style4ColumnFillColor1
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style4ColumnFillPattern1
                            BtnLineColorScenarios.BackColor = My.Settings.Style4LineColor1
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style4LinePattern1
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style4LineStyle1
                            UpDownLineScenarios.Value = My.Settings.Style4LineSize1
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style4MarkerColor1
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style4MarkerPattern1
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style4MarkerStyle1
                            UpDownMarkerScenarios.Value = My.Settings.Style4MarkerSize1
                        Case 2
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style4ColumnLineColor2
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style4ColumnLinePattern2
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style4ColumnLineStyle2
                            UpDownColumnLineScenarios.Value = My.Settings.Style4ColumnLineSize2
                            BtnFillColorScenarios.BackColor = My.Settings.Style4ColumnFillColor2
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style4ColumnFillPattern2
                            BtnLineColorScenarios.BackColor = My.Settings.Style4LineColor2
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style4LinePattern2
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style4LineStyle2
                            UpDownLineScenarios.Value = My.Settings.Style4LineSize2
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style4MarkerColor2
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style4MarkerPattern2
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style4MarkerStyle2
                            UpDownMarkerScenarios.Value = My.Settings.Style4MarkerSize2
                        Case 3
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style4ColumnLineColor3
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style4ColumnLinePattern3
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style4ColumnLineStyle3
                            UpDownColumnLineScenarios.Value = My.Settings.Style4ColumnLineSize3
                            BtnFillColorScenarios.BackColor = My.Settings.Style4ColumnFillColor3
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style4ColumnFillPattern3
                            BtnLineColorScenarios.BackColor = My.Settings.Style4LineColor3
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style4LinePattern3
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style4LineStyle3
                            UpDownLineScenarios.Value = My.Settings.Style4LineSize3
                            ' An out-of-range Style4MarkerPattern3 in the next assignment leaves
                            ' eleven controls on Style 4, Scenario 3 and the last three marker
                            ' controls on the previous pair.
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style4MarkerColor3
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style4MarkerPattern3
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style4MarkerStyle3
                            UpDownMarkerScenarios.Value = My.Settings.Style4MarkerSize3
                        ' Style 4 with Scenario 4 is the last of the twenty blocks, reading
                        ' Style4ColumnLineColor4 through Style4MarkerSize4.
                        Case 4
                            BtnColumnLineColorScenarios.BackColor = My.Settings.Style4ColumnLineColor4
                            CbxColumnLinePatternScenarios.SelectedIndex = My.Settings.Style4ColumnLinePattern4
                            CbxColumnLineStyleScenarios.SelectedIndex = My.Settings.Style4ColumnLineStyle4
                            UpDownColumnLineScenarios.Value = My.Settings.Style4ColumnLineSize4
                            BtnFillColorScenarios.BackColor = My.Settings.Style4ColumnFillColor4
                            CbxFillPatternScenarios.SelectedIndex = My.Settings.Style4ColumnFillPattern4
                            BtnLineColorScenarios.BackColor = My.Settings.Style4LineColor4
                            CbxLinePatternScenarios.SelectedIndex = My.Settings.Style4LinePattern4
                            CbxLineStyleScenarios.SelectedIndex = My.Settings.Style4LineStyle4
                            UpDownLineScenarios.Value = My.Settings.Style4LineSize4
                            BtnMarkerColorScenarios.BackColor = My.Settings.Style4MarkerColor4
                            CbxMarkerPatternScenarios.SelectedIndex = My.Settings.Style4MarkerPattern4
                            CbxMarkerStyleScenarios.SelectedIndex = My.Settings.Style4MarkerStyle4
                            ' After this final size the Select ends and the Try completes without
                            ' logging. The Sub returns nothing, so a caller can tell a full load
                            ' from a pair that matched no branch only by looking at the controls.
                            UpDownMarkerScenarios.Value = My.Settings.Style4MarkerSize4
                    End Select
            End Select

        Catch ex As Exception
            ' Every exception type ends up here, including the ArgumentOutOfRangeException from
            ' out-of-range indexes and sizes, and none is rethrown. The message carries no Style
            ' or Scenario value, so the pair that failed has to be worked out from context.
            Log.Error(ex, "Error while loading settings")
        End Try
    End Sub

#End Region

End Class
