#Region " IMPORTS "

Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Wpf.Ui.Appearance
Imports System.Windows.Forms
Imports Point = System.Drawing.Point

#End Region

Partial Public Class FrmChtScenarios
    Inherits System.Windows.Forms.Form

#Region " PRIVATE METHODS "

#Region "   EXCEL & CHARTING METHODS "

    ''' <summary>
    ''' Copies the current state of the fourteen scenario styling controls into the user settings
    ''' slot chosen by Style and Scenario. Style is zero-based (0 to 4) while Scenario is one-based
    ''' (1 to 4), so the first preset's first scenario is SettingsSave(0, 1). All scenarios share
    ''' these controls, so they must still show the scenario being saved. If the form has already
    ''' loaded another scenario's values into them, those values are stored under this slot instead.
    ''' This method only assigns the in-memory My.Settings properties and does not call
    ''' My.Settings.Save.
    ''' </summary>
    Private Sub SettingsSave(ByVal Style As Integer, ByVal Scenario As Integer)
        ' Everything below runs inside a single Try. A failure at any assignment skips the rest of
        ' that branch and resumes after End Try. The two Select statements pick at most one of the
        ' twenty branches per call. One call therefore touches at most fourteen settings, all in
        ' one slot. Saving a whole preset takes four calls, one per scenario, each made while the
        ' controls show that scenario. The result depends only on the two arguments and the
        ' fourteen control values read during the call.
        Try
            ' Neither Select has a Case Else. A Style outside 0 to 4 or a Scenario outside 1 to 4
            ' writes nothing, raises nothing and logs nothing, so an unexpected index gives a
            ' silent no-op. Any added preset needs its own Case here and a matching set of user
            ' settings.
            Select Case Style
                ' Select Case compares Style with each literal in turn and runs only the first
                ' match. For example, SettingsSave(0, 4) enters this Case. The inner Select then
                ' skips scenarios 1 to 3 and writes the fourteen Style0 names that end in 4. The
                ' digit after "Style" in every name under this Case is 0.
                Case 0
                    ' Unlike Style, Scenario starts at 1. Passing a zero-based scenario index
                    ' would save each scenario into the previous slot and the first one nowhere.
                    Select Case Scenario
                        ' Setting names follow Style{preset}{property}{scenario}; for example
                        ' SettingsSave(2, 3) writes Style2ColumnLineColor3 through
                        ' Style2MarkerSize3. Each branch writes the same fourteen properties in
                        ' the same order, 5 × 4 × 14 = 280 assignments in all. Adding or renaming
                        ' a property means editing all twenty branches and the matching user
                        ' settings.
                        Case 1
                            ' The colour comes from the button's BackColor, so whatever colour the
                            ' button shows is what gets stored. A picked colour that was not also
                            ' applied to the button is lost here.
                            My.Settings.Style0ColumnLineColor1 = BtnColumnLineColorScenarios.BackColor
                            ' SelectedIndex is the item's position in the combo box list.
                            ' Reordering or inserting items in any of these combo boxes therefore
                            ' changes the meaning of values already stored. With no item selected
                            ' SelectedIndex is -1, and that -1 is stored unchanged.
                            My.Settings.Style0ColumnLinePattern1 = CbxColumnLinePatternScenarios.SelectedIndex
                            ' Pattern and style are read from two separate combo boxes and stored
                            ' as two separate integers, so either can change without the other.
                            ' With the third item of the style list selected, this stores 2,
                            ' because SelectedIndex counts from zero.
                            My.Settings.Style0ColumnLineStyle1 = CbxColumnLineStyleScenarios.SelectedIndex
                            ' NumericUpDown.Value is a Decimal kept between the control's Minimum
                            ' and Maximum. Any conversion to the setting's type happens at this
                            ' assignment. If it throws, control passes to the Catch below after
                            ' the earlier assignments of this branch have already been made.
                            My.Settings.Style0ColumnLineSize1 = UpDownColumnLineScenarios.Value
                            ' The column fill has only a colour and a pattern. Unlike the column
                            ' outline, line and marker groups, it stores no style or size.
                            My.Settings.Style0ColumnFillColor1 = BtnFillColorScenarios.BackColor
                            ' This index refers to positions in CbxFillPatternScenarios only. The
                            ' same number stored in a fill pattern setting and in a line or marker
                            ' pattern setting points into different lists. Such values cannot be
                            ' compared or copied between groups unless those lists hold the same
                            ' items in the same order.
                            My.Settings.Style0ColumnFillPattern1 = CbxFillPatternScenarios.SelectedIndex
                            ' The line group stores the same four kinds of value as the column
                            ' outline group but reads them from its own controls. A scenario's
                            ' column outline and line settings are therefore saved independently
                            ' of each other.
                            My.Settings.Style0LineColor1 = BtnLineColorScenarios.BackColor
                            ' Line pattern and line style come from their own combo boxes, not
                            ' from the column outline ones. Even when both pairs of combos list
                            ' the same items, a scenario can keep, for instance, a dashed outline
                            ' with a solid line.
                            My.Settings.Style0LinePattern1 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style0LineStyle1 = CbxLineStyleScenarios.SelectedIndex
                            ' When the setting holds a whole-number type, the Decimal is rounded
                            ' here, with halves going to the even neighbour. A line size of 2.5 is
                            ' then stored as 2 and 3.5 as 4. A box that allows decimal places can
                            ' therefore store a size other than the one it showed.
                            My.Settings.Style0LineSize1 = UpDownLineScenarios.Value
                            ' The marker group is written last and stores the same colour,
                            ' pattern, style and size quartet as the line group, again from its
                            ' own controls. Because it comes last, a failure anywhere earlier in
                            ' the branch leaves all four marker values of the slot at whatever
                            ' they held before this call.
                            My.Settings.Style0MarkerColor1 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style0MarkerPattern1 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style0MarkerStyle1 = CbxMarkerStyleScenarios.SelectedIndex
                            ' The marker size is the fourteenth and final write of the branch. If
                            ' only this assignment fails, the other thirteen values of the slot
                            ' are already updated while the marker size keeps its old value.
                            My.Settings.Style0MarkerSize1 = UpDownMarkerScenarios.Value
                        ' Scenarios 2 to 4 repeat scenario 1 line for line, changing only the
                        ' trailing digit. A suffix that does not match its Case saves into another
                        ' scenario's slot without any error, so check each digit against the Case
                        ' when editing.
                        Case 2
                            ' Case 2 reads exactly the same fourteen controls as Case 1; only the
                            ' target names differ. Calling SettingsSave(0, 1) and then
                            ' SettingsSave(0, 2) without changing any control in between stores
                            ' identical values in both scenarios of preset 0. Nothing here detects
                            ' or prevents that.
                            My.Settings.Style0ColumnLineColor2 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style0ColumnLinePattern2 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style0ColumnLineStyle2 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style0ColumnLineSize2 = UpDownColumnLineScenarios.Value
                            ' A button whose colour was never set reports the back colour it
                            ' inherits. That colour is saved just like a picked one, so an
                            ' untouched button still writes a definite colour into the slot.
                            My.Settings.Style0ColumnFillColor2 = BtnFillColorScenarios.BackColor
                            My.Settings.Style0ColumnFillPattern2 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style0LineColor2 = BtnLineColorScenarios.BackColor
                            My.Settings.Style0LinePattern2 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style0LineStyle2 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style0LineSize2 = UpDownLineScenarios.Value
                            My.Settings.Style0MarkerColor2 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style0MarkerPattern2 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style0MarkerStyle2 = CbxMarkerStyleScenarios.SelectedIndex
                            ' A VB Select Case never falls through. After this last write of
                            ' scenario 2, control leaves the inner Select, skips Cases 3 and 4 and
                            ' the rest of the outer Select, and reaches End Try.
                            My.Settings.Style0MarkerSize2 = UpDownMarkerScenarios.Value
                        ' Worked case: suppose the fill pattern combo shows its fourth item and
                        ' the marker style combo its first. This branch then stores 3 in
                        ' Style0ColumnFillPattern3 and 0 in Style0MarkerStyle3, whatever those
                        ' items are called in the lists.
                        Case 3
                            My.Settings.Style0ColumnLineColor3 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style0ColumnLinePattern3 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style0ColumnLineStyle3 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style0ColumnLineSize3 = UpDownColumnLineScenarios.Value
                            My.Settings.Style0ColumnFillColor3 = BtnFillColorScenarios.BackColor
                            My.Settings.Style0ColumnFillPattern3 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style0LineColor3 = BtnLineColorScenarios.BackColor
                            My.Settings.Style0LinePattern3 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style0LineStyle3 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style0LineSize3 = UpDownLineScenarios.Value
                            My.Settings.Style0MarkerColor3 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style0MarkerPattern3 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style0MarkerStyle3 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style0MarkerSize3 = UpDownMarkerScenarios.Value
                        ' Assigning a value equal to the one already stored changes nothing in
                        ' effect. Repeating a call with the same arguments and unchanged controls
                        ' leaves the slot as it was.
                        Case 4
                            ' BackColor returns a Color structure, so the setting receives its own
                            ' copy of the value. Changing the button's colour afterwards does not
                            ' alter what was stored here until the method runs again for this
                            ' slot.
                            My.Settings.Style0ColumnLineColor4 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style0ColumnLinePattern4 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style0ColumnLineStyle4 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style0ColumnLineSize4 = UpDownColumnLineScenarios.Value
                            My.Settings.Style0ColumnFillColor4 = BtnFillColorScenarios.BackColor
                            My.Settings.Style0ColumnFillPattern4 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style0LineColor4 = BtnLineColorScenarios.BackColor
                            My.Settings.Style0LinePattern4 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style0LineStyle4 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style0LineSize4 = UpDownLineScenarios.Value
                            My.Settings.Style0MarkerColor4 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style0MarkerPattern4 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style0MarkerStyle4 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style0MarkerSize4 = UpDownMarkerScenarios.Value
                    End Select
                ' Presets 1 to 4 mirror preset 0 with only the digit after "Style" changed. In
                ' each name, the digit after "Style" must match the outer Case and the trailing
                ' digit the inner Case.
                Case 1
                    ' SettingsSave(1, 1) comes here and writes Style1ColumnLineColor1 through
                    ' Style1MarkerSize1. Preset 1 reads exactly the same controls as preset 0.
                    ' Nothing in this method looks at the form to decide the preset, so the Style
                    ' argument alone picks where the values go.
                    Select Case Scenario
                        Case 1
                            My.Settings.Style1ColumnLineColor1 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style1ColumnLinePattern1 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style1ColumnLineStyle1 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style1ColumnLineSize1 = UpDownColumnLineScenarios.Value
                            My.Settings.Style1ColumnFillColor1 = BtnFillColorScenarios.BackColor
                            My.Settings.Style1ColumnFillPattern1 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style1LineColor1 = BtnLineColorScenarios.BackColor
                            My.Settings.Style1LinePattern1 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style1LineStyle1 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style1LineSize1 = UpDownLineScenarios.Value
                            My.Settings.Style1MarkerColor1 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style1MarkerPattern1 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style1MarkerStyle1 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style1MarkerSize1 = UpDownMarkerScenarios.Value
                        ' Every branch only assigns settings and never reads one. The values
                        ' already stored in this or any other slot therefore have no influence on
                        ' what is written here.
                        Case 2
                            My.Settings.Style1ColumnLineColor2 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style1ColumnLinePattern2 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style1ColumnLineStyle2 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style1ColumnLineSize2 = UpDownColumnLineScenarios.Value
                            My.Settings.Style1ColumnFillColor2 = BtnFillColorScenarios.BackColor
                            My.Settings.Style1ColumnFillPattern2 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style1LineColor2 = BtnLineColorScenarios.BackColor
                            My.Settings.Style1LinePattern2 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style1LineStyle2 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style1LineSize2 = UpDownLineScenarios.Value
                            My.Settings.Style1MarkerColor2 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style1MarkerPattern2 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style1MarkerStyle2 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style1MarkerSize2 = UpDownMarkerScenarios.Value
                        ' Each scenario owns fourteen settings, so preset 1 spans 4 × 14 = 56
                        ' values across its four Cases. A single call refreshes only the fourteen
                        ' of one scenario; the other forty-two keep their stored values.
                        Case 3
                            My.Settings.Style1ColumnLineColor3 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style1ColumnLinePattern3 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style1ColumnLineStyle3 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style1ColumnLineSize3 = UpDownColumnLineScenarios.Value
                            My.Settings.Style1ColumnFillColor3 = BtnFillColorScenarios.BackColor
                            My.Settings.Style1ColumnFillPattern3 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style1LineColor3 = BtnLineColorScenarios.BackColor
                            My.Settings.Style1LinePattern3 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style1LineStyle3 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style1LineSize3 = UpDownLineScenarios.Value
                            My.Settings.Style1MarkerColor3 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style1MarkerPattern3 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style1MarkerStyle3 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style1MarkerSize3 = UpDownMarkerScenarios.Value
                        ' Scenario 4 of preset 1 is reached only by SettingsSave(1, 4). A call
                        ' such as SettingsSave(1, 5) stops at the inner Select, writes nothing,
                        ' and raises nothing.
                        Case 4
                            My.Settings.Style1ColumnLineColor4 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style1ColumnLinePattern4 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style1ColumnLineStyle4 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style1ColumnLineSize4 = UpDownColumnLineScenarios.Value
                            My.Settings.Style1ColumnFillColor4 = BtnFillColorScenarios.BackColor
                            My.Settings.Style1ColumnFillPattern4 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style1LineColor4 = BtnLineColorScenarios.BackColor
                            My.Settings.Style1LinePattern4 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style1LineStyle4 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style1LineSize4 = UpDownLineScenarios.Value
                            My.Settings.Style1MarkerColor4 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style1MarkerPattern4 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style1MarkerStyle4 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style1MarkerSize4 = UpDownMarkerScenarios.Value
                    End Select
                ' Example: SettingsSave(2, 4) matches the outer Case 2 and the inner Case 4. The
                ' fourteen values land in Style2ColumnLineColor4 through Style2MarkerSize4, and no
                ' setting of presets 0, 1, 3 or 4 changes.
                Case 2
                    Select Case Scenario
                        Case 1
                            My.Settings.Style2ColumnLineColor1 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style2ColumnLinePattern1 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style2ColumnLineStyle1 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style2ColumnLineSize1 = UpDownColumnLineScenarios.Value
                            My.Settings.Style2ColumnFillColor1 = BtnFillColorScenarios.BackColor
                            My.Settings.Style2ColumnFillPattern1 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style2LineColor1 = BtnLineColorScenarios.BackColor
                            My.Settings.Style2LinePattern1 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style2LineStyle1 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style2LineSize1 = UpDownLineScenarios.Value
                            My.Settings.Style2MarkerColor1 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style2MarkerPattern1 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style2MarkerStyle1 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style2MarkerSize1 = UpDownMarkerScenarios.Value
                        ' Each write updates the in-memory settings object at once. Any code that
                        ' reads, for example, My.Settings.Style2LineColor2 later in the same
                        ' session sees the new value, whether or not the settings have been
                        ' written to storage yet.
                        Case 2
                            My.Settings.Style2ColumnLineColor2 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style2ColumnLinePattern2 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style2ColumnLineStyle2 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style2ColumnLineSize2 = UpDownColumnLineScenarios.Value
                            My.Settings.Style2ColumnFillColor2 = BtnFillColorScenarios.BackColor
                            My.Settings.Style2ColumnFillPattern2 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style2LineColor2 = BtnLineColorScenarios.BackColor
                            My.Settings.Style2LinePattern2 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style2LineStyle2 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style2LineSize2 = UpDownLineScenarios.Value
                            My.Settings.Style2MarkerColor2 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style2MarkerPattern2 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style2MarkerStyle2 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style2MarkerSize2 = UpDownMarkerScenarios.Value
                        ' Each assignment goes through the generated settings property into
                        ' ApplicationSettingsBase. That class raises SettingChanging before the
                        ' write. If a handler sets Cancel, only that one property keeps its old
                        ' value, and the remaining assignments of the branch still run.
                        Case 3
                            My.Settings.Style2ColumnLineColor3 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style2ColumnLinePattern3 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style2ColumnLineStyle3 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style2ColumnLineSize3 = UpDownColumnLineScenarios.Value
                            My.Settings.Style2ColumnFillColor3 = BtnFillColorScenarios.BackColor
                            My.Settings.Style2ColumnFillPattern3 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style2LineColor3 = BtnLineColorScenarios.BackColor
                            My.Settings.Style2LinePattern3 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style2LineStyle3 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style2LineSize3 = UpDownLineScenarios.Value
                            My.Settings.Style2MarkerColor3 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style2MarkerPattern3 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style2MarkerStyle3 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style2MarkerSize3 = UpDownMarkerScenarios.Value
                        ' Like every other branch, this one stores a colour for three groups and
                        ' the fill, and an index for every pattern and style combo. The three
                        ' sizes come from the up-down boxes, 4 + 4 + 4 + 2 = 14 writes.
                        Case 4
                            My.Settings.Style2ColumnLineColor4 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style2ColumnLinePattern4 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style2ColumnLineStyle4 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style2ColumnLineSize4 = UpDownColumnLineScenarios.Value
                            My.Settings.Style2ColumnFillColor4 = BtnFillColorScenarios.BackColor
                            My.Settings.Style2ColumnFillPattern4 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style2LineColor4 = BtnLineColorScenarios.BackColor
                            My.Settings.Style2LinePattern4 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style2LineStyle4 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style2LineSize4 = UpDownLineScenarios.Value
                            My.Settings.Style2MarkerColor4 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style2MarkerPattern4 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style2MarkerStyle4 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style2MarkerSize4 = UpDownMarkerScenarios.Value
                    End Select
                ' SettingsSave(3, 1) enters here and writes the Style3 names ending in 1. The same
                ' control state saved through SettingsSave(0, 1) would write equal values under
                ' Style0 instead, so presets differ only by what the controls showed at each call.
                Case 3
                    Select Case Scenario
                        Case 1
                            My.Settings.Style3ColumnLineColor1 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style3ColumnLinePattern1 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style3ColumnLineStyle1 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style3ColumnLineSize1 = UpDownColumnLineScenarios.Value
                            My.Settings.Style3ColumnFillColor1 = BtnFillColorScenarios.BackColor
                            My.Settings.Style3ColumnFillPattern1 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style3LineColor1 = BtnLineColorScenarios.BackColor
                            My.Settings.Style3LinePattern1 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style3LineStyle1 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style3LineSize1 = UpDownLineScenarios.Value
                            My.Settings.Style3MarkerColor1 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style3MarkerPattern1 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style3MarkerStyle1 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style3MarkerSize1 = UpDownMarkerScenarios.Value
                        Case 2
                            My.Settings.Style3ColumnLineColor2 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style3ColumnLinePattern2 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style3ColumnLineStyle2 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style3ColumnLineSize2 = UpDownColumnLineScenarios.Value
                            My.Settings.Style3ColumnFillColor2 = BtnFillColorScenarios.BackColor
                            My.Settings.Style3ColumnFillPattern2 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style3LineColor2 = BtnLineColorScenarios.BackColor
                            My.Settings.Style3LinePattern2 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style3LineStyle2 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style3LineSize2 = UpDownLineScenarios.Value
                            My.Settings.Style3MarkerColor2 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style3MarkerPattern2 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style3MarkerStyle2 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style3MarkerSize2 = UpDownMarkerScenarios.Value
                        ' Worked failure: if converting UpDownLineScenarios.Value throws in this
                        ' branch, some Style3 settings ending in 3 are already new. These are the
                        ' six column outline and fill values and the line colour, pattern and
                        ' style. The line size and all four marker values keep their old ones, and
                        ' the Catch only logs the exception.
                        Case 3
                            My.Settings.Style3ColumnLineColor3 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style3ColumnLinePattern3 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style3ColumnLineStyle3 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style3ColumnLineSize3 = UpDownColumnLineScenarios.Value
                            My.Settings.Style3ColumnFillColor3 = BtnFillColorScenarios.BackColor
                            My.Settings.Style3ColumnFillPattern3 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style3LineColor3 = BtnLineColorScenarios.BackColor
                            My.Settings.Style3LinePattern3 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style3LineStyle3 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style3LineSize3 = UpDownLineScenarios.Value
                            My.Settings.Style3MarkerColor3 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style3MarkerPattern3 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style3MarkerStyle3 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style3MarkerSize3 = UpDownMarkerScenarios.Value
                        Case 4
                            My.Settings.Style3ColumnLineColor4 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style3ColumnLinePattern4 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style3ColumnLineStyle4 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style3ColumnLineSize4 = UpDownColumnLineScenarios.Value
                            My.Settings.Style3ColumnFillColor4 = BtnFillColorScenarios.BackColor
                            My.Settings.Style3ColumnFillPattern4 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style3LineColor4 = BtnLineColorScenarios.BackColor
                            My.Settings.Style3LinePattern4 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style3LineStyle4 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style3LineSize4 = UpDownLineScenarios.Value
                            My.Settings.Style3MarkerColor4 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style3MarkerPattern4 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style3MarkerStyle4 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style3MarkerSize4 = UpDownMarkerScenarios.Value
                    End Select
                ' Preset 4 is the highest preset handled here. A higher Style falls through the
                ' outer Select without saving anything.
                Case 4
                    ' Preset 4 follows the same layout as the other presets. SettingsSave(4, 2),
                    ' for instance, matches this Case and then the inner Case 2, writing the
                    ' Style4 names that end in 2.
                    Select Case Scenario
                        ' The scenario 1 branch of preset 4 writes Style4ColumnLineColor1 through
                        ' Style4MarkerSize1 from the same fourteen controls used by every other
                        ' branch.
                        Case 1
                            My.Settings.Style4ColumnLineColor1 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style4ColumnLinePattern1 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style4ColumnLineStyle1 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style4ColumnLineSize1 = UpDownColumnLineScenarios.Value
                            My.Settings.Style4ColumnFillColor1 = BtnFillColorScenarios.BackColor
                            My.Settings.Style4ColumnFillPattern1 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style4LineColor1 = BtnLineColorScenarios.BackColor
                            My.Settings.Style4LinePattern1 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style4LineStyle1 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style4LineSize1 = UpDownLineScenarios.Value
                            My.Settings.Style4MarkerColor1 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style4MarkerPattern1 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style4MarkerStyle1 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style4MarkerSize1 = UpDownMarkerScenarios.Value
                        Case 2
                            My.Settings.Style4ColumnLineColor2 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style4ColumnLinePattern2 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style4ColumnLineStyle2 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style4ColumnLineSize2 = UpDownColumnLineScenarios.Value
                            My.Settings.Style4ColumnFillColor2 = BtnFillColorScenarios.BackColor
                            My.Settings.Style4ColumnFillPattern2 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style4LineColor2 = BtnLineColorScenarios.BackColor
                            My.Settings.Style4LinePattern2 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style4LineStyle2 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style4LineSize2 = UpDownLineScenarios.Value
                            My.Settings.Style4MarkerColor2 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style4MarkerPattern2 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style4MarkerStyle2 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style4MarkerSize2 = UpDownMarkerScenarios.Value
                        ' With the column line combo on its second item and the line combo on its
                        ' fifth, SettingsSave(4, 3) stores 1 in Style4ColumnLinePattern3 and 4 in
                        ' Style4LinePattern3.
                        Case 3
                            My.Settings.Style4ColumnLineColor3 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style4ColumnLinePattern3 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style4ColumnLineStyle3 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style4ColumnLineSize3 = UpDownColumnLineScenarios.Value
                            My.Settings.Style4ColumnFillColor3 = BtnFillColorScenarios.BackColor
                            My.Settings.Style4ColumnFillPattern3 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style4LineColor3 = BtnLineColorScenarios.BackColor
                            My.Settings.Style4LinePattern3 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style4LineStyle3 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style4LineSize3 = UpDownLineScenarios.Value
                            My.Settings.Style4MarkerColor3 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style4MarkerPattern3 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style4MarkerStyle3 = CbxMarkerStyleScenarios.SelectedIndex
                            My.Settings.Style4MarkerSize3 = UpDownMarkerScenarios.Value
                        ' This is the last of the twenty branches and is reached only by
                        ' SettingsSave(4, 4). Any other pair either matched an earlier branch or
                        ' matched none.
                        Case 4
                            My.Settings.Style4ColumnLineColor4 = BtnColumnLineColorScenarios.BackColor
                            My.Settings.Style4ColumnLinePattern4 = CbxColumnLinePatternScenarios.SelectedIndex
                            My.Settings.Style4ColumnLineStyle4 = CbxColumnLineStyleScenarios.SelectedIndex
                            My.Settings.Style4ColumnLineSize4 = UpDownColumnLineScenarios.Value
                            My.Settings.Style4ColumnFillColor4 = BtnFillColorScenarios.BackColor
                            My.Settings.Style4ColumnFillPattern4 = CbxFillPatternScenarios.SelectedIndex
                            My.Settings.Style4LineColor4 = BtnLineColorScenarios.BackColor
                            My.Settings.Style4LinePattern4 = CbxLinePatternScenarios.SelectedIndex
                            My.Settings.Style4LineStyle4 = CbxLineStyleScenarios.SelectedIndex
                            My.Settings.Style4LineSize4 = UpDownLineScenarios.Value
                            My.Settings.Style4MarkerColor4 = BtnMarkerColorScenarios.BackColor
                            My.Settings.Style4MarkerPattern4 = CbxMarkerPatternScenarios.SelectedIndex
                            My.Settings.Style4MarkerStyle4 = CbxMarkerStyleScenarios.SelectedIndex
                            ' This is the last of the 280 settings the method can write. When it
                            ' succeeds, control leaves both Selects and the Try without entering
                            ' the Catch, and the slot now mirrors the controls completely.
                            My.Settings.Style4MarkerSize4 = UpDownMarkerScenarios.Value
                    End Select
            End Select
        Catch ex As System.Exception
            ' Every exception is caught and only logged, never rethrown, so neither the caller nor
            ' the user learns that saving failed. Assignments made earlier in the same branch keep
            ' their new values, which leaves that slot partly updated. The message carries neither
            ' Style nor Scenario, so only the exception itself shows which setting failed.
            Log.Error(ex, "Error while saving settings")
        End Try
    End Sub

#End Region

#End Region

End Class
