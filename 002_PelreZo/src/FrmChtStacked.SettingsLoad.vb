Imports Wpf.Ui.Appearance
Imports Color = System.Drawing.Color

Partial Public Class FrmChtStacked
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the eight layer rows of the dialog from the saved settings of one style. Each case
    ''' reads 72 settings: 9 properties for each of 8 layers. Across the five cases that is 5 × 72 =
    ''' 360 settings. The number on a control matches the layer number at the end of the setting
    ''' name, so for Style 2, BtnFillColor3 gets Style2StackedFillColor3. Nothing is written back to
    ''' My.Settings here.
    ''' </summary>
    Private Sub SettingsLoad(Style As Integer)

        ' A Style outside 0 to 4 matches no Case, so the method returns without touching any
        ' control and raises no error. The dialog keeps showing whatever style was loaded before.
        Select Case Style
            ' Every case has to set the same 72 controls. A control left out of one case is not
            ' reset, and keeps the value of the style that was shown before it.
            Case 0
                ' Each assignment takes effect at once and raises the control's change event when
                ' the new value differs from the old one. Any handler on these controls therefore
                ' runs while later layers still show the previous style. If an assignment throws,
                ' the controls before it hold the new style and the ones after it keep the old
                ' one.
                CheckOutline1.Checked = My.Settings.Style0StackedFontOutline1
                ' Assigning Checked also sets CheckState to Checked or Unchecked. A box left in
                ' the Indeterminate state therefore ends up in one of the two plain states, and
                ' handlers on CheckedChanged and on CheckStateChanged can both run for the same
                ' box.
                CheckOutline2.Checked = My.Settings.Style0StackedFontOutline2
                CheckOutline3.Checked = My.Settings.Style0StackedFontOutline3
                CheckOutline4.Checked = My.Settings.Style0StackedFontOutline4
                CheckOutline5.Checked = My.Settings.Style0StackedFontOutline5
                CheckOutline6.Checked = My.Settings.Style0StackedFontOutline6
                CheckOutline7.Checked = My.Settings.Style0StackedFontOutline7
                CheckOutline8.Checked = My.Settings.Style0StackedFontOutline8
                ' Values are loaded property by property, not layer by layer: first all eight
                ' outline boxes, then all eight font colors, and so on down to the names. A
                ' handler on BtnFontColor3 therefore still sees the fill color, patterns, border
                ' style, weight and name of layer 3 from the previously loaded style.
                BtnFontColor1.BackColor = My.Settings.Style0StackedFontColor1
                BtnFontColor2.BackColor = My.Settings.Style0StackedFontColor2
                BtnFontColor3.BackColor = My.Settings.Style0StackedFontColor3
                BtnFontColor4.BackColor = My.Settings.Style0StackedFontColor4
                BtnFontColor5.BackColor = My.Settings.Style0StackedFontColor5
                BtnFontColor6.BackColor = My.Settings.Style0StackedFontColor6
                BtnFontColor7.BackColor = My.Settings.Style0StackedFontColor7
                BtnFontColor8.BackColor = My.Settings.Style0StackedFontColor8
                ' System.Drawing.Color is a structure, so each button keeps its own copy of the
                ' stored color. Changing the setting afterwards does not recolor the button, and
                ' this method has to run again before the new value shows.
                BtnFillColor1.BackColor = My.Settings.Style0StackedFillColor1
                BtnFillColor2.BackColor = My.Settings.Style0StackedFillColor2
                BtnFillColor3.BackColor = My.Settings.Style0StackedFillColor3
                BtnFillColor4.BackColor = My.Settings.Style0StackedFillColor4
                BtnFillColor5.BackColor = My.Settings.Style0StackedFillColor5
                BtnFillColor6.BackColor = My.Settings.Style0StackedFillColor6
                BtnFillColor7.BackColor = My.Settings.Style0StackedFillColor7
                BtnFillColor8.BackColor = My.Settings.Style0StackedFillColor8
                ' ComboBox.SelectedIndex accepts only -1 up to Items.Count - 1 and throws
                ' ArgumentOutOfRangeException for anything else. Each stored fill pattern index
                ' must therefore fit the item list of its box. A stored -1 leaves the box with
                ' nothing selected.
                CbxFillPattern1.SelectedIndex = My.Settings.Style0StackedFillPattern1
                ' The index is checked against the items the box holds at this moment, so the
                ' items must be added before this method runs. With five items the accepted range
                ' is -1 to 4. With an empty list Items.Count - 1 is -1, so only -1 passes and a
                ' stored 0 already throws.
                CbxFillPattern2.SelectedIndex = My.Settings.Style0StackedFillPattern2
                CbxFillPattern3.SelectedIndex = My.Settings.Style0StackedFillPattern3
                CbxFillPattern4.SelectedIndex = My.Settings.Style0StackedFillPattern4
                CbxFillPattern5.SelectedIndex = My.Settings.Style0StackedFillPattern5
                CbxFillPattern6.SelectedIndex = My.Settings.Style0StackedFillPattern6
                CbxFillPattern7.SelectedIndex = My.Settings.Style0StackedFillPattern7
                CbxFillPattern8.SelectedIndex = My.Settings.Style0StackedFillPattern8
                BtnBorderColor1.BackColor = My.Settings.Style0StackedBorderColor1
                BtnBorderColor2.BackColor = My.Settings.Style0StackedBorderColor2
                BtnBorderColor3.BackColor = My.Settings.Style0StackedBorderColor3
                BtnBorderColor4.BackColor = My.Settings.Style0StackedBorderColor4
                BtnBorderColor5.BackColor = My.Settings.Style0StackedBorderColor5
                BtnBorderColor6.BackColor = My.Settings.Style0StackedBorderColor6
                BtnBorderColor7.BackColor = My.Settings.Style0StackedBorderColor7
                BtnBorderColor8.BackColor = My.Settings.Style0StackedBorderColor8
                ' The border pattern and border style boxes follow the same index rule as the fill
                ' pattern boxes. Each value is checked against the item list of its own box, so a
                ' value that fits a fill pattern box can still throw here.
                CbxBorderPattern1.SelectedIndex = My.Settings.Style0StackedBorderPattern1
                ' If this assignment throws, 40 controls already show style 0: eight each of
                ' outlines, font colors, fill colors, fill patterns and border colors. The
                ' remaining 32, from the border patterns through the names, still show the
                ' previous style.
                CbxBorderPattern2.SelectedIndex = My.Settings.Style0StackedBorderPattern2
                CbxBorderPattern3.SelectedIndex = My.Settings.Style0StackedBorderPattern3
                CbxBorderPattern4.SelectedIndex = My.Settings.Style0StackedBorderPattern4
                CbxBorderPattern5.SelectedIndex = My.Settings.Style0StackedBorderPattern5
                CbxBorderPattern6.SelectedIndex = My.Settings.Style0StackedBorderPattern6
                CbxBorderPattern7.SelectedIndex = My.Settings.Style0StackedBorderPattern7
                CbxBorderPattern8.SelectedIndex = My.Settings.Style0StackedBorderPattern8
                ' Setting SelectedIndex also moves SelectedItem and the text shown in the box to
                ' the entry at that index. Code that reads either of them after this line gets the
                ' loaded border style.
                CbxBorderStyle1.SelectedIndex = My.Settings.Style0StackedBorderStyle1
                CbxBorderStyle2.SelectedIndex = My.Settings.Style0StackedBorderStyle2
                CbxBorderStyle3.SelectedIndex = My.Settings.Style0StackedBorderStyle3
                CbxBorderStyle4.SelectedIndex = My.Settings.Style0StackedBorderStyle4
                CbxBorderStyle5.SelectedIndex = My.Settings.Style0StackedBorderStyle5
                CbxBorderStyle6.SelectedIndex = My.Settings.Style0StackedBorderStyle6
                CbxBorderStyle7.SelectedIndex = My.Settings.Style0StackedBorderStyle7
                CbxBorderStyle8.SelectedIndex = My.Settings.Style0StackedBorderStyle8
                ' NumericUpDown.Value throws ArgumentOutOfRangeException when the stored weight
                ' lies outside the control's Minimum to Maximum range. The saved border weights
                ' must stay within the range set on these eight controls.
                UpDownBorderWeight1.Value = My.Settings.Style0StackedBorderWeight1
                ' Value is a Decimal, so each stored weight is converted to Decimal on assignment.
                ' Only Minimum and Maximum are checked, and they must be in place before this
                ' call. A weight that is not a multiple of the control's Increment is kept as it
                ' is.
                UpDownBorderWeight2.Value = My.Settings.Style0StackedBorderWeight2
                UpDownBorderWeight3.Value = My.Settings.Style0StackedBorderWeight3
                UpDownBorderWeight4.Value = My.Settings.Style0StackedBorderWeight4
                UpDownBorderWeight5.Value = My.Settings.Style0StackedBorderWeight5
                UpDownBorderWeight6.Value = My.Settings.Style0StackedBorderWeight6
                UpDownBorderWeight7.Value = My.Settings.Style0StackedBorderWeight7
                UpDownBorderWeight8.Value = My.Settings.Style0StackedBorderWeight8
                ' Assigning Nothing to TextBox.Text gives an empty box rather than an error, so an
                ' unset layer name shows as blank.
                TxtLayerName1.Text = My.Settings.Style0StackedLayerName1
                ' MaxLength limits only what the user types. Text assigned here is kept in full
                ' even when it is longer, so a stored name can exceed the length the box allows
                ' during editing.
                TxtLayerName2.Text = My.Settings.Style0StackedLayerName2
                TxtLayerName3.Text = My.Settings.Style0StackedLayerName3
                TxtLayerName4.Text = My.Settings.Style0StackedLayerName4
                TxtLayerName5.Text = My.Settings.Style0StackedLayerName5
                TxtLayerName6.Text = My.Settings.Style0StackedLayerName6
                TxtLayerName7.Text = My.Settings.Style0StackedLayerName7
                TxtLayerName8.Text = My.Settings.Style0StackedLayerName8
            ' Style 1 reads the same properties as style 0, under the Style1 prefix. Adding a
            ' layer property means adding its setting and its line for all five styles, or the
            ' styles that lack it keep a stale value on the control.
            Case 1
                ' Control names and setting names match in all groups but one. CheckOutline reads
                ' the FontOutline settings, while the other eight groups share their word, as
                ' CbxBorderStyle does with StackedBorderStyle. A search for a setting by control
                ' name alone misses the outline group.
                CheckOutline1.Checked = My.Settings.Style1StackedFontOutline1
                CheckOutline2.Checked = My.Settings.Style1StackedFontOutline2
                CheckOutline3.Checked = My.Settings.Style1StackedFontOutline3
                CheckOutline4.Checked = My.Settings.Style1StackedFontOutline4
                CheckOutline5.Checked = My.Settings.Style1StackedFontOutline5
                CheckOutline6.Checked = My.Settings.Style1StackedFontOutline6
                CheckOutline7.Checked = My.Settings.Style1StackedFontOutline7
                CheckOutline8.Checked = My.Settings.Style1StackedFontOutline8
                ' Only the trailing digit ties a setting to its row: for style 1, BtnFontColor6
                ' takes Style1StackedFontColor6. The compiler accepts a line whose two digits
                ' differ, and such a line would show one layer's color on another row without any
                ' error.
                BtnFontColor1.BackColor = My.Settings.Style1StackedFontColor1
                BtnFontColor2.BackColor = My.Settings.Style1StackedFontColor2
                BtnFontColor3.BackColor = My.Settings.Style1StackedFontColor3
                BtnFontColor4.BackColor = My.Settings.Style1StackedFontColor4
                BtnFontColor5.BackColor = My.Settings.Style1StackedFontColor5
                BtnFontColor6.BackColor = My.Settings.Style1StackedFontColor6
                BtnFontColor7.BackColor = My.Settings.Style1StackedFontColor7
                BtnFontColor8.BackColor = My.Settings.Style1StackedFontColor8
                ' A stored Color.Empty gives the button no color of its own. The button then
                ' reports and paints the back color it inherits from its parent, so an unset fill
                ' color takes on the parent's background rather than a fixed color.
                BtnFillColor1.BackColor = My.Settings.Style1StackedFillColor1
                BtnFillColor2.BackColor = My.Settings.Style1StackedFillColor2
                BtnFillColor3.BackColor = My.Settings.Style1StackedFillColor3
                BtnFillColor4.BackColor = My.Settings.Style1StackedFillColor4
                BtnFillColor5.BackColor = My.Settings.Style1StackedFillColor5
                BtnFillColor6.BackColor = My.Settings.Style1StackedFillColor6
                BtnFillColor7.BackColor = My.Settings.Style1StackedFillColor7
                BtnFillColor8.BackColor = My.Settings.Style1StackedFillColor8
                ' The stored value is a position in the item list, not the item's text. Inserting,
                ' removing or reordering entries in a pattern box changes which entry every saved
                ' style shows, and can push a saved index past the end of the list.
                CbxFillPattern1.SelectedIndex = My.Settings.Style1StackedFillPattern1
                CbxFillPattern2.SelectedIndex = My.Settings.Style1StackedFillPattern2
                CbxFillPattern3.SelectedIndex = My.Settings.Style1StackedFillPattern3
                CbxFillPattern4.SelectedIndex = My.Settings.Style1StackedFillPattern4
                CbxFillPattern5.SelectedIndex = My.Settings.Style1StackedFillPattern5
                CbxFillPattern6.SelectedIndex = My.Settings.Style1StackedFillPattern6
                CbxFillPattern7.SelectedIndex = My.Settings.Style1StackedFillPattern7
                CbxFillPattern8.SelectedIndex = My.Settings.Style1StackedFillPattern8
                ' A setting that has never been saved reads as the default declared for it. Until
                ' something stores a Style1 value, this case fills the rows with the declared
                ' Style1 defaults.
                BtnBorderColor1.BackColor = My.Settings.Style1StackedBorderColor1
                BtnBorderColor2.BackColor = My.Settings.Style1StackedBorderColor2
                BtnBorderColor3.BackColor = My.Settings.Style1StackedBorderColor3
                BtnBorderColor4.BackColor = My.Settings.Style1StackedBorderColor4
                BtnBorderColor5.BackColor = My.Settings.Style1StackedBorderColor5
                BtnBorderColor6.BackColor = My.Settings.Style1StackedBorderColor6
                BtnBorderColor7.BackColor = My.Settings.Style1StackedBorderColor7
                BtnBorderColor8.BackColor = My.Settings.Style1StackedBorderColor8
                ' Each line reads My.Settings afresh and nothing here caches the values. Two calls
                ' with the same style show whatever the settings hold at the moment of each call,
                ' including in-memory changes that were not yet saved.
                CbxBorderPattern1.SelectedIndex = My.Settings.Style1StackedBorderPattern1
                CbxBorderPattern2.SelectedIndex = My.Settings.Style1StackedBorderPattern2
                CbxBorderPattern3.SelectedIndex = My.Settings.Style1StackedBorderPattern3
                CbxBorderPattern4.SelectedIndex = My.Settings.Style1StackedBorderPattern4
                CbxBorderPattern5.SelectedIndex = My.Settings.Style1StackedBorderPattern5
                CbxBorderPattern6.SelectedIndex = My.Settings.Style1StackedBorderPattern6
                CbxBorderPattern7.SelectedIndex = My.Settings.Style1StackedBorderPattern7
                CbxBorderPattern8.SelectedIndex = My.Settings.Style1StackedBorderPattern8
                ' Every line here touches a control, so the method must run on the thread that
                ' created the form. Windows Forms does not move these property writes to that
                ' thread by itself.
                CbxBorderStyle1.SelectedIndex = My.Settings.Style1StackedBorderStyle1
                CbxBorderStyle2.SelectedIndex = My.Settings.Style1StackedBorderStyle2
                CbxBorderStyle3.SelectedIndex = My.Settings.Style1StackedBorderStyle3
                CbxBorderStyle4.SelectedIndex = My.Settings.Style1StackedBorderStyle4
                CbxBorderStyle5.SelectedIndex = My.Settings.Style1StackedBorderStyle5
                CbxBorderStyle6.SelectedIndex = My.Settings.Style1StackedBorderStyle6
                CbxBorderStyle7.SelectedIndex = My.Settings.Style1StackedBorderStyle7
                CbxBorderStyle8.SelectedIndex = My.Settings.Style1StackedBorderStyle8
                ' Value can hold more decimals than DecimalPlaces displays. With DecimalPlaces at
                ' 0, a stored 1.6 shows as 2 while Value still holds 1.6, and code reading Value
                ' gets 1.6.
                UpDownBorderWeight1.Value = My.Settings.Style1StackedBorderWeight1
                UpDownBorderWeight2.Value = My.Settings.Style1StackedBorderWeight2
                UpDownBorderWeight3.Value = My.Settings.Style1StackedBorderWeight3
                UpDownBorderWeight4.Value = My.Settings.Style1StackedBorderWeight4
                UpDownBorderWeight5.Value = My.Settings.Style1StackedBorderWeight5
                UpDownBorderWeight6.Value = My.Settings.Style1StackedBorderWeight6
                UpDownBorderWeight7.Value = My.Settings.Style1StackedBorderWeight7
                UpDownBorderWeight8.Value = My.Settings.Style1StackedBorderWeight8
                ' The method stores no record of Style. Code that later needs to know which style
                ' the rows show has to keep that number itself.
                TxtLayerName1.Text = My.Settings.Style1StackedLayerName1
                TxtLayerName2.Text = My.Settings.Style1StackedLayerName2
                TxtLayerName3.Text = My.Settings.Style1StackedLayerName3
                TxtLayerName4.Text = My.Settings.Style1StackedLayerName4
                TxtLayerName5.Text = My.Settings.Style1StackedLayerName5
                TxtLayerName6.Text = My.Settings.Style1StackedLayerName6
                TxtLayerName7.Text = My.Settings.Style1StackedLayerName7
                TxtLayerName8.Text = My.Settings.Style1StackedLayerName8
            ' Select Case evaluates Style once and runs at most one case body. Visual Basic cases
            ' never fall through, so this body sets only Style2 values.
            Case 2
                ' For layer 5 of this style, CheckOutline5 takes Style2StackedFontOutline5 here
                ' and BtnBorderColor5 takes Style2StackedBorderColor5 further down. The style
                ' digit comes from the case and the layer digit from the control.
                CheckOutline1.Checked = My.Settings.Style2StackedFontOutline1
                CheckOutline2.Checked = My.Settings.Style2StackedFontOutline2
                CheckOutline3.Checked = My.Settings.Style2StackedFontOutline3
                CheckOutline4.Checked = My.Settings.Style2StackedFontOutline4
                CheckOutline5.Checked = My.Settings.Style2StackedFontOutline5
                CheckOutline6.Checked = My.Settings.Style2StackedFontOutline6
                CheckOutline7.Checked = My.Settings.Style2StackedFontOutline7
                CheckOutline8.Checked = My.Settings.Style2StackedFontOutline8
                ' If BtnFontColor1 throws, only the eight outline boxes show style 2 and the other
                ' 64 controls keep the previous style. All 72 assignments run in sequence with no
                ' recovery between them.
                BtnFontColor1.BackColor = My.Settings.Style2StackedFontColor1
                BtnFontColor2.BackColor = My.Settings.Style2StackedFontColor2
                BtnFontColor3.BackColor = My.Settings.Style2StackedFontColor3
                BtnFontColor4.BackColor = My.Settings.Style2StackedFontColor4
                BtnFontColor5.BackColor = My.Settings.Style2StackedFontColor5
                BtnFontColor6.BackColor = My.Settings.Style2StackedFontColor6
                BtnFontColor7.BackColor = My.Settings.Style2StackedFontColor7
                BtnFontColor8.BackColor = My.Settings.Style2StackedFontColor8
                ' BackColor invalidates the button, and the repaint waits for the message loop.
                ' The new colors therefore appear together once the method returns, unless a
                ' handler forces a refresh in between.
                BtnFillColor1.BackColor = My.Settings.Style2StackedFillColor1
                BtnFillColor2.BackColor = My.Settings.Style2StackedFillColor2
                BtnFillColor3.BackColor = My.Settings.Style2StackedFillColor3
                BtnFillColor4.BackColor = My.Settings.Style2StackedFillColor4
                BtnFillColor5.BackColor = My.Settings.Style2StackedFillColor5
                BtnFillColor6.BackColor = My.Settings.Style2StackedFillColor6
                BtnFillColor7.BackColor = My.Settings.Style2StackedFillColor7
                BtnFillColor8.BackColor = My.Settings.Style2StackedFillColor8
                ' Every fill pattern box needs at least one item more than the largest index
                ' stored for its layer. For example, a saved Style2StackedFillPattern4 of 3 needs
                ' four items in CbxFillPattern4.
                CbxFillPattern1.SelectedIndex = My.Settings.Style2StackedFillPattern1
                CbxFillPattern2.SelectedIndex = My.Settings.Style2StackedFillPattern2
                CbxFillPattern3.SelectedIndex = My.Settings.Style2StackedFillPattern3
                CbxFillPattern4.SelectedIndex = My.Settings.Style2StackedFillPattern4
                CbxFillPattern5.SelectedIndex = My.Settings.Style2StackedFillPattern5
                CbxFillPattern6.SelectedIndex = My.Settings.Style2StackedFillPattern6
                CbxFillPattern7.SelectedIndex = My.Settings.Style2StackedFillPattern7
                CbxFillPattern8.SelectedIndex = My.Settings.Style2StackedFillPattern8
                BtnBorderColor1.BackColor = My.Settings.Style2StackedBorderColor1
                BtnBorderColor2.BackColor = My.Settings.Style2StackedBorderColor2
                BtnBorderColor3.BackColor = My.Settings.Style2StackedBorderColor3
                BtnBorderColor4.BackColor = My.Settings.Style2StackedBorderColor4
                BtnBorderColor5.BackColor = My.Settings.Style2StackedBorderColor5
                BtnBorderColor6.BackColor = My.Settings.Style2StackedBorderColor6
                BtnBorderColor7.BackColor = My.Settings.Style2StackedBorderColor7
                BtnBorderColor8.BackColor = My.Settings.Style2StackedBorderColor8
                CbxBorderPattern1.SelectedIndex = My.Settings.Style2StackedBorderPattern1
                CbxBorderPattern2.SelectedIndex = My.Settings.Style2StackedBorderPattern2
                CbxBorderPattern3.SelectedIndex = My.Settings.Style2StackedBorderPattern3
                CbxBorderPattern4.SelectedIndex = My.Settings.Style2StackedBorderPattern4
                CbxBorderPattern5.SelectedIndex = My.Settings.Style2StackedBorderPattern5
                CbxBorderPattern6.SelectedIndex = My.Settings.Style2StackedBorderPattern6
                CbxBorderPattern7.SelectedIndex = My.Settings.Style2StackedBorderPattern7
                CbxBorderPattern8.SelectedIndex = My.Settings.Style2StackedBorderPattern8
                CbxBorderStyle1.SelectedIndex = My.Settings.Style2StackedBorderStyle1
                CbxBorderStyle2.SelectedIndex = My.Settings.Style2StackedBorderStyle2
                CbxBorderStyle3.SelectedIndex = My.Settings.Style2StackedBorderStyle3
                CbxBorderStyle4.SelectedIndex = My.Settings.Style2StackedBorderStyle4
                CbxBorderStyle5.SelectedIndex = My.Settings.Style2StackedBorderStyle5
                CbxBorderStyle6.SelectedIndex = My.Settings.Style2StackedBorderStyle6
                CbxBorderStyle7.SelectedIndex = My.Settings.Style2StackedBorderStyle7
                CbxBorderStyle8.SelectedIndex = My.Settings.Style2StackedBorderStyle8
                ' For a control with Minimum 1 and Maximum 10, a stored weight of 10 loads and a
                ' stored 0 or 11 throws. Both ends of the range are allowed.
                UpDownBorderWeight1.Value = My.Settings.Style2StackedBorderWeight1
                UpDownBorderWeight2.Value = My.Settings.Style2StackedBorderWeight2
                UpDownBorderWeight3.Value = My.Settings.Style2StackedBorderWeight3
                UpDownBorderWeight4.Value = My.Settings.Style2StackedBorderWeight4
                UpDownBorderWeight5.Value = My.Settings.Style2StackedBorderWeight5
                UpDownBorderWeight6.Value = My.Settings.Style2StackedBorderWeight6
                UpDownBorderWeight7.Value = My.Settings.Style2StackedBorderWeight7
                UpDownBorderWeight8.Value = My.Settings.Style2StackedBorderWeight8
                ' The names are the last group of the case. A TextChanged handler on
                ' TxtLayerName8, when it fires, sees the other 71 controls already holding style
                ' 2.
                TxtLayerName1.Text = My.Settings.Style2StackedLayerName1
                TxtLayerName2.Text = My.Settings.Style2StackedLayerName2
                TxtLayerName3.Text = My.Settings.Style2StackedLayerName3
                TxtLayerName4.Text = My.Settings.Style2StackedLayerName4
                TxtLayerName5.Text = My.Settings.Style2StackedLayerName5
                TxtLayerName6.Text = My.Settings.Style2StackedLayerName6
                TxtLayerName7.Text = My.Settings.Style2StackedLayerName7
                TxtLayerName8.Text = My.Settings.Style2StackedLayerName8
            ' Case 3 differs from the others only in its Style3 prefix. A complete case has nine
            ' groups of eight lines, 72 in all, in the same order as Case 0, which makes a missing
            ' or doubled line easy to spot by count.
            Case 3
                ' CheckOutline1 is the first control written, so a handler on it sees the other 71
                ' controls still holding the previous style.
                CheckOutline1.Checked = My.Settings.Style3StackedFontOutline1
                CheckOutline2.Checked = My.Settings.Style3StackedFontOutline2
                CheckOutline3.Checked = My.Settings.Style3StackedFontOutline3
                CheckOutline4.Checked = My.Settings.Style3StackedFontOutline4
                CheckOutline5.Checked = My.Settings.Style3StackedFontOutline5
                CheckOutline6.Checked = My.Settings.Style3StackedFontOutline6
                CheckOutline7.Checked = My.Settings.Style3StackedFontOutline7
                CheckOutline8.Checked = My.Settings.Style3StackedFontOutline8
                BtnFontColor1.BackColor = My.Settings.Style3StackedFontColor1
                BtnFontColor2.BackColor = My.Settings.Style3StackedFontColor2
                BtnFontColor3.BackColor = My.Settings.Style3StackedFontColor3
                BtnFontColor4.BackColor = My.Settings.Style3StackedFontColor4
                BtnFontColor5.BackColor = My.Settings.Style3StackedFontColor5
                BtnFontColor6.BackColor = My.Settings.Style3StackedFontColor6
                BtnFontColor7.BackColor = My.Settings.Style3StackedFontColor7
                BtnFontColor8.BackColor = My.Settings.Style3StackedFontColor8
                BtnFillColor1.BackColor = My.Settings.Style3StackedFillColor1
                BtnFillColor2.BackColor = My.Settings.Style3StackedFillColor2
                BtnFillColor3.BackColor = My.Settings.Style3StackedFillColor3
                BtnFillColor4.BackColor = My.Settings.Style3StackedFillColor4
                BtnFillColor5.BackColor = My.Settings.Style3StackedFillColor5
                BtnFillColor6.BackColor = My.Settings.Style3StackedFillColor6
                BtnFillColor7.BackColor = My.Settings.Style3StackedFillColor7
                BtnFillColor8.BackColor = My.Settings.Style3StackedFillColor8
                ' Any stored index below -1, such as -2, throws just as an index past the end
                ' does. -1 is the only negative value a box accepts.
                CbxFillPattern1.SelectedIndex = My.Settings.Style3StackedFillPattern1
                CbxFillPattern2.SelectedIndex = My.Settings.Style3StackedFillPattern2
                CbxFillPattern3.SelectedIndex = My.Settings.Style3StackedFillPattern3
                CbxFillPattern4.SelectedIndex = My.Settings.Style3StackedFillPattern4
                CbxFillPattern5.SelectedIndex = My.Settings.Style3StackedFillPattern5
                CbxFillPattern6.SelectedIndex = My.Settings.Style3StackedFillPattern6
                CbxFillPattern7.SelectedIndex = My.Settings.Style3StackedFillPattern7
                CbxFillPattern8.SelectedIndex = My.Settings.Style3StackedFillPattern8
                BtnBorderColor1.BackColor = My.Settings.Style3StackedBorderColor1
                BtnBorderColor2.BackColor = My.Settings.Style3StackedBorderColor2
                BtnBorderColor3.BackColor = My.Settings.Style3StackedBorderColor3
                BtnBorderColor4.BackColor = My.Settings.Style3StackedBorderColor4
                BtnBorderColor5.BackColor = My.Settings.Style3StackedBorderColor5
                BtnBorderColor6.BackColor = My.Settings.Style3StackedBorderColor6
                BtnBorderColor7.BackColor = My.Settings.Style3StackedBorderColor7
                BtnBorderColor8.BackColor = My.Settings.Style3StackedBorderColor8
                CbxBorderPattern1.SelectedIndex = My.Settings.Style3StackedBorderPattern1
                CbxBorderPattern2.SelectedIndex = My.Settings.Style3StackedBorderPattern2
                CbxBorderPattern3.SelectedIndex = My.Settings.Style3StackedBorderPattern3
                CbxBorderPattern4.SelectedIndex = My.Settings.Style3StackedBorderPattern4
                CbxBorderPattern5.SelectedIndex = My.Settings.Style3StackedBorderPattern5
                CbxBorderPattern6.SelectedIndex = My.Settings.Style3StackedBorderPattern6
                CbxBorderPattern7.SelectedIndex = My.Settings.Style3StackedBorderPattern7
                CbxBorderPattern8.SelectedIndex = My.Settings.Style3StackedBorderPattern8
                ' If CbxBorderStyle1 throws in this case, 48 controls (the first six groups) show
                ' style 3. The 24 border style, weight and name controls keep the previous style.
                CbxBorderStyle1.SelectedIndex = My.Settings.Style3StackedBorderStyle1
                CbxBorderStyle2.SelectedIndex = My.Settings.Style3StackedBorderStyle2
                CbxBorderStyle3.SelectedIndex = My.Settings.Style3StackedBorderStyle3
                CbxBorderStyle4.SelectedIndex = My.Settings.Style3StackedBorderStyle4
                CbxBorderStyle5.SelectedIndex = My.Settings.Style3StackedBorderStyle5
                CbxBorderStyle6.SelectedIndex = My.Settings.Style3StackedBorderStyle6
                CbxBorderStyle7.SelectedIndex = My.Settings.Style3StackedBorderStyle7
                CbxBorderStyle8.SelectedIndex = My.Settings.Style3StackedBorderStyle8
                ' The range check uses Minimum and Maximum as they are when each line runs. If a
                ' handler fired by an earlier line changes them, the new range is the one applied
                ' here.
                UpDownBorderWeight1.Value = My.Settings.Style3StackedBorderWeight1
                UpDownBorderWeight2.Value = My.Settings.Style3StackedBorderWeight2
                UpDownBorderWeight3.Value = My.Settings.Style3StackedBorderWeight3
                UpDownBorderWeight4.Value = My.Settings.Style3StackedBorderWeight4
                UpDownBorderWeight5.Value = My.Settings.Style3StackedBorderWeight5
                UpDownBorderWeight6.Value = My.Settings.Style3StackedBorderWeight6
                UpDownBorderWeight7.Value = My.Settings.Style3StackedBorderWeight7
                UpDownBorderWeight8.Value = My.Settings.Style3StackedBorderWeight8
                ' Text assignment replaces the whole content of the box. A name the user had typed
                ' but not stored into a setting is lost once a style is loaded.
                TxtLayerName1.Text = My.Settings.Style3StackedLayerName1
                TxtLayerName2.Text = My.Settings.Style3StackedLayerName2
                TxtLayerName3.Text = My.Settings.Style3StackedLayerName3
                TxtLayerName4.Text = My.Settings.Style3StackedLayerName4
                TxtLayerName5.Text = My.Settings.Style3StackedLayerName5
                TxtLayerName6.Text = My.Settings.Style3StackedLayerName6
                TxtLayerName7.Text = My.Settings.Style3StackedLayerName7
                TxtLayerName8.Text = My.Settings.Style3StackedLayerName8
            ' Style 4 is the last style handled. A further style needs its own Case here and its
            ' own 72 settings with the matching prefix, or it falls through to doing nothing.
            Case 4
                ' Case 4 fills the same 72 controls in the same order. For layer 2,
                ' UpDownBorderWeight2 further down takes Style4StackedBorderWeight2.
                CheckOutline1.Checked = My.Settings.Style4StackedFontOutline1
                CheckOutline2.Checked = My.Settings.Style4StackedFontOutline2
                CheckOutline3.Checked = My.Settings.Style4StackedFontOutline3
                CheckOutline4.Checked = My.Settings.Style4StackedFontOutline4
                CheckOutline5.Checked = My.Settings.Style4StackedFontOutline5
                CheckOutline6.Checked = My.Settings.Style4StackedFontOutline6
                CheckOutline7.Checked = My.Settings.Style4StackedFontOutline7
                CheckOutline8.Checked = My.Settings.Style4StackedFontOutline8
                ' The three color groups give each layer three independent colors, for font, fill
                ' and border, read from three separate settings. Nothing here requires them to
                ' differ, so a layer can load with the same color for text and fill.
                BtnFontColor1.BackColor = My.Settings.Style4StackedFontColor1
                BtnFontColor2.BackColor = My.Settings.Style4StackedFontColor2
                BtnFontColor3.BackColor = My.Settings.Style4StackedFontColor3
                BtnFontColor4.BackColor = My.Settings.Style4StackedFontColor4
                BtnFontColor5.BackColor = My.Settings.Style4StackedFontColor5
                BtnFontColor6.BackColor = My.Settings.Style4StackedFontColor6
                BtnFontColor7.BackColor = My.Settings.Style4StackedFontColor7
                BtnFontColor8.BackColor = My.Settings.Style4StackedFontColor8
                BtnFillColor1.BackColor = My.Settings.Style4StackedFillColor1
                BtnFillColor2.BackColor = My.Settings.Style4StackedFillColor2
                BtnFillColor3.BackColor = My.Settings.Style4StackedFillColor3
                BtnFillColor4.BackColor = My.Settings.Style4StackedFillColor4
                BtnFillColor5.BackColor = My.Settings.Style4StackedFillColor5
                BtnFillColor6.BackColor = My.Settings.Style4StackedFillColor6
                BtnFillColor7.BackColor = My.Settings.Style4StackedFillColor7
                BtnFillColor8.BackColor = My.Settings.Style4StackedFillColor8
                ' A box holding exactly one item accepts only -1 and 0. Any larger stored pattern
                ' index for that layer throws here, before the border groups are reached.
                CbxFillPattern1.SelectedIndex = My.Settings.Style4StackedFillPattern1
                CbxFillPattern2.SelectedIndex = My.Settings.Style4StackedFillPattern2
                CbxFillPattern3.SelectedIndex = My.Settings.Style4StackedFillPattern3
                CbxFillPattern4.SelectedIndex = My.Settings.Style4StackedFillPattern4
                CbxFillPattern5.SelectedIndex = My.Settings.Style4StackedFillPattern5
                CbxFillPattern6.SelectedIndex = My.Settings.Style4StackedFillPattern6
                CbxFillPattern7.SelectedIndex = My.Settings.Style4StackedFillPattern7
                CbxFillPattern8.SelectedIndex = My.Settings.Style4StackedFillPattern8
                BtnBorderColor1.BackColor = My.Settings.Style4StackedBorderColor1
                BtnBorderColor2.BackColor = My.Settings.Style4StackedBorderColor2
                BtnBorderColor3.BackColor = My.Settings.Style4StackedBorderColor3
                BtnBorderColor4.BackColor = My.Settings.Style4StackedBorderColor4
                BtnBorderColor5.BackColor = My.Settings.Style4StackedBorderColor5
                BtnBorderColor6.BackColor = My.Settings.Style4StackedBorderColor6
                BtnBorderColor7.BackColor = My.Settings.Style4StackedBorderColor7
                BtnBorderColor8.BackColor = My.Settings.Style4StackedBorderColor8
                CbxBorderPattern1.SelectedIndex = My.Settings.Style4StackedBorderPattern1
                CbxBorderPattern2.SelectedIndex = My.Settings.Style4StackedBorderPattern2
                CbxBorderPattern3.SelectedIndex = My.Settings.Style4StackedBorderPattern3
                CbxBorderPattern4.SelectedIndex = My.Settings.Style4StackedBorderPattern4
                CbxBorderPattern5.SelectedIndex = My.Settings.Style4StackedBorderPattern5
                CbxBorderPattern6.SelectedIndex = My.Settings.Style4StackedBorderPattern6
                CbxBorderPattern7.SelectedIndex = My.Settings.Style4StackedBorderPattern7
                CbxBorderPattern8.SelectedIndex = My.Settings.Style4StackedBorderPattern8
                ' A border style index and a border pattern index of the same layer are read into
                ' two different boxes, each with its own item list. The same number can pick
                ' unrelated entries in the two.
                CbxBorderStyle1.SelectedIndex = My.Settings.Style4StackedBorderStyle1
                CbxBorderStyle2.SelectedIndex = My.Settings.Style4StackedBorderStyle2
                CbxBorderStyle3.SelectedIndex = My.Settings.Style4StackedBorderStyle3
                CbxBorderStyle4.SelectedIndex = My.Settings.Style4StackedBorderStyle4
                CbxBorderStyle5.SelectedIndex = My.Settings.Style4StackedBorderStyle5
                CbxBorderStyle6.SelectedIndex = My.Settings.Style4StackedBorderStyle6
                CbxBorderStyle7.SelectedIndex = My.Settings.Style4StackedBorderStyle7
                CbxBorderStyle8.SelectedIndex = My.Settings.Style4StackedBorderStyle8
                UpDownBorderWeight1.Value = My.Settings.Style4StackedBorderWeight1
                UpDownBorderWeight2.Value = My.Settings.Style4StackedBorderWeight2
                UpDownBorderWeight3.Value = My.Settings.Style4StackedBorderWeight3
                UpDownBorderWeight4.Value = My.Settings.Style4StackedBorderWeight4
                UpDownBorderWeight5.Value = My.Settings.Style4StackedBorderWeight5
                UpDownBorderWeight6.Value = My.Settings.Style4StackedBorderWeight6
                UpDownBorderWeight7.Value = My.Settings.Style4StackedBorderWeight7
                UpDownBorderWeight8.Value = My.Settings.Style4StackedBorderWeight8
                ' Once this group starts, 64 controls already show style 4. A TextChanged handler
                ' on TxtLayerName1 still sees the old names in TxtLayerName2 to TxtLayerName8.
                TxtLayerName1.Text = My.Settings.Style4StackedLayerName1
                TxtLayerName2.Text = My.Settings.Style4StackedLayerName2
                TxtLayerName3.Text = My.Settings.Style4StackedLayerName3
                TxtLayerName4.Text = My.Settings.Style4StackedLayerName4
                TxtLayerName5.Text = My.Settings.Style4StackedLayerName5
                TxtLayerName6.Text = My.Settings.Style4StackedLayerName6
                TxtLayerName7.Text = My.Settings.Style4StackedLayerName7
                TxtLayerName8.Text = My.Settings.Style4StackedLayerName8
        End Select
    End Sub
End Class
