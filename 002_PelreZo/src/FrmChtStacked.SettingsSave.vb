Partial Class FrmChtStacked
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the current state of all eight layer rows into the settings for preset Style. Each
    ''' Case writes the same 72 values, nine per layer, and control number N always goes to setting
    ''' number N. Adding a field or a ninth layer means changing all five Cases the same way, as
    ''' well as the settings definitions. These settings can be assigned, so they are user-scoped,
    ''' since application-scoped settings are read-only through My.Settings. This method only
    ''' assigns values and never calls My.Settings.Save, so the new values reach disk only if the
    ''' settings are saved elsewhere.
    ''' </summary>
    Private Sub SettingsSave(ByVal Style As Int32)
        ' Only 0 to 4 have a Case. Any other Style value matches nothing, so the method returns
        ' without writing any setting and without raising an error.
        Select Case Style
            ' The five blocks differ only in the StyleN prefix of the setting names. If a setting
            ' is missing for one preset, the build fails rather than just that preset.
            Case 0
                ' Checked is a Boolean, so each layer's outline choice is saved as True or False.
                ' A three-state box in the indeterminate state would also read as True.
                My.Settings.Style0StackedFontOutline1 = CheckOutline1.Checked
                ' Layer numbers carry straight across. With only CheckOutline2 ticked, saving
                ' preset 0 stores True for layer 2 and False for layers 1 and 3 to 8, and no
                ' layer's value is taken from another box.
                My.Settings.Style0StackedFontOutline2 = CheckOutline2.Checked
                My.Settings.Style0StackedFontOutline3 = CheckOutline3.Checked
                My.Settings.Style0StackedFontOutline4 = CheckOutline4.Checked
                My.Settings.Style0StackedFontOutline5 = CheckOutline5.Checked
                My.Settings.Style0StackedFontOutline6 = CheckOutline6.Checked
                My.Settings.Style0StackedFontOutline7 = CheckOutline7.Checked
                ' Every layer is written on each call, whether or not its box was touched. After
                ' this line all eight outline settings of preset 0 match the form as it stood when
                ' the method ran.
                My.Settings.Style0StackedFontOutline8 = CheckOutline8.Checked
                ' BackColor is an ambient property. On a button whose BackColor was never set, it
                ' returns the parent's colour, and that inherited colour is what gets stored. A
                ' layer's chosen colour must be held in the button's BackColor for this save to
                ' capture it.
                My.Settings.Style0StackedFontColor1 = BtnFontColor1.BackColor
                ' Each My.Settings assignment goes through ApplicationSettingsBase, which raises
                ' SettingChanging before the value is stored. A handler that cancels it leaves
                ' that one setting at its old value while the lines below still run, so preset 0
                ' can end up holding a mix of new and old values.
                My.Settings.Style0StackedFontColor2 = BtnFontColor2.BackColor
                My.Settings.Style0StackedFontColor3 = BtnFontColor3.BackColor
                My.Settings.Style0StackedFontColor4 = BtnFontColor4.BackColor
                ' The whole Color structure is copied, alpha channel included. A BackColor with
                ' partial transparency is stored with that transparency, and no conversion or
                ' range check is made here.
                My.Settings.Style0StackedFontColor5 = BtnFontColor5.BackColor
                My.Settings.Style0StackedFontColor6 = BtnFontColor6.BackColor
                My.Settings.Style0StackedFontColor7 = BtnFontColor7.BackColor
                ' The colour is read at call time only. Changing a button's BackColor afterwards
                ' has no effect on preset 0 until this method runs again with Style 0.
                My.Settings.Style0StackedFontColor8 = BtnFontColor8.BackColor
                ' Fill colour is taken from the button's BackColor in the same way as font colour,
                ' so the same inheritance rule applies.
                My.Settings.Style0StackedFillColor1 = BtnFillColor1.BackColor
                ' Fill colour is saved even for a layer whose fill pattern combo has no selection,
                ' because nothing here links the two. A layer's colour and pattern are stored as
                ' independent values.
                My.Settings.Style0StackedFillColor2 = BtnFillColor2.BackColor
                My.Settings.Style0StackedFillColor3 = BtnFillColor3.BackColor
                My.Settings.Style0StackedFillColor4 = BtnFillColor4.BackColor
                My.Settings.Style0StackedFillColor5 = BtnFillColor5.BackColor
                My.Settings.Style0StackedFillColor6 = BtnFillColor6.BackColor
                My.Settings.Style0StackedFillColor7 = BtnFillColor7.BackColor
                My.Settings.Style0StackedFillColor8 = BtnFillColor8.BackColor
                ' SelectedIndex stores the position in the list, not the item itself. Reordering,
                ' inserting or removing entries in CbxFillPattern1 to 8 therefore changes the
                ' meaning of every preset saved earlier. A combo box with nothing selected yields
                ' -1, and that -1 is written unchanged, so anything that reads these values back
                ' must be ready for it.
                My.Settings.Style0StackedFillPattern1 = CbxFillPattern1.SelectedIndex
                ' Worked example: if CbxFillPattern1 shows its third entry, 2 is stored. If an
                ' entry is later inserted at the top of that list, a stored 2 then refers to the
                ' entry that is now third, which was second before.
                My.Settings.Style0StackedFillPattern2 = CbxFillPattern2.SelectedIndex
                My.Settings.Style0StackedFillPattern3 = CbxFillPattern3.SelectedIndex
                My.Settings.Style0StackedFillPattern4 = CbxFillPattern4.SelectedIndex
                ' For a combo holding 6 items, the stored value is one of -1, 0, 1, 2, 3, 4 or 5.
                ' The range always runs from -1 to one less than the item count at the moment of
                ' saving.
                My.Settings.Style0StackedFillPattern5 = CbxFillPattern5.SelectedIndex
                My.Settings.Style0StackedFillPattern6 = CbxFillPattern6.SelectedIndex
                My.Settings.Style0StackedFillPattern7 = CbxFillPattern7.SelectedIndex
                ' Each layer's combo is read on its own. CbxFillPattern8 can store 0 while
                ' CbxFillPattern1 stores -1, and no layer's value is compared with another's.
                My.Settings.Style0StackedFillPattern8 = CbxFillPattern8.SelectedIndex
                ' Border colour, like font and fill colour, is read from the button's BackColor,
                ' inherited colour included.
                My.Settings.Style0StackedBorderColor1 = BtnBorderColor1.BackColor
                ' No assignment in this method reads a setting back, so reordering these groups
                ' would not change what is stored. Only the value each control holds at the call
                ' matters.
                My.Settings.Style0StackedBorderColor2 = BtnBorderColor2.BackColor
                My.Settings.Style0StackedBorderColor3 = BtnBorderColor3.BackColor
                My.Settings.Style0StackedBorderColor4 = BtnBorderColor4.BackColor
                My.Settings.Style0StackedBorderColor5 = BtnBorderColor5.BackColor
                My.Settings.Style0StackedBorderColor6 = BtnBorderColor6.BackColor
                My.Settings.Style0StackedBorderColor7 = BtnBorderColor7.BackColor
                My.Settings.Style0StackedBorderColor8 = BtnBorderColor8.BackColor
                ' Border pattern is also saved as a list position. The item order in
                ' CbxBorderPattern1 to 8 is part of the stored format, and an empty selection is
                ' saved as -1.
                My.Settings.Style0StackedBorderPattern1 = CbxBorderPattern1.SelectedIndex
                ' Only the index is read, never the item's text. Two combos that list the same
                ' words in different orders would store different numbers for the same visible
                ' choice.
                My.Settings.Style0StackedBorderPattern2 = CbxBorderPattern2.SelectedIndex
                My.Settings.Style0StackedBorderPattern3 = CbxBorderPattern3.SelectedIndex
                My.Settings.Style0StackedBorderPattern4 = CbxBorderPattern4.SelectedIndex
                My.Settings.Style0StackedBorderPattern5 = CbxBorderPattern5.SelectedIndex
                My.Settings.Style0StackedBorderPattern6 = CbxBorderPattern6.SelectedIndex
                My.Settings.Style0StackedBorderPattern7 = CbxBorderPattern7.SelectedIndex
                My.Settings.Style0StackedBorderPattern8 = CbxBorderPattern8.SelectedIndex
                ' Border style follows the same rules: item order in CbxBorderStyle1 to 8 is part
                ' of the stored format, and no selection saves -1.
                My.Settings.Style0StackedBorderStyle1 = CbxBorderStyle1.SelectedIndex
                ' Worked example: choosing the first entry of CbxBorderStyle1 stores 0, which
                ' differs from the -1 stored when nothing is chosen. A 0 is therefore a real
                ' choice here and not a blank.
                My.Settings.Style0StackedBorderStyle2 = CbxBorderStyle2.SelectedIndex
                My.Settings.Style0StackedBorderStyle3 = CbxBorderStyle3.SelectedIndex
                My.Settings.Style0StackedBorderStyle4 = CbxBorderStyle4.SelectedIndex
                My.Settings.Style0StackedBorderStyle5 = CbxBorderStyle5.SelectedIndex
                My.Settings.Style0StackedBorderStyle6 = CbxBorderStyle6.SelectedIndex
                My.Settings.Style0StackedBorderStyle7 = CbxBorderStyle7.SelectedIndex
                My.Settings.Style0StackedBorderStyle8 = CbxBorderStyle8.SelectedIndex
                ' NumericUpDown.Value is a Decimal. If a weight setting is declared with an
                ' integer type, the fraction is lost on assignment, and VB rounds half to even:
                ' 1.5 becomes 2 and 2.5 also becomes 2. The value saved always lies between the
                ' control's Minimum and Maximum, because the control refuses anything outside
                ' them.
                My.Settings.Style0StackedBorderWeight1 = UpDownBorderWeight1.Value
                ' Worked example for an integer-typed setting: 2.4 stores 2, and 3.5 stores 4
                ' because 4 is the even neighbour. A Decimal setting keeps 2.4 and 3.5 exactly.
                My.Settings.Style0StackedBorderWeight2 = UpDownBorderWeight2.Value
                My.Settings.Style0StackedBorderWeight3 = UpDownBorderWeight3.Value
                My.Settings.Style0StackedBorderWeight4 = UpDownBorderWeight4.Value
                ' Value reaches the setting unscaled. A box holding 1.25 passes 1.25, and only the
                ' setting's declared type can alter it, with no unit conversion made here.
                My.Settings.Style0StackedBorderWeight5 = UpDownBorderWeight5.Value
                My.Settings.Style0StackedBorderWeight6 = UpDownBorderWeight6.Value
                My.Settings.Style0StackedBorderWeight7 = UpDownBorderWeight7.Value
                ' A weight is saved even for a layer whose border style or pattern combo reads -1.
                ' Nothing here ties the weight to the other border fields of the same layer.
                My.Settings.Style0StackedBorderWeight8 = UpDownBorderWeight8.Value
                ' TextBox.Text is never Nothing, so an empty layer name is saved as an empty
                ' string. No trimming or length check happens here, so spaces and names of any
                ' length are stored as typed.
                My.Settings.Style0StackedLayerName1 = TxtLayerName1.Text
                ' No duplicate check is made. TxtLayerName1 and TxtLayerName2 may hold the same
                ' text, and both are stored as they are.
                My.Settings.Style0StackedLayerName2 = TxtLayerName2.Text
                My.Settings.Style0StackedLayerName3 = TxtLayerName3.Text
                My.Settings.Style0StackedLayerName4 = TxtLayerName4.Text
                ' If a layer name box allows several lines, its line breaks are part of Text and
                ' are stored in the setting with the rest of the name.
                My.Settings.Style0StackedLayerName5 = TxtLayerName5.Text
                My.Settings.Style0StackedLayerName6 = TxtLayerName6.Text
                My.Settings.Style0StackedLayerName7 = TxtLayerName7.Text
                ' Select Case runs only the matching block. After this line the method returns
                ' without touching the Style1 to Style4 settings, which keep whatever they held
                ' before.
                My.Settings.Style0StackedLayerName8 = TxtLayerName8.Text
            ' This block makes the same 72 writes as Case 0, under the Style1 prefix. Keep its
            ' field order identical to the other Cases so that a missing or mismatched line shows
            ' up when the blocks are compared.
            Case 1
                ' Each call replaces every Style1 value with the form's current state, and nothing
                ' is merged with what was stored before. Saving preset 1 twice keeps only the
                ' second snapshot.
                My.Settings.Style1StackedFontOutline1 = CheckOutline1.Checked
                My.Settings.Style1StackedFontOutline2 = CheckOutline2.Checked
                My.Settings.Style1StackedFontOutline3 = CheckOutline3.Checked
                My.Settings.Style1StackedFontOutline4 = CheckOutline4.Checked
                ' Presets 0 and 1 read the same CheckOutline1 to 8. Saving both without changing
                ' the form in between gives them identical outline values.
                My.Settings.Style1StackedFontOutline5 = CheckOutline5.Checked
                My.Settings.Style1StackedFontOutline6 = CheckOutline6.Checked
                My.Settings.Style1StackedFontOutline7 = CheckOutline7.Checked
                My.Settings.Style1StackedFontOutline8 = CheckOutline8.Checked
                ' Only BackColor of BtnFontColor1 to 8 is read. The buttons' ForeColor, Text and
                ' other properties play no part, so a colour shown only through one of those is
                ' not saved for Style 1.
                My.Settings.Style1StackedFontColor1 = BtnFontColor1.BackColor
                My.Settings.Style1StackedFontColor2 = BtnFontColor2.BackColor
                My.Settings.Style1StackedFontColor3 = BtnFontColor3.BackColor
                My.Settings.Style1StackedFontColor4 = BtnFontColor4.BackColor
                My.Settings.Style1StackedFontColor5 = BtnFontColor5.BackColor
                My.Settings.Style1StackedFontColor6 = BtnFontColor6.BackColor
                My.Settings.Style1StackedFontColor7 = BtnFontColor7.BackColor
                My.Settings.Style1StackedFontColor8 = BtnFontColor8.BackColor
                ' Button N feeds only setting N. BtnFillColor5's colour lands in
                ' Style1StackedFillColor5 and in no other Style1 setting, which keeps the layers
                ' of preset 1 aligned with those of preset 0.
                My.Settings.Style1StackedFillColor1 = BtnFillColor1.BackColor
                My.Settings.Style1StackedFillColor2 = BtnFillColor2.BackColor
                My.Settings.Style1StackedFillColor3 = BtnFillColor3.BackColor
                My.Settings.Style1StackedFillColor4 = BtnFillColor4.BackColor
                My.Settings.Style1StackedFillColor5 = BtnFillColor5.BackColor
                My.Settings.Style1StackedFillColor6 = BtnFillColor6.BackColor
                My.Settings.Style1StackedFillColor7 = BtnFillColor7.BackColor
                My.Settings.Style1StackedFillColor8 = BtnFillColor8.BackColor
                ' An index saved for preset 1 keeps its number even if the combo's items change
                ' later. This method never revisits stored presets; it only overwrites the one
                ' chosen by Style.
                My.Settings.Style1StackedFillPattern1 = CbxFillPattern1.SelectedIndex
                My.Settings.Style1StackedFillPattern2 = CbxFillPattern2.SelectedIndex
                My.Settings.Style1StackedFillPattern3 = CbxFillPattern3.SelectedIndex
                My.Settings.Style1StackedFillPattern4 = CbxFillPattern4.SelectedIndex
                My.Settings.Style1StackedFillPattern5 = CbxFillPattern5.SelectedIndex
                My.Settings.Style1StackedFillPattern6 = CbxFillPattern6.SelectedIndex
                My.Settings.Style1StackedFillPattern7 = CbxFillPattern7.SelectedIndex
                My.Settings.Style1StackedFillPattern8 = CbxFillPattern8.SelectedIndex
                ' Border colour buttons are separate from fill colour buttons. Preset 1 may store
                ' a border colour equal to or unlike the fill colour of the same layer, and no
                ' rule relates them here.
                My.Settings.Style1StackedBorderColor1 = BtnBorderColor1.BackColor
                My.Settings.Style1StackedBorderColor2 = BtnBorderColor2.BackColor
                My.Settings.Style1StackedBorderColor3 = BtnBorderColor3.BackColor
                My.Settings.Style1StackedBorderColor4 = BtnBorderColor4.BackColor
                My.Settings.Style1StackedBorderColor5 = BtnBorderColor5.BackColor
                My.Settings.Style1StackedBorderColor6 = BtnBorderColor6.BackColor
                My.Settings.Style1StackedBorderColor7 = BtnBorderColor7.BackColor
                My.Settings.Style1StackedBorderColor8 = BtnBorderColor8.BackColor
                ' Worked example: if CbxBorderPattern3 had 5 items when preset 1 stored 4, and
                ' later has only 4 items, the stored 4 points one past the last valid index, 3.
                ' Saving preset 1 again replaces it with a current index.
                My.Settings.Style1StackedBorderPattern1 = CbxBorderPattern1.SelectedIndex
                My.Settings.Style1StackedBorderPattern2 = CbxBorderPattern2.SelectedIndex
                My.Settings.Style1StackedBorderPattern3 = CbxBorderPattern3.SelectedIndex
                My.Settings.Style1StackedBorderPattern4 = CbxBorderPattern4.SelectedIndex
                My.Settings.Style1StackedBorderPattern5 = CbxBorderPattern5.SelectedIndex
                My.Settings.Style1StackedBorderPattern6 = CbxBorderPattern6.SelectedIndex
                My.Settings.Style1StackedBorderPattern7 = CbxBorderPattern7.SelectedIndex
                My.Settings.Style1StackedBorderPattern8 = CbxBorderPattern8.SelectedIndex
                ' Style 1 border styles use the same zero-based positions as Style 0. The same
                ' visible choice stores the same number in both presets as long as the item lists
                ' did not change between the two saves.
                My.Settings.Style1StackedBorderStyle1 = CbxBorderStyle1.SelectedIndex
                My.Settings.Style1StackedBorderStyle2 = CbxBorderStyle2.SelectedIndex
                My.Settings.Style1StackedBorderStyle3 = CbxBorderStyle3.SelectedIndex
                My.Settings.Style1StackedBorderStyle4 = CbxBorderStyle4.SelectedIndex
                My.Settings.Style1StackedBorderStyle5 = CbxBorderStyle5.SelectedIndex
                My.Settings.Style1StackedBorderStyle6 = CbxBorderStyle6.SelectedIndex
                My.Settings.Style1StackedBorderStyle7 = CbxBorderStyle7.SelectedIndex
                My.Settings.Style1StackedBorderStyle8 = CbxBorderStyle8.SelectedIndex
                ' Visible and Enabled are never checked. A layer whose controls are hidden or
                ' disabled still has its weight read and stored for preset 1, like every other
                ' layer.
                My.Settings.Style1StackedBorderWeight1 = UpDownBorderWeight1.Value
                My.Settings.Style1StackedBorderWeight2 = UpDownBorderWeight2.Value
                My.Settings.Style1StackedBorderWeight3 = UpDownBorderWeight3.Value
                My.Settings.Style1StackedBorderWeight4 = UpDownBorderWeight4.Value
                My.Settings.Style1StackedBorderWeight5 = UpDownBorderWeight5.Value
                My.Settings.Style1StackedBorderWeight6 = UpDownBorderWeight6.Value
                My.Settings.Style1StackedBorderWeight7 = UpDownBorderWeight7.Value
                My.Settings.Style1StackedBorderWeight8 = UpDownBorderWeight8.Value
                ' Every Case writes layer names last. Anything listening to
                ' My.Settings.PropertyChanged hears about these eight settings after the other 64
                ' of preset 1.
                My.Settings.Style1StackedLayerName1 = TxtLayerName1.Text
                My.Settings.Style1StackedLayerName2 = TxtLayerName2.Text
                My.Settings.Style1StackedLayerName3 = TxtLayerName3.Text
                My.Settings.Style1StackedLayerName4 = TxtLayerName4.Text
                My.Settings.Style1StackedLayerName5 = TxtLayerName5.Text
                My.Settings.Style1StackedLayerName6 = TxtLayerName6.Text
                My.Settings.Style1StackedLayerName7 = TxtLayerName7.Text
                ' Once this line runs, all 72 Style1 values describe the form as one snapshot,
                ' provided no assignment above was cancelled or raised an error.
                My.Settings.Style1StackedLayerName8 = TxtLayerName8.Text
            ' This block makes the same 72 writes under the Style2 prefix. It must list exactly
            ' the fields and layer numbers the other presets list.
            Case 2
                ' Preset 2 is filled from the same check boxes, buttons, combos, spinners and text
                ' boxes as the other presets. Only the Style argument decides which preset
                ' receives the snapshot.
                My.Settings.Style2StackedFontOutline1 = CheckOutline1.Checked
                My.Settings.Style2StackedFontOutline2 = CheckOutline2.Checked
                My.Settings.Style2StackedFontOutline3 = CheckOutline3.Checked
                My.Settings.Style2StackedFontOutline4 = CheckOutline4.Checked
                My.Settings.Style2StackedFontOutline5 = CheckOutline5.Checked
                My.Settings.Style2StackedFontOutline6 = CheckOutline6.Checked
                My.Settings.Style2StackedFontOutline7 = CheckOutline7.Checked
                My.Settings.Style2StackedFontOutline8 = CheckOutline8.Checked
                ' Trace for layer 3 of preset 2: the colour in BtnFontColor3.BackColor becomes
                ' Style2StackedFontColor3 with its red, green, blue and alpha parts unchanged.
                My.Settings.Style2StackedFontColor1 = BtnFontColor1.BackColor
                My.Settings.Style2StackedFontColor2 = BtnFontColor2.BackColor
                My.Settings.Style2StackedFontColor3 = BtnFontColor3.BackColor
                My.Settings.Style2StackedFontColor4 = BtnFontColor4.BackColor
                My.Settings.Style2StackedFontColor5 = BtnFontColor5.BackColor
                My.Settings.Style2StackedFontColor6 = BtnFontColor6.BackColor
                My.Settings.Style2StackedFontColor7 = BtnFontColor7.BackColor
                My.Settings.Style2StackedFontColor8 = BtnFontColor8.BackColor
                My.Settings.Style2StackedFillColor1 = BtnFillColor1.BackColor
                My.Settings.Style2StackedFillColor2 = BtnFillColor2.BackColor
                My.Settings.Style2StackedFillColor3 = BtnFillColor3.BackColor
                My.Settings.Style2StackedFillColor4 = BtnFillColor4.BackColor
                My.Settings.Style2StackedFillColor5 = BtnFillColor5.BackColor
                My.Settings.Style2StackedFillColor6 = BtnFillColor6.BackColor
                My.Settings.Style2StackedFillColor7 = BtnFillColor7.BackColor
                My.Settings.Style2StackedFillColor8 = BtnFillColor8.BackColor
                ' Only the position is kept, so renaming an entry in place leaves a stored preset
                ' 2 index pointing at that same entry, now under its new name.
                My.Settings.Style2StackedFillPattern1 = CbxFillPattern1.SelectedIndex
                My.Settings.Style2StackedFillPattern2 = CbxFillPattern2.SelectedIndex
                My.Settings.Style2StackedFillPattern3 = CbxFillPattern3.SelectedIndex
                My.Settings.Style2StackedFillPattern4 = CbxFillPattern4.SelectedIndex
                My.Settings.Style2StackedFillPattern5 = CbxFillPattern5.SelectedIndex
                My.Settings.Style2StackedFillPattern6 = CbxFillPattern6.SelectedIndex
                My.Settings.Style2StackedFillPattern7 = CbxFillPattern7.SelectedIndex
                My.Settings.Style2StackedFillPattern8 = CbxFillPattern8.SelectedIndex
                My.Settings.Style2StackedBorderColor1 = BtnBorderColor1.BackColor
                My.Settings.Style2StackedBorderColor2 = BtnBorderColor2.BackColor
                My.Settings.Style2StackedBorderColor3 = BtnBorderColor3.BackColor
                My.Settings.Style2StackedBorderColor4 = BtnBorderColor4.BackColor
                My.Settings.Style2StackedBorderColor5 = BtnBorderColor5.BackColor
                My.Settings.Style2StackedBorderColor6 = BtnBorderColor6.BackColor
                My.Settings.Style2StackedBorderColor7 = BtnBorderColor7.BackColor
                My.Settings.Style2StackedBorderColor8 = BtnBorderColor8.BackColor
                ' Border pattern and fill pattern come from separate combos, CbxBorderPatternN and
                ' CbxFillPatternN, and may hold different indexes for the same layer of preset 2.
                My.Settings.Style2StackedBorderPattern1 = CbxBorderPattern1.SelectedIndex
                My.Settings.Style2StackedBorderPattern2 = CbxBorderPattern2.SelectedIndex
                My.Settings.Style2StackedBorderPattern3 = CbxBorderPattern3.SelectedIndex
                My.Settings.Style2StackedBorderPattern4 = CbxBorderPattern4.SelectedIndex
                My.Settings.Style2StackedBorderPattern5 = CbxBorderPattern5.SelectedIndex
                My.Settings.Style2StackedBorderPattern6 = CbxBorderPattern6.SelectedIndex
                My.Settings.Style2StackedBorderPattern7 = CbxBorderPattern7.SelectedIndex
                My.Settings.Style2StackedBorderPattern8 = CbxBorderPattern8.SelectedIndex
                My.Settings.Style2StackedBorderStyle1 = CbxBorderStyle1.SelectedIndex
                My.Settings.Style2StackedBorderStyle2 = CbxBorderStyle2.SelectedIndex
                My.Settings.Style2StackedBorderStyle3 = CbxBorderStyle3.SelectedIndex
                My.Settings.Style2StackedBorderStyle4 = CbxBorderStyle4.SelectedIndex
                My.Settings.Style2StackedBorderStyle5 = CbxBorderStyle5.SelectedIndex
                My.Settings.Style2StackedBorderStyle6 = CbxBorderStyle6.SelectedIndex
                My.Settings.Style2StackedBorderStyle7 = CbxBorderStyle7.SelectedIndex
                My.Settings.Style2StackedBorderStyle8 = CbxBorderStyle8.SelectedIndex
                ' Preset 2 weights are read from the same UpDownBorderWeight1 to 8 as every other
                ' preset, so a weight set once and left alone is stored identically in each preset
                ' saved afterwards.
                My.Settings.Style2StackedBorderWeight1 = UpDownBorderWeight1.Value
                My.Settings.Style2StackedBorderWeight2 = UpDownBorderWeight2.Value
                My.Settings.Style2StackedBorderWeight3 = UpDownBorderWeight3.Value
                My.Settings.Style2StackedBorderWeight4 = UpDownBorderWeight4.Value
                My.Settings.Style2StackedBorderWeight5 = UpDownBorderWeight5.Value
                My.Settings.Style2StackedBorderWeight6 = UpDownBorderWeight6.Value
                My.Settings.Style2StackedBorderWeight7 = UpDownBorderWeight7.Value
                My.Settings.Style2StackedBorderWeight8 = UpDownBorderWeight8.Value
                My.Settings.Style2StackedLayerName1 = TxtLayerName1.Text
                My.Settings.Style2StackedLayerName2 = TxtLayerName2.Text
                My.Settings.Style2StackedLayerName3 = TxtLayerName3.Text
                My.Settings.Style2StackedLayerName4 = TxtLayerName4.Text
                My.Settings.Style2StackedLayerName5 = TxtLayerName5.Text
                My.Settings.Style2StackedLayerName6 = TxtLayerName6.Text
                My.Settings.Style2StackedLayerName7 = TxtLayerName7.Text
                ' When this line completes, only the 72 Style2 settings have been assigned by this
                ' call. Presets 0, 1, 3 and 4 are untouched.
                My.Settings.Style2StackedLayerName8 = TxtLayerName8.Text
            ' This block makes the same 72 writes under the Style3 prefix. It must stay in step
            ' with the other four Cases.
            Case 3
                ' An exception raised by any assignment stops the method at that line. Style3
                ' values written before it stay changed, and the later ones keep their old values,
                ' because nothing here restores them.
                My.Settings.Style3StackedFontOutline1 = CheckOutline1.Checked
                My.Settings.Style3StackedFontOutline2 = CheckOutline2.Checked
                My.Settings.Style3StackedFontOutline3 = CheckOutline3.Checked
                My.Settings.Style3StackedFontOutline4 = CheckOutline4.Checked
                My.Settings.Style3StackedFontOutline5 = CheckOutline5.Checked
                My.Settings.Style3StackedFontOutline6 = CheckOutline6.Checked
                My.Settings.Style3StackedFontOutline7 = CheckOutline7.Checked
                My.Settings.Style3StackedFontOutline8 = CheckOutline8.Checked
                My.Settings.Style3StackedFontColor1 = BtnFontColor1.BackColor
                My.Settings.Style3StackedFontColor2 = BtnFontColor2.BackColor
                My.Settings.Style3StackedFontColor3 = BtnFontColor3.BackColor
                My.Settings.Style3StackedFontColor4 = BtnFontColor4.BackColor
                My.Settings.Style3StackedFontColor5 = BtnFontColor5.BackColor
                My.Settings.Style3StackedFontColor6 = BtnFontColor6.BackColor
                My.Settings.Style3StackedFontColor7 = BtnFontColor7.BackColor
                My.Settings.Style3StackedFontColor8 = BtnFontColor8.BackColor
                ' Fill colours for preset 3 follow the font colours but are independent of them. A
                ' layer may store the same Color in both, and nothing here enforces or prevents
                ' that.
                My.Settings.Style3StackedFillColor1 = BtnFillColor1.BackColor
                My.Settings.Style3StackedFillColor2 = BtnFillColor2.BackColor
                My.Settings.Style3StackedFillColor3 = BtnFillColor3.BackColor
                My.Settings.Style3StackedFillColor4 = BtnFillColor4.BackColor
                My.Settings.Style3StackedFillColor5 = BtnFillColor5.BackColor
                My.Settings.Style3StackedFillColor6 = BtnFillColor6.BackColor
                My.Settings.Style3StackedFillColor7 = BtnFillColor7.BackColor
                My.Settings.Style3StackedFillColor8 = BtnFillColor8.BackColor
                My.Settings.Style3StackedFillPattern1 = CbxFillPattern1.SelectedIndex
                My.Settings.Style3StackedFillPattern2 = CbxFillPattern2.SelectedIndex
                My.Settings.Style3StackedFillPattern3 = CbxFillPattern3.SelectedIndex
                My.Settings.Style3StackedFillPattern4 = CbxFillPattern4.SelectedIndex
                My.Settings.Style3StackedFillPattern5 = CbxFillPattern5.SelectedIndex
                My.Settings.Style3StackedFillPattern6 = CbxFillPattern6.SelectedIndex
                My.Settings.Style3StackedFillPattern7 = CbxFillPattern7.SelectedIndex
                My.Settings.Style3StackedFillPattern8 = CbxFillPattern8.SelectedIndex
                My.Settings.Style3StackedBorderColor1 = BtnBorderColor1.BackColor
                My.Settings.Style3StackedBorderColor2 = BtnBorderColor2.BackColor
                My.Settings.Style3StackedBorderColor3 = BtnBorderColor3.BackColor
                My.Settings.Style3StackedBorderColor4 = BtnBorderColor4.BackColor
                My.Settings.Style3StackedBorderColor5 = BtnBorderColor5.BackColor
                My.Settings.Style3StackedBorderColor6 = BtnBorderColor6.BackColor
                My.Settings.Style3StackedBorderColor7 = BtnBorderColor7.BackColor
                My.Settings.Style3StackedBorderColor8 = BtnBorderColor8.BackColor
                ' For preset 3, a 0 in Style3StackedBorderPattern2 and a 0 in
                ' Style3StackedBorderStyle2 both mean first entry, but of two different lists,
                ' CbxBorderPatternN and CbxBorderStyleN, so they are not the same choice.
                My.Settings.Style3StackedBorderPattern1 = CbxBorderPattern1.SelectedIndex
                My.Settings.Style3StackedBorderPattern2 = CbxBorderPattern2.SelectedIndex
                My.Settings.Style3StackedBorderPattern3 = CbxBorderPattern3.SelectedIndex
                My.Settings.Style3StackedBorderPattern4 = CbxBorderPattern4.SelectedIndex
                My.Settings.Style3StackedBorderPattern5 = CbxBorderPattern5.SelectedIndex
                My.Settings.Style3StackedBorderPattern6 = CbxBorderPattern6.SelectedIndex
                My.Settings.Style3StackedBorderPattern7 = CbxBorderPattern7.SelectedIndex
                My.Settings.Style3StackedBorderPattern8 = CbxBorderPattern8.SelectedIndex
                My.Settings.Style3StackedBorderStyle1 = CbxBorderStyle1.SelectedIndex
                My.Settings.Style3StackedBorderStyle2 = CbxBorderStyle2.SelectedIndex
                My.Settings.Style3StackedBorderStyle3 = CbxBorderStyle3.SelectedIndex
                My.Settings.Style3StackedBorderStyle4 = CbxBorderStyle4.SelectedIndex
                My.Settings.Style3StackedBorderStyle5 = CbxBorderStyle5.SelectedIndex
                My.Settings.Style3StackedBorderStyle6 = CbxBorderStyle6.SelectedIndex
                My.Settings.Style3StackedBorderStyle7 = CbxBorderStyle7.SelectedIndex
                My.Settings.Style3StackedBorderStyle8 = CbxBorderStyle8.SelectedIndex
                My.Settings.Style3StackedBorderWeight1 = UpDownBorderWeight1.Value
                My.Settings.Style3StackedBorderWeight2 = UpDownBorderWeight2.Value
                My.Settings.Style3StackedBorderWeight3 = UpDownBorderWeight3.Value
                My.Settings.Style3StackedBorderWeight4 = UpDownBorderWeight4.Value
                My.Settings.Style3StackedBorderWeight5 = UpDownBorderWeight5.Value
                My.Settings.Style3StackedBorderWeight6 = UpDownBorderWeight6.Value
                My.Settings.Style3StackedBorderWeight7 = UpDownBorderWeight7.Value
                My.Settings.Style3StackedBorderWeight8 = UpDownBorderWeight8.Value
                ' Text is copied at call time. Edits made in TxtLayerName1 to 8 after this call do
                ' not reach preset 3 unless the method runs again with Style 3.
                My.Settings.Style3StackedLayerName1 = TxtLayerName1.Text
                My.Settings.Style3StackedLayerName2 = TxtLayerName2.Text
                My.Settings.Style3StackedLayerName3 = TxtLayerName3.Text
                My.Settings.Style3StackedLayerName4 = TxtLayerName4.Text
                My.Settings.Style3StackedLayerName5 = TxtLayerName5.Text
                My.Settings.Style3StackedLayerName6 = TxtLayerName6.Text
                My.Settings.Style3StackedLayerName7 = TxtLayerName7.Text
                My.Settings.Style3StackedLayerName8 = TxtLayerName8.Text
            ' This block makes the same 72 writes under the Style4 prefix, the highest preset
            ' index handled. Style values above 4 fall through the Select and save nothing.
            Case 4
                ' All five presets share one My.Settings object. A later My.Settings.Save writes
                ' them together, while My.Settings.Reload before that would replace these
                ' in-memory assignments with the values last persisted.
                My.Settings.Style4StackedFontOutline1 = CheckOutline1.Checked
                My.Settings.Style4StackedFontOutline2 = CheckOutline2.Checked
                My.Settings.Style4StackedFontOutline3 = CheckOutline3.Checked
                My.Settings.Style4StackedFontOutline4 = CheckOutline4.Checked
                My.Settings.Style4StackedFontOutline5 = CheckOutline5.Checked
                My.Settings.Style4StackedFontOutline6 = CheckOutline6.Checked
                My.Settings.Style4StackedFontOutline7 = CheckOutline7.Checked
                My.Settings.Style4StackedFontOutline8 = CheckOutline8.Checked
                ' Preset 4 takes its colours from the same buttons as the other presets. Two
                ' presets saved back to back without changing the buttons hold identical colours.
                My.Settings.Style4StackedFontColor1 = BtnFontColor1.BackColor
                My.Settings.Style4StackedFontColor2 = BtnFontColor2.BackColor
                My.Settings.Style4StackedFontColor3 = BtnFontColor3.BackColor
                My.Settings.Style4StackedFontColor4 = BtnFontColor4.BackColor
                My.Settings.Style4StackedFontColor5 = BtnFontColor5.BackColor
                My.Settings.Style4StackedFontColor6 = BtnFontColor6.BackColor
                My.Settings.Style4StackedFontColor7 = BtnFontColor7.BackColor
                My.Settings.Style4StackedFontColor8 = BtnFontColor8.BackColor
                My.Settings.Style4StackedFillColor1 = BtnFillColor1.BackColor
                My.Settings.Style4StackedFillColor2 = BtnFillColor2.BackColor
                My.Settings.Style4StackedFillColor3 = BtnFillColor3.BackColor
                My.Settings.Style4StackedFillColor4 = BtnFillColor4.BackColor
                My.Settings.Style4StackedFillColor5 = BtnFillColor5.BackColor
                My.Settings.Style4StackedFillColor6 = BtnFillColor6.BackColor
                My.Settings.Style4StackedFillColor7 = BtnFillColor7.BackColor
                My.Settings.Style4StackedFillColor8 = BtnFillColor8.BackColor
                My.Settings.Style4StackedFillPattern1 = CbxFillPattern1.SelectedIndex
                My.Settings.Style4StackedFillPattern2 = CbxFillPattern2.SelectedIndex
                My.Settings.Style4StackedFillPattern3 = CbxFillPattern3.SelectedIndex
                My.Settings.Style4StackedFillPattern4 = CbxFillPattern4.SelectedIndex
                My.Settings.Style4StackedFillPattern5 = CbxFillPattern5.SelectedIndex
                My.Settings.Style4StackedFillPattern6 = CbxFillPattern6.SelectedIndex
                My.Settings.Style4StackedFillPattern7 = CbxFillPattern7.SelectedIndex
                My.Settings.Style4StackedFillPattern8 = CbxFillPattern8.SelectedIndex
                My.Settings.Style4StackedBorderColor1 = BtnBorderColor1.BackColor
                My.Settings.Style4StackedBorderColor2 = BtnBorderColor2.BackColor
                My.Settings.Style4StackedBorderColor3 = BtnBorderColor3.BackColor
                My.Settings.Style4StackedBorderColor4 = BtnBorderColor4.BackColor
                My.Settings.Style4StackedBorderColor5 = BtnBorderColor5.BackColor
                My.Settings.Style4StackedBorderColor6 = BtnBorderColor6.BackColor
                My.Settings.Style4StackedBorderColor7 = BtnBorderColor7.BackColor
                My.Settings.Style4StackedBorderColor8 = BtnBorderColor8.BackColor
                ' Border pattern indexes for preset 4 mean something only against the item lists
                ' at the time of saving. Changing those lists later affects preset 4 just as it
                ' affects presets 0 to 3.
                My.Settings.Style4StackedBorderPattern1 = CbxBorderPattern1.SelectedIndex
                My.Settings.Style4StackedBorderPattern2 = CbxBorderPattern2.SelectedIndex
                My.Settings.Style4StackedBorderPattern3 = CbxBorderPattern3.SelectedIndex
                My.Settings.Style4StackedBorderPattern4 = CbxBorderPattern4.SelectedIndex
                My.Settings.Style4StackedBorderPattern5 = CbxBorderPattern5.SelectedIndex
                My.Settings.Style4StackedBorderPattern6 = CbxBorderPattern6.SelectedIndex
                My.Settings.Style4StackedBorderPattern7 = CbxBorderPattern7.SelectedIndex
                My.Settings.Style4StackedBorderPattern8 = CbxBorderPattern8.SelectedIndex
                My.Settings.Style4StackedBorderStyle1 = CbxBorderStyle1.SelectedIndex
                My.Settings.Style4StackedBorderStyle2 = CbxBorderStyle2.SelectedIndex
                My.Settings.Style4StackedBorderStyle3 = CbxBorderStyle3.SelectedIndex
                My.Settings.Style4StackedBorderStyle4 = CbxBorderStyle4.SelectedIndex
                My.Settings.Style4StackedBorderStyle5 = CbxBorderStyle5.SelectedIndex
                My.Settings.Style4StackedBorderStyle6 = CbxBorderStyle6.SelectedIndex
                My.Settings.Style4StackedBorderStyle7 = CbxBorderStyle7.SelectedIndex
                My.Settings.Style4StackedBorderStyle8 = CbxBorderStyle8.SelectedIndex
                ' The weight assigned is whatever Value held when this line ran. As in every Case,
                ' the eight weights are read one by one and not checked against each other.
                My.Settings.Style4StackedBorderWeight1 = UpDownBorderWeight1.Value
                My.Settings.Style4StackedBorderWeight2 = UpDownBorderWeight2.Value
                My.Settings.Style4StackedBorderWeight3 = UpDownBorderWeight3.Value
                My.Settings.Style4StackedBorderWeight4 = UpDownBorderWeight4.Value
                My.Settings.Style4StackedBorderWeight5 = UpDownBorderWeight5.Value
                My.Settings.Style4StackedBorderWeight6 = UpDownBorderWeight6.Value
                My.Settings.Style4StackedBorderWeight7 = UpDownBorderWeight7.Value
                My.Settings.Style4StackedBorderWeight8 = UpDownBorderWeight8.Value
                My.Settings.Style4StackedLayerName1 = TxtLayerName1.Text
                My.Settings.Style4StackedLayerName2 = TxtLayerName2.Text
                My.Settings.Style4StackedLayerName3 = TxtLayerName3.Text
                My.Settings.Style4StackedLayerName4 = TxtLayerName4.Text
                My.Settings.Style4StackedLayerName5 = TxtLayerName5.Text
                My.Settings.Style4StackedLayerName6 = TxtLayerName6.Text
                My.Settings.Style4StackedLayerName7 = TxtLayerName7.Text
                ' This is the final write for the highest preset. When it completes, preset 4
                ' holds the form as one snapshot beside the other four presets, which differ from
                ' it only in what the form showed at their own saves.
                My.Settings.Style4StackedLayerName8 = TxtLayerName8.Text
        End Select
    End Sub

End Class
