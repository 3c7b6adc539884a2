Partial Public Class FrmChtStacked
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Overwrites all 72 active stacked-chart settings with the values of preset Style. That is
    ''' nine properties for each of eight layers: 9 x 8 = 72. This method only assigns to
    ''' My.Settings and never calls My.Settings.Save. The new active values therefore stay in memory
    ''' until something else persists them, and a settings reload before that brings back the
    ''' previous active values.
    ''' </summary>
    Private Sub SettingsSaveAsActive(Style As Integer)

        ' Only 0 through 4 match a case and there is no Case Else, so any other value, negative or
        ' 5 and above, leaves every active setting as it was and raises no error. Visual Basic
        ' does not fall through from one case to the next, so each call reads exactly one preset.
        Select Case Style
            ' Each target is paired with the source that has the same layer number, for example
            ' StyleActiveStackedFillColor3 from Style0StackedFillColor3. A mismatched suffix would
            ' compile and run without complaint, but it would move one layer's value onto another
            ' layer.
            Case 0
                ' Every case must assign the same 72 targets. If a per-layer property is added to
                ' the presets, one line has to go into each of the five cases. A case that skips
                ' it keeps the active value from whichever preset was applied before, so the
                ' active set ends up as a mix of two presets.
                My.Settings.StyleActiveStackedFontOutline1 = My.Settings.Style0StackedFontOutline1
                ' The outline targets go from layer 1, set just above, through layer 8 with one
                ' line per layer, so layer k of the active set always takes layer k of the preset.
                ' With Style = 0, for example, StyleActiveStackedFontOutline5 ends up holding
                ' whatever Style0StackedFontOutline5 holds when this line runs.
                My.Settings.StyleActiveStackedFontOutline2 = My.Settings.Style0StackedFontOutline2
                My.Settings.StyleActiveStackedFontOutline3 = My.Settings.Style0StackedFontOutline3
                My.Settings.StyleActiveStackedFontOutline4 = My.Settings.Style0StackedFontOutline4
                My.Settings.StyleActiveStackedFontOutline5 = My.Settings.Style0StackedFontOutline5
                My.Settings.StyleActiveStackedFontOutline6 = My.Settings.Style0StackedFontOutline6
                My.Settings.StyleActiveStackedFontOutline7 = My.Settings.Style0StackedFontOutline7
                My.Settings.StyleActiveStackedFontOutline8 = My.Settings.Style0StackedFontOutline8
                ' Font colours are assignments 9 to 16 of the 72 in this case. Each line moves one
                ' setting on its own and does not depend on the outline value assigned just above.
                ' A preset can pair any outline with any font colour, and the active set receives
                ' both as the preset stores them.
                My.Settings.StyleActiveStackedFontColor1 = My.Settings.Style0StackedFontColor1
                My.Settings.StyleActiveStackedFontColor2 = My.Settings.Style0StackedFontColor2
                My.Settings.StyleActiveStackedFontColor3 = My.Settings.Style0StackedFontColor3
                My.Settings.StyleActiveStackedFontColor4 = My.Settings.Style0StackedFontColor4
                ' Each line is a plain property set on My.Settings. It runs even when the active
                ' value already equals the preset value, so the method never skips a layer as
                ' unchanged. Any code that reacts to a setting being changed can therefore be
                ' triggered by each of these assignments, not just once per call.
                My.Settings.StyleActiveStackedFontColor5 = My.Settings.Style0StackedFontColor5
                My.Settings.StyleActiveStackedFontColor6 = My.Settings.Style0StackedFontColor6
                My.Settings.StyleActiveStackedFontColor7 = My.Settings.Style0StackedFontColor7
                ' After this line all 16 font settings of preset 0, outline and colour for eight
                ' layers, are in the active set.
                My.Settings.StyleActiveStackedFontColor8 = My.Settings.Style0StackedFontColor8
                ' The order of assignments inside a case has no effect on the result. Every source
                ' is a Style-n setting and every target is an Active setting, so no line reads a
                ' value that an earlier line in the same case has written.
                My.Settings.StyleActiveStackedFillColor1 = My.Settings.Style0StackedFillColor1
                ' Preset 0 settings appear only on the right-hand side, so this method reads them
                ' and never writes them. If preset 0 is applied and the active fill colours are
                ' then edited, Style0StackedFillColor1 to 8 keep their values. A later call with
                ' Style = 0 puts those preset values back over the edits.
                My.Settings.StyleActiveStackedFillColor2 = My.Settings.Style0StackedFillColor2
                My.Settings.StyleActiveStackedFillColor3 = My.Settings.Style0StackedFillColor3
                My.Settings.StyleActiveStackedFillColor4 = My.Settings.Style0StackedFillColor4
                My.Settings.StyleActiveStackedFillColor5 = My.Settings.Style0StackedFillColor5
                My.Settings.StyleActiveStackedFillColor6 = My.Settings.Style0StackedFillColor6
                My.Settings.StyleActiveStackedFillColor7 = My.Settings.Style0StackedFillColor7
                My.Settings.StyleActiveStackedFillColor8 = My.Settings.Style0StackedFillColor8
                ' Fill patterns are assignments 25 to 32. Within this method, fill colour and fill
                ' pattern for the same layer always come from the same preset in the same call.
                ' After Style = 0, layer 4 has both Style0StackedFillColor4 and
                ' Style0StackedFillPattern4, and no call here can take one of them from preset 0
                ' and the other from a different preset.
                My.Settings.StyleActiveStackedFillPattern1 = My.Settings.Style0StackedFillPattern1
                My.Settings.StyleActiveStackedFillPattern2 = My.Settings.Style0StackedFillPattern2
                My.Settings.StyleActiveStackedFillPattern3 = My.Settings.Style0StackedFillPattern3
                My.Settings.StyleActiveStackedFillPattern4 = My.Settings.Style0StackedFillPattern4
                My.Settings.StyleActiveStackedFillPattern5 = My.Settings.Style0StackedFillPattern5
                My.Settings.StyleActiveStackedFillPattern6 = My.Settings.Style0StackedFillPattern6
                My.Settings.StyleActiveStackedFillPattern7 = My.Settings.Style0StackedFillPattern7
                My.Settings.StyleActiveStackedFillPattern8 = My.Settings.Style0StackedFillPattern8
                ' The border block holds four properties per layer (colour, pattern, style and
                ' weight). That makes 4 x 8 = 32 of the 72 assignments in each case, against 8
                ' each for font outline, font colour, fill colour, fill pattern and layer name.
                My.Settings.StyleActiveStackedBorderColor1 = My.Settings.Style0StackedBorderColor1
                ' Border colours are assignments 33 to 40. Like every line here, each is a
                ' separate statement with no error handling around it. If a setter threw partway
                ' through a case, the active values already assigned in that case would stay
                ' changed, and the ones below it would keep their previous values.
                My.Settings.StyleActiveStackedBorderColor2 = My.Settings.Style0StackedBorderColor2
                My.Settings.StyleActiveStackedBorderColor3 = My.Settings.Style0StackedBorderColor3
                My.Settings.StyleActiveStackedBorderColor4 = My.Settings.Style0StackedBorderColor4
                My.Settings.StyleActiveStackedBorderColor5 = My.Settings.Style0StackedBorderColor5
                My.Settings.StyleActiveStackedBorderColor6 = My.Settings.Style0StackedBorderColor6
                My.Settings.StyleActiveStackedBorderColor7 = My.Settings.Style0StackedBorderColor7
                My.Settings.StyleActiveStackedBorderColor8 = My.Settings.Style0StackedBorderColor8
                ' Border patterns are assignments 41 to 48. The value moved is whatever the preset
                ' currently holds. Nothing here checks it against a range or a list, so any
                ' pattern value stored in preset 0 becomes the active pattern as it is.
                My.Settings.StyleActiveStackedBorderPattern1 = My.Settings.Style0StackedBorderPattern1
                My.Settings.StyleActiveStackedBorderPattern2 = My.Settings.Style0StackedBorderPattern2
                My.Settings.StyleActiveStackedBorderPattern3 = My.Settings.Style0StackedBorderPattern3
                My.Settings.StyleActiveStackedBorderPattern4 = My.Settings.Style0StackedBorderPattern4
                My.Settings.StyleActiveStackedBorderPattern5 = My.Settings.Style0StackedBorderPattern5
                My.Settings.StyleActiveStackedBorderPattern6 = My.Settings.Style0StackedBorderPattern6
                My.Settings.StyleActiveStackedBorderPattern7 = My.Settings.Style0StackedBorderPattern7
                My.Settings.StyleActiveStackedBorderPattern8 = My.Settings.Style0StackedBorderPattern8
                ' Border styles are assignments 49 to 56. Border style and border weight are
                ' separate settings for each layer, so a preset can differ from another in one
                ' without the other, and this method carries both across as stored.
                My.Settings.StyleActiveStackedBorderStyle1 = My.Settings.Style0StackedBorderStyle1
                My.Settings.StyleActiveStackedBorderStyle2 = My.Settings.Style0StackedBorderStyle2
                My.Settings.StyleActiveStackedBorderStyle3 = My.Settings.Style0StackedBorderStyle3
                My.Settings.StyleActiveStackedBorderStyle4 = My.Settings.Style0StackedBorderStyle4
                My.Settings.StyleActiveStackedBorderStyle5 = My.Settings.Style0StackedBorderStyle5
                My.Settings.StyleActiveStackedBorderStyle6 = My.Settings.Style0StackedBorderStyle6
                My.Settings.StyleActiveStackedBorderStyle7 = My.Settings.Style0StackedBorderStyle7
                My.Settings.StyleActiveStackedBorderStyle8 = My.Settings.Style0StackedBorderStyle8
                ' Border weights are assignments 57 to 64. The weight goes across as the preset
                ' stores it, with no scaling or clamping. With Style = 0, for example, layer 7
                ' gets Style0StackedBorderWeight7 unchanged.
                My.Settings.StyleActiveStackedBorderWeight1 = My.Settings.Style0StackedBorderWeight1
                My.Settings.StyleActiveStackedBorderWeight2 = My.Settings.Style0StackedBorderWeight2
                My.Settings.StyleActiveStackedBorderWeight3 = My.Settings.Style0StackedBorderWeight3
                My.Settings.StyleActiveStackedBorderWeight4 = My.Settings.Style0StackedBorderWeight4
                My.Settings.StyleActiveStackedBorderWeight5 = My.Settings.Style0StackedBorderWeight5
                My.Settings.StyleActiveStackedBorderWeight6 = My.Settings.Style0StackedBorderWeight6
                My.Settings.StyleActiveStackedBorderWeight7 = My.Settings.Style0StackedBorderWeight7
                ' This line completes the border block. After it, 64 of the 72 active settings for
                ' preset 0 are in place and only the eight layer names remain.
                My.Settings.StyleActiveStackedBorderWeight8 = My.Settings.Style0StackedBorderWeight8
                ' Layer names belong to the preset just like the colours and patterns. Applying
                ' any preset therefore also replaces the layer names in the active set, including
                ' names that were entered there by hand.
                My.Settings.StyleActiveStackedLayerName1 = My.Settings.Style0StackedLayerName1
                ' Layer names are assignments 65 to 72, the last group in every case. Layer 1 was
                ' set just above, and these lines cover layers 2 to 8 in order.
                My.Settings.StyleActiveStackedLayerName2 = My.Settings.Style0StackedLayerName2
                My.Settings.StyleActiveStackedLayerName3 = My.Settings.Style0StackedLayerName3
                My.Settings.StyleActiveStackedLayerName4 = My.Settings.Style0StackedLayerName4
                My.Settings.StyleActiveStackedLayerName5 = My.Settings.Style0StackedLayerName5
                My.Settings.StyleActiveStackedLayerName6 = My.Settings.Style0StackedLayerName6
                My.Settings.StyleActiveStackedLayerName7 = My.Settings.Style0StackedLayerName7
                ' After this last assignment, control leaves the Select and the Sub returns.
                ' Nothing in this method redraws the chart or refreshes a control. The form shows
                ' the new active values only once other code reads these settings again.
                My.Settings.StyleActiveStackedLayerName8 = My.Settings.Style0StackedLayerName8
            ' Same 72 assignments as Case 0, reading only Style1 settings. Between cases the only
            ' difference is the digit after Style on the right-hand side, so comparing two cases
            ' line by line should show nothing else.
            Case 1
                ' Trace for Style = 1: the Select compares the value with 0, finds no match, then
                ' matches Case 1, and each line from here to the end of the case runs once.
                ' Whatever preset was active before, all 72 targets now receive preset 1 values,
                ' so none of the earlier preset's values remain in them.
                My.Settings.StyleActiveStackedFontOutline1 = My.Settings.Style1StackedFontOutline1
                My.Settings.StyleActiveStackedFontOutline2 = My.Settings.Style1StackedFontOutline2
                My.Settings.StyleActiveStackedFontOutline3 = My.Settings.Style1StackedFontOutline3
                My.Settings.StyleActiveStackedFontOutline4 = My.Settings.Style1StackedFontOutline4
                My.Settings.StyleActiveStackedFontOutline5 = My.Settings.Style1StackedFontOutline5
                My.Settings.StyleActiveStackedFontOutline6 = My.Settings.Style1StackedFontOutline6
                My.Settings.StyleActiveStackedFontOutline7 = My.Settings.Style1StackedFontOutline7
                My.Settings.StyleActiveStackedFontOutline8 = My.Settings.Style1StackedFontOutline8
                ' These are the font colours from preset 1. Once assigned, an active setting keeps
                ' its value even if Style1StackedFontColor1 to 8 are changed later. The active set
                ' picks up a preset's newer values only when this method runs again with that
                ' index.
                My.Settings.StyleActiveStackedFontColor1 = My.Settings.Style1StackedFontColor1
                My.Settings.StyleActiveStackedFontColor2 = My.Settings.Style1StackedFontColor2
                My.Settings.StyleActiveStackedFontColor3 = My.Settings.Style1StackedFontColor3
                My.Settings.StyleActiveStackedFontColor4 = My.Settings.Style1StackedFontColor4
                My.Settings.StyleActiveStackedFontColor5 = My.Settings.Style1StackedFontColor5
                My.Settings.StyleActiveStackedFontColor6 = My.Settings.Style1StackedFontColor6
                My.Settings.StyleActiveStackedFontColor7 = My.Settings.Style1StackedFontColor7
                My.Settings.StyleActiveStackedFontColor8 = My.Settings.Style1StackedFontColor8
                ' These are the fill colours from preset 1, assignments 17 to 24. Calling this
                ' method twice in a row with Style = 1 gives the same active values as calling it
                ' once. No line reads an active setting, and this method does not modify the
                ' preset values between the two calls.
                My.Settings.StyleActiveStackedFillColor1 = My.Settings.Style1StackedFillColor1
                My.Settings.StyleActiveStackedFillColor2 = My.Settings.Style1StackedFillColor2
                My.Settings.StyleActiveStackedFillColor3 = My.Settings.Style1StackedFillColor3
                My.Settings.StyleActiveStackedFillColor4 = My.Settings.Style1StackedFillColor4
                My.Settings.StyleActiveStackedFillColor5 = My.Settings.Style1StackedFillColor5
                My.Settings.StyleActiveStackedFillColor6 = My.Settings.Style1StackedFillColor6
                My.Settings.StyleActiveStackedFillColor7 = My.Settings.Style1StackedFillColor7
                My.Settings.StyleActiveStackedFillColor8 = My.Settings.Style1StackedFillColor8
                My.Settings.StyleActiveStackedFillPattern1 = My.Settings.Style1StackedFillPattern1
                My.Settings.StyleActiveStackedFillPattern2 = My.Settings.Style1StackedFillPattern2
                My.Settings.StyleActiveStackedFillPattern3 = My.Settings.Style1StackedFillPattern3
                My.Settings.StyleActiveStackedFillPattern4 = My.Settings.Style1StackedFillPattern4
                My.Settings.StyleActiveStackedFillPattern5 = My.Settings.Style1StackedFillPattern5
                My.Settings.StyleActiveStackedFillPattern6 = My.Settings.Style1StackedFillPattern6
                My.Settings.StyleActiveStackedFillPattern7 = My.Settings.Style1StackedFillPattern7
                My.Settings.StyleActiveStackedFillPattern8 = My.Settings.Style1StackedFillPattern8
                ' The border block for preset 1 starts here with colours for layers 1 to 8.
                ' Pattern, style and weight for the same eight layers follow in that order.
                My.Settings.StyleActiveStackedBorderColor1 = My.Settings.Style1StackedBorderColor1
                My.Settings.StyleActiveStackedBorderColor2 = My.Settings.Style1StackedBorderColor2
                My.Settings.StyleActiveStackedBorderColor3 = My.Settings.Style1StackedBorderColor3
                My.Settings.StyleActiveStackedBorderColor4 = My.Settings.Style1StackedBorderColor4
                My.Settings.StyleActiveStackedBorderColor5 = My.Settings.Style1StackedBorderColor5
                My.Settings.StyleActiveStackedBorderColor6 = My.Settings.Style1StackedBorderColor6
                My.Settings.StyleActiveStackedBorderColor7 = My.Settings.Style1StackedBorderColor7
                My.Settings.StyleActiveStackedBorderColor8 = My.Settings.Style1StackedBorderColor8
                My.Settings.StyleActiveStackedBorderPattern1 = My.Settings.Style1StackedBorderPattern1
                My.Settings.StyleActiveStackedBorderPattern2 = My.Settings.Style1StackedBorderPattern2
                My.Settings.StyleActiveStackedBorderPattern3 = My.Settings.Style1StackedBorderPattern3
                My.Settings.StyleActiveStackedBorderPattern4 = My.Settings.Style1StackedBorderPattern4
                My.Settings.StyleActiveStackedBorderPattern5 = My.Settings.Style1StackedBorderPattern5
                My.Settings.StyleActiveStackedBorderPattern6 = My.Settings.Style1StackedBorderPattern6
                My.Settings.StyleActiveStackedBorderPattern7 = My.Settings.Style1StackedBorderPattern7
                My.Settings.StyleActiveStackedBorderPattern8 = My.Settings.Style1StackedBorderPattern8
                ' These are the border styles from preset 1. Only the StyleActiveStacked settings
                ' listed in this method are written. Any other settings the application keeps are
                ' not touched here, whichever preset is applied.
                My.Settings.StyleActiveStackedBorderStyle1 = My.Settings.Style1StackedBorderStyle1
                My.Settings.StyleActiveStackedBorderStyle2 = My.Settings.Style1StackedBorderStyle2
                My.Settings.StyleActiveStackedBorderStyle3 = My.Settings.Style1StackedBorderStyle3
                My.Settings.StyleActiveStackedBorderStyle4 = My.Settings.Style1StackedBorderStyle4
                My.Settings.StyleActiveStackedBorderStyle5 = My.Settings.Style1StackedBorderStyle5
                My.Settings.StyleActiveStackedBorderStyle6 = My.Settings.Style1StackedBorderStyle6
                My.Settings.StyleActiveStackedBorderStyle7 = My.Settings.Style1StackedBorderStyle7
                My.Settings.StyleActiveStackedBorderStyle8 = My.Settings.Style1StackedBorderStyle8
                My.Settings.StyleActiveStackedBorderWeight1 = My.Settings.Style1StackedBorderWeight1
                My.Settings.StyleActiveStackedBorderWeight2 = My.Settings.Style1StackedBorderWeight2
                My.Settings.StyleActiveStackedBorderWeight3 = My.Settings.Style1StackedBorderWeight3
                My.Settings.StyleActiveStackedBorderWeight4 = My.Settings.Style1StackedBorderWeight4
                My.Settings.StyleActiveStackedBorderWeight5 = My.Settings.Style1StackedBorderWeight5
                My.Settings.StyleActiveStackedBorderWeight6 = My.Settings.Style1StackedBorderWeight6
                My.Settings.StyleActiveStackedBorderWeight7 = My.Settings.Style1StackedBorderWeight7
                My.Settings.StyleActiveStackedBorderWeight8 = My.Settings.Style1StackedBorderWeight8
                ' These are the layer names from preset 1, assignments 65 to 72. Layer 1's name
                ' goes to StyleActiveStackedLayerName1 and so on, with no renumbering or shifting
                ' of layers between the preset and the active set.
                My.Settings.StyleActiveStackedLayerName1 = My.Settings.Style1StackedLayerName1
                My.Settings.StyleActiveStackedLayerName2 = My.Settings.Style1StackedLayerName2
                My.Settings.StyleActiveStackedLayerName3 = My.Settings.Style1StackedLayerName3
                My.Settings.StyleActiveStackedLayerName4 = My.Settings.Style1StackedLayerName4
                My.Settings.StyleActiveStackedLayerName5 = My.Settings.Style1StackedLayerName5
                My.Settings.StyleActiveStackedLayerName6 = My.Settings.Style1StackedLayerName6
                My.Settings.StyleActiveStackedLayerName7 = My.Settings.Style1StackedLayerName7
                My.Settings.StyleActiveStackedLayerName8 = My.Settings.Style1StackedLayerName8

            ' Reads only Style2 settings. Every preset exposes identical property names apart from
            ' that digit, so a stray Style1 or Style3 here would still compile and would quietly
            ' pull one value from the wrong preset.
            Case 2
                ' Trace for Style = 2: cases 0 and 1 are tested and skipped, Case 2 matches, and
                ' only these 72 lines run. The Select reads Style once before testing, so the
                ' branch taken is fixed for the whole call.
                My.Settings.StyleActiveStackedFontOutline1 = My.Settings.Style2StackedFontOutline1
                My.Settings.StyleActiveStackedFontOutline2 = My.Settings.Style2StackedFontOutline2
                My.Settings.StyleActiveStackedFontOutline3 = My.Settings.Style2StackedFontOutline3
                My.Settings.StyleActiveStackedFontOutline4 = My.Settings.Style2StackedFontOutline4
                My.Settings.StyleActiveStackedFontOutline5 = My.Settings.Style2StackedFontOutline5
                My.Settings.StyleActiveStackedFontOutline6 = My.Settings.Style2StackedFontOutline6
                My.Settings.StyleActiveStackedFontOutline7 = My.Settings.Style2StackedFontOutline7
                My.Settings.StyleActiveStackedFontOutline8 = My.Settings.Style2StackedFontOutline8
                ' These are the font colours from preset 2, assignments 9 to 16. Layers with the
                ' same number in the preset and in the active set are always paired, so layer 6
                ' here reads only Style2StackedFontColor6.
                My.Settings.StyleActiveStackedFontColor1 = My.Settings.Style2StackedFontColor1
                My.Settings.StyleActiveStackedFontColor2 = My.Settings.Style2StackedFontColor2
                My.Settings.StyleActiveStackedFontColor3 = My.Settings.Style2StackedFontColor3
                My.Settings.StyleActiveStackedFontColor4 = My.Settings.Style2StackedFontColor4
                My.Settings.StyleActiveStackedFontColor5 = My.Settings.Style2StackedFontColor5
                My.Settings.StyleActiveStackedFontColor6 = My.Settings.Style2StackedFontColor6
                My.Settings.StyleActiveStackedFontColor7 = My.Settings.Style2StackedFontColor7
                My.Settings.StyleActiveStackedFontColor8 = My.Settings.Style2StackedFontColor8
                My.Settings.StyleActiveStackedFillColor1 = My.Settings.Style2StackedFillColor1
                My.Settings.StyleActiveStackedFillColor2 = My.Settings.Style2StackedFillColor2
                My.Settings.StyleActiveStackedFillColor3 = My.Settings.Style2StackedFillColor3
                My.Settings.StyleActiveStackedFillColor4 = My.Settings.Style2StackedFillColor4
                My.Settings.StyleActiveStackedFillColor5 = My.Settings.Style2StackedFillColor5
                My.Settings.StyleActiveStackedFillColor6 = My.Settings.Style2StackedFillColor6
                My.Settings.StyleActiveStackedFillColor7 = My.Settings.Style2StackedFillColor7
                My.Settings.StyleActiveStackedFillColor8 = My.Settings.Style2StackedFillColor8
                ' These are the fill patterns from preset 2. Every layer is written from the
                ' preset, so even a layer whose preset pattern was never customised still
                ' overwrites the active pattern for that layer. No call to this method keeps the
                ' current active value for a single layer while applying the rest.
                My.Settings.StyleActiveStackedFillPattern1 = My.Settings.Style2StackedFillPattern1
                My.Settings.StyleActiveStackedFillPattern2 = My.Settings.Style2StackedFillPattern2
                My.Settings.StyleActiveStackedFillPattern3 = My.Settings.Style2StackedFillPattern3
                My.Settings.StyleActiveStackedFillPattern4 = My.Settings.Style2StackedFillPattern4
                My.Settings.StyleActiveStackedFillPattern5 = My.Settings.Style2StackedFillPattern5
                My.Settings.StyleActiveStackedFillPattern6 = My.Settings.Style2StackedFillPattern6
                My.Settings.StyleActiveStackedFillPattern7 = My.Settings.Style2StackedFillPattern7
                My.Settings.StyleActiveStackedFillPattern8 = My.Settings.Style2StackedFillPattern8
                ' Border colours from preset 2 start here, assignments 33 to 40.
                My.Settings.StyleActiveStackedBorderColor1 = My.Settings.Style2StackedBorderColor1
                My.Settings.StyleActiveStackedBorderColor2 = My.Settings.Style2StackedBorderColor2
                My.Settings.StyleActiveStackedBorderColor3 = My.Settings.Style2StackedBorderColor3
                My.Settings.StyleActiveStackedBorderColor4 = My.Settings.Style2StackedBorderColor4
                My.Settings.StyleActiveStackedBorderColor5 = My.Settings.Style2StackedBorderColor5
                My.Settings.StyleActiveStackedBorderColor6 = My.Settings.Style2StackedBorderColor6
                My.Settings.StyleActiveStackedBorderColor7 = My.Settings.Style2StackedBorderColor7
                My.Settings.StyleActiveStackedBorderColor8 = My.Settings.Style2StackedBorderColor8
                My.Settings.StyleActiveStackedBorderPattern1 = My.Settings.Style2StackedBorderPattern1
                My.Settings.StyleActiveStackedBorderPattern2 = My.Settings.Style2StackedBorderPattern2
                My.Settings.StyleActiveStackedBorderPattern3 = My.Settings.Style2StackedBorderPattern3
                My.Settings.StyleActiveStackedBorderPattern4 = My.Settings.Style2StackedBorderPattern4
                My.Settings.StyleActiveStackedBorderPattern5 = My.Settings.Style2StackedBorderPattern5
                My.Settings.StyleActiveStackedBorderPattern6 = My.Settings.Style2StackedBorderPattern6
                My.Settings.StyleActiveStackedBorderPattern7 = My.Settings.Style2StackedBorderPattern7
                My.Settings.StyleActiveStackedBorderPattern8 = My.Settings.Style2StackedBorderPattern8
                ' These are the border styles from preset 2. A preset is always applied to all
                ' eight layers, so layers that a chart does not display still have their active
                ' values replaced here.
                My.Settings.StyleActiveStackedBorderStyle1 = My.Settings.Style2StackedBorderStyle1
                My.Settings.StyleActiveStackedBorderStyle2 = My.Settings.Style2StackedBorderStyle2
                My.Settings.StyleActiveStackedBorderStyle3 = My.Settings.Style2StackedBorderStyle3
                My.Settings.StyleActiveStackedBorderStyle4 = My.Settings.Style2StackedBorderStyle4
                My.Settings.StyleActiveStackedBorderStyle5 = My.Settings.Style2StackedBorderStyle5
                My.Settings.StyleActiveStackedBorderStyle6 = My.Settings.Style2StackedBorderStyle6
                My.Settings.StyleActiveStackedBorderStyle7 = My.Settings.Style2StackedBorderStyle7
                My.Settings.StyleActiveStackedBorderStyle8 = My.Settings.Style2StackedBorderStyle8
                My.Settings.StyleActiveStackedBorderWeight1 = My.Settings.Style2StackedBorderWeight1
                My.Settings.StyleActiveStackedBorderWeight2 = My.Settings.Style2StackedBorderWeight2
                My.Settings.StyleActiveStackedBorderWeight3 = My.Settings.Style2StackedBorderWeight3
                My.Settings.StyleActiveStackedBorderWeight4 = My.Settings.Style2StackedBorderWeight4
                My.Settings.StyleActiveStackedBorderWeight5 = My.Settings.Style2StackedBorderWeight5
                My.Settings.StyleActiveStackedBorderWeight6 = My.Settings.Style2StackedBorderWeight6
                My.Settings.StyleActiveStackedBorderWeight7 = My.Settings.Style2StackedBorderWeight7
                My.Settings.StyleActiveStackedBorderWeight8 = My.Settings.Style2StackedBorderWeight8
                ' Names are assigned as preset 2 stores them, with no trimming or check for
                ' duplicates. If preset 2 gives two layers the same name, the active set ends up
                ' with that same pair of names.
                My.Settings.StyleActiveStackedLayerName1 = My.Settings.Style2StackedLayerName1
                My.Settings.StyleActiveStackedLayerName2 = My.Settings.Style2StackedLayerName2
                My.Settings.StyleActiveStackedLayerName3 = My.Settings.Style2StackedLayerName3
                My.Settings.StyleActiveStackedLayerName4 = My.Settings.Style2StackedLayerName4
                My.Settings.StyleActiveStackedLayerName5 = My.Settings.Style2StackedLayerName5
                My.Settings.StyleActiveStackedLayerName6 = My.Settings.Style2StackedLayerName6
                My.Settings.StyleActiveStackedLayerName7 = My.Settings.Style2StackedLayerName7
                ' This is the end of Case 2. A call with Style = 2 has now written the same 72
                ' targets as a call with any other handled index. Presets therefore differ only in
                ' the values they supply, never in which settings change.
                My.Settings.StyleActiveStackedLayerName8 = My.Settings.Style2StackedLayerName8

            ' Reads only Style3 settings, in the same group order as the other cases: font
            ' outline, font colour, fill colour, fill pattern, border colour, border pattern,
            ' border style, border weight, layer name.
            Case 3
                ' Trace for Style = 3: cases 0 to 2 are skipped and this block runs. For example,
                ' StyleActiveStackedFontOutline1 takes Style3StackedFontOutline1, and the seven
                ' lines below do the same for layers 2 to 8.
                My.Settings.StyleActiveStackedFontOutline1 = My.Settings.Style3StackedFontOutline1
                My.Settings.StyleActiveStackedFontOutline2 = My.Settings.Style3StackedFontOutline2
                My.Settings.StyleActiveStackedFontOutline3 = My.Settings.Style3StackedFontOutline3
                My.Settings.StyleActiveStackedFontOutline4 = My.Settings.Style3StackedFontOutline4
                My.Settings.StyleActiveStackedFontOutline5 = My.Settings.Style3StackedFontOutline5
                My.Settings.StyleActiveStackedFontOutline6 = My.Settings.Style3StackedFontOutline6
                My.Settings.StyleActiveStackedFontOutline7 = My.Settings.Style3StackedFontOutline7
                My.Settings.StyleActiveStackedFontOutline8 = My.Settings.Style3StackedFontOutline8
                My.Settings.StyleActiveStackedFontColor1 = My.Settings.Style3StackedFontColor1
                My.Settings.StyleActiveStackedFontColor2 = My.Settings.Style3StackedFontColor2
                My.Settings.StyleActiveStackedFontColor3 = My.Settings.Style3StackedFontColor3
                My.Settings.StyleActiveStackedFontColor4 = My.Settings.Style3StackedFontColor4
                My.Settings.StyleActiveStackedFontColor5 = My.Settings.Style3StackedFontColor5
                My.Settings.StyleActiveStackedFontColor6 = My.Settings.Style3StackedFontColor6
                My.Settings.StyleActiveStackedFontColor7 = My.Settings.Style3StackedFontColor7
                My.Settings.StyleActiveStackedFontColor8 = My.Settings.Style3StackedFontColor8
                ' These are the fill colours from preset 3, assignments 17 to 24.
                My.Settings.StyleActiveStackedFillColor1 = My.Settings.Style3StackedFillColor1
                My.Settings.StyleActiveStackedFillColor2 = My.Settings.Style3StackedFillColor2
                My.Settings.StyleActiveStackedFillColor3 = My.Settings.Style3StackedFillColor3
                My.Settings.StyleActiveStackedFillColor4 = My.Settings.Style3StackedFillColor4
                My.Settings.StyleActiveStackedFillColor5 = My.Settings.Style3StackedFillColor5
                My.Settings.StyleActiveStackedFillColor6 = My.Settings.Style3StackedFillColor6
                My.Settings.StyleActiveStackedFillColor7 = My.Settings.Style3StackedFillColor7
                My.Settings.StyleActiveStackedFillColor8 = My.Settings.Style3StackedFillColor8
                My.Settings.StyleActiveStackedFillPattern1 = My.Settings.Style3StackedFillPattern1
                My.Settings.StyleActiveStackedFillPattern2 = My.Settings.Style3StackedFillPattern2
                My.Settings.StyleActiveStackedFillPattern3 = My.Settings.Style3StackedFillPattern3
                My.Settings.StyleActiveStackedFillPattern4 = My.Settings.Style3StackedFillPattern4
                My.Settings.StyleActiveStackedFillPattern5 = My.Settings.Style3StackedFillPattern5
                My.Settings.StyleActiveStackedFillPattern6 = My.Settings.Style3StackedFillPattern6
                My.Settings.StyleActiveStackedFillPattern7 = My.Settings.Style3StackedFillPattern7
                My.Settings.StyleActiveStackedFillPattern8 = My.Settings.Style3StackedFillPattern8
                ' These are the border colours from preset 3. Going from preset 3 to preset 1 and
                ' back to preset 3 ends with exactly the preset 3 values here. Each call replaces
                ' these targets without reading what they held.
                My.Settings.StyleActiveStackedBorderColor1 = My.Settings.Style3StackedBorderColor1
                My.Settings.StyleActiveStackedBorderColor2 = My.Settings.Style3StackedBorderColor2
                My.Settings.StyleActiveStackedBorderColor3 = My.Settings.Style3StackedBorderColor3
                My.Settings.StyleActiveStackedBorderColor4 = My.Settings.Style3StackedBorderColor4
                My.Settings.StyleActiveStackedBorderColor5 = My.Settings.Style3StackedBorderColor5
                My.Settings.StyleActiveStackedBorderColor6 = My.Settings.Style3StackedBorderColor6
                My.Settings.StyleActiveStackedBorderColor7 = My.Settings.Style3StackedBorderColor7
                My.Settings.StyleActiveStackedBorderColor8 = My.Settings.Style3StackedBorderColor8
                My.Settings.StyleActiveStackedBorderPattern1 = My.Settings.Style3StackedBorderPattern1
                My.Settings.StyleActiveStackedBorderPattern2 = My.Settings.Style3StackedBorderPattern2
                My.Settings.StyleActiveStackedBorderPattern3 = My.Settings.Style3StackedBorderPattern3
                My.Settings.StyleActiveStackedBorderPattern4 = My.Settings.Style3StackedBorderPattern4
                My.Settings.StyleActiveStackedBorderPattern5 = My.Settings.Style3StackedBorderPattern5
                My.Settings.StyleActiveStackedBorderPattern6 = My.Settings.Style3StackedBorderPattern6
                My.Settings.StyleActiveStackedBorderPattern7 = My.Settings.Style3StackedBorderPattern7
                My.Settings.StyleActiveStackedBorderPattern8 = My.Settings.Style3StackedBorderPattern8
                ' These are the border styles from preset 3, assignments 49 to 56. As with the
                ' other groups, each is set from the matching layer of preset 3 regardless of what
                ' border weight the same layer receives a few lines below.
                My.Settings.StyleActiveStackedBorderStyle1 = My.Settings.Style3StackedBorderStyle1
                My.Settings.StyleActiveStackedBorderStyle2 = My.Settings.Style3StackedBorderStyle2
                My.Settings.StyleActiveStackedBorderStyle3 = My.Settings.Style3StackedBorderStyle3
                My.Settings.StyleActiveStackedBorderStyle4 = My.Settings.Style3StackedBorderStyle4
                My.Settings.StyleActiveStackedBorderStyle5 = My.Settings.Style3StackedBorderStyle5
                My.Settings.StyleActiveStackedBorderStyle6 = My.Settings.Style3StackedBorderStyle6
                My.Settings.StyleActiveStackedBorderStyle7 = My.Settings.Style3StackedBorderStyle7
                My.Settings.StyleActiveStackedBorderStyle8 = My.Settings.Style3StackedBorderStyle8
                My.Settings.StyleActiveStackedBorderWeight1 = My.Settings.Style3StackedBorderWeight1
                My.Settings.StyleActiveStackedBorderWeight2 = My.Settings.Style3StackedBorderWeight2
                My.Settings.StyleActiveStackedBorderWeight3 = My.Settings.Style3StackedBorderWeight3
                My.Settings.StyleActiveStackedBorderWeight4 = My.Settings.Style3StackedBorderWeight4
                My.Settings.StyleActiveStackedBorderWeight5 = My.Settings.Style3StackedBorderWeight5
                My.Settings.StyleActiveStackedBorderWeight6 = My.Settings.Style3StackedBorderWeight6
                My.Settings.StyleActiveStackedBorderWeight7 = My.Settings.Style3StackedBorderWeight7
                My.Settings.StyleActiveStackedBorderWeight8 = My.Settings.Style3StackedBorderWeight8
                ' These are the layer names from preset 3, assignments 65 to 72.
                My.Settings.StyleActiveStackedLayerName1 = My.Settings.Style3StackedLayerName1
                My.Settings.StyleActiveStackedLayerName2 = My.Settings.Style3StackedLayerName2
                My.Settings.StyleActiveStackedLayerName3 = My.Settings.Style3StackedLayerName3
                My.Settings.StyleActiveStackedLayerName4 = My.Settings.Style3StackedLayerName4
                My.Settings.StyleActiveStackedLayerName5 = My.Settings.Style3StackedLayerName5
                My.Settings.StyleActiveStackedLayerName6 = My.Settings.Style3StackedLayerName6
                My.Settings.StyleActiveStackedLayerName7 = My.Settings.Style3StackedLayerName7
                My.Settings.StyleActiveStackedLayerName8 = My.Settings.Style3StackedLayerName8

            ' Reads only Style4 settings. This is the highest index handled. A sixth preset would
            ' need its own Style5 settings and a new case here, because a value of 5 currently
            ' changes nothing.
            Case 4
                ' Trace for Style = 4: this is the last case tested, so values 0 to 3 never reach
                ' it. Style = 7, for example, is compared with 0, 1, 2, 3 and 4 in turn, matches
                ' none of them and leaves through End Select without assigning anything.
                My.Settings.StyleActiveStackedFontOutline1 = My.Settings.Style4StackedFontOutline1
                My.Settings.StyleActiveStackedFontOutline2 = My.Settings.Style4StackedFontOutline2
                My.Settings.StyleActiveStackedFontOutline3 = My.Settings.Style4StackedFontOutline3
                My.Settings.StyleActiveStackedFontOutline4 = My.Settings.Style4StackedFontOutline4
                My.Settings.StyleActiveStackedFontOutline5 = My.Settings.Style4StackedFontOutline5
                My.Settings.StyleActiveStackedFontOutline6 = My.Settings.Style4StackedFontOutline6
                My.Settings.StyleActiveStackedFontOutline7 = My.Settings.Style4StackedFontOutline7
                My.Settings.StyleActiveStackedFontOutline8 = My.Settings.Style4StackedFontOutline8
                ' These are the font colours from preset 4, assignments 9 to 16. With Style = 4,
                ' StyleActiveStackedFontColor1 receives Style4StackedFontColor1 even if preset 4
                ' and the current active set already agree on that value.
                My.Settings.StyleActiveStackedFontColor1 = My.Settings.Style4StackedFontColor1
                My.Settings.StyleActiveStackedFontColor2 = My.Settings.Style4StackedFontColor2
                My.Settings.StyleActiveStackedFontColor3 = My.Settings.Style4StackedFontColor3
                My.Settings.StyleActiveStackedFontColor4 = My.Settings.Style4StackedFontColor4
                My.Settings.StyleActiveStackedFontColor5 = My.Settings.Style4StackedFontColor5
                My.Settings.StyleActiveStackedFontColor6 = My.Settings.Style4StackedFontColor6
                My.Settings.StyleActiveStackedFontColor7 = My.Settings.Style4StackedFontColor7
                My.Settings.StyleActiveStackedFontColor8 = My.Settings.Style4StackedFontColor8
                ' These are the fill colours from preset 4, assignments 17 to 24.
                My.Settings.StyleActiveStackedFillColor1 = My.Settings.Style4StackedFillColor1
                My.Settings.StyleActiveStackedFillColor2 = My.Settings.Style4StackedFillColor2
                My.Settings.StyleActiveStackedFillColor3 = My.Settings.Style4StackedFillColor3
                My.Settings.StyleActiveStackedFillColor4 = My.Settings.Style4StackedFillColor4
                My.Settings.StyleActiveStackedFillColor5 = My.Settings.Style4StackedFillColor5
                My.Settings.StyleActiveStackedFillColor6 = My.Settings.Style4StackedFillColor6
                My.Settings.StyleActiveStackedFillColor7 = My.Settings.Style4StackedFillColor7
                My.Settings.StyleActiveStackedFillColor8 = My.Settings.Style4StackedFillColor8
                My.Settings.StyleActiveStackedFillPattern1 = My.Settings.Style4StackedFillPattern1
                My.Settings.StyleActiveStackedFillPattern2 = My.Settings.Style4StackedFillPattern2
                My.Settings.StyleActiveStackedFillPattern3 = My.Settings.Style4StackedFillPattern3
                My.Settings.StyleActiveStackedFillPattern4 = My.Settings.Style4StackedFillPattern4
                My.Settings.StyleActiveStackedFillPattern5 = My.Settings.Style4StackedFillPattern5
                My.Settings.StyleActiveStackedFillPattern6 = My.Settings.Style4StackedFillPattern6
                My.Settings.StyleActiveStackedFillPattern7 = My.Settings.Style4StackedFillPattern7
                My.Settings.StyleActiveStackedFillPattern8 = My.Settings.Style4StackedFillPattern8
                ' These are the border colours from preset 4, assignments 33 to 40 of this case.
                My.Settings.StyleActiveStackedBorderColor1 = My.Settings.Style4StackedBorderColor1
                My.Settings.StyleActiveStackedBorderColor2 = My.Settings.Style4StackedBorderColor2
                My.Settings.StyleActiveStackedBorderColor3 = My.Settings.Style4StackedBorderColor3
                My.Settings.StyleActiveStackedBorderColor4 = My.Settings.Style4StackedBorderColor4
                My.Settings.StyleActiveStackedBorderColor5 = My.Settings.Style4StackedBorderColor5
                My.Settings.StyleActiveStackedBorderColor6 = My.Settings.Style4StackedBorderColor6
                My.Settings.StyleActiveStackedBorderColor7 = My.Settings.Style4StackedBorderColor7
                My.Settings.StyleActiveStackedBorderColor8 = My.Settings.Style4StackedBorderColor8
                My.Settings.StyleActiveStackedBorderPattern1 = My.Settings.Style4StackedBorderPattern1
                My.Settings.StyleActiveStackedBorderPattern2 = My.Settings.Style4StackedBorderPattern2
                My.Settings.StyleActiveStackedBorderPattern3 = My.Settings.Style4StackedBorderPattern3
                My.Settings.StyleActiveStackedBorderPattern4 = My.Settings.Style4StackedBorderPattern4
                My.Settings.StyleActiveStackedBorderPattern5 = My.Settings.Style4StackedBorderPattern5
                My.Settings.StyleActiveStackedBorderPattern6 = My.Settings.Style4StackedBorderPattern6
                My.Settings.StyleActiveStackedBorderPattern7 = My.Settings.Style4StackedBorderPattern7
                My.Settings.StyleActiveStackedBorderPattern8 = My.Settings.Style4StackedBorderPattern8
                My.Settings.StyleActiveStackedBorderStyle1 = My.Settings.Style4StackedBorderStyle1
                My.Settings.StyleActiveStackedBorderStyle2 = My.Settings.Style4StackedBorderStyle2
                My.Settings.StyleActiveStackedBorderStyle3 = My.Settings.Style4StackedBorderStyle3
                My.Settings.StyleActiveStackedBorderStyle4 = My.Settings.Style4StackedBorderStyle4
                My.Settings.StyleActiveStackedBorderStyle5 = My.Settings.Style4StackedBorderStyle5
                My.Settings.StyleActiveStackedBorderStyle6 = My.Settings.Style4StackedBorderStyle6
                My.Settings.StyleActiveStackedBorderStyle7 = My.Settings.Style4StackedBorderStyle7
                My.Settings.StyleActiveStackedBorderStyle8 = My.Settings.Style4StackedBorderStyle8
                ' These are the border weights from preset 4, assignments 57 to 64. As in the
                ' other cases, the weights are carried over as stored, with no conversion.
                My.Settings.StyleActiveStackedBorderWeight1 = My.Settings.Style4StackedBorderWeight1
                My.Settings.StyleActiveStackedBorderWeight2 = My.Settings.Style4StackedBorderWeight2
                My.Settings.StyleActiveStackedBorderWeight3 = My.Settings.Style4StackedBorderWeight3
                My.Settings.StyleActiveStackedBorderWeight4 = My.Settings.Style4StackedBorderWeight4
                My.Settings.StyleActiveStackedBorderWeight5 = My.Settings.Style4StackedBorderWeight5
                My.Settings.StyleActiveStackedBorderWeight6 = My.Settings.Style4StackedBorderWeight6
                My.Settings.StyleActiveStackedBorderWeight7 = My.Settings.Style4StackedBorderWeight7
                My.Settings.StyleActiveStackedBorderWeight8 = My.Settings.Style4StackedBorderWeight8
                ' These are the layer names from preset 4, the last eight of the 72 assignments.
                My.Settings.StyleActiveStackedLayerName1 = My.Settings.Style4StackedLayerName1
                My.Settings.StyleActiveStackedLayerName2 = My.Settings.Style4StackedLayerName2
                My.Settings.StyleActiveStackedLayerName3 = My.Settings.Style4StackedLayerName3
                My.Settings.StyleActiveStackedLayerName4 = My.Settings.Style4StackedLayerName4
                My.Settings.StyleActiveStackedLayerName5 = My.Settings.Style4StackedLayerName5
                My.Settings.StyleActiveStackedLayerName6 = My.Settings.Style4StackedLayerName6
                My.Settings.StyleActiveStackedLayerName7 = My.Settings.Style4StackedLayerName7
                ' This is the final line of the method. With Style = 4, every active stacked
                ' setting from font outline 1 to layer name 8 now holds its preset 4 value. The
                ' Sub returns no result, so a caller cannot tell from the call itself whether
                ' Style matched a case.
                My.Settings.StyleActiveStackedLayerName8 = My.Settings.Style4StackedLayerName8

        End Select
    End Sub

End Class
