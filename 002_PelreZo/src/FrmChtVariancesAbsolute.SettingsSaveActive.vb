Imports System.Linq.Expressions
Imports Excel = Microsoft.Office.Interop.Excel
Imports QlmLicenseLib

Partial Public Class FrmChtVariancesAbsolute
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button save style
    ''' </summary>
    Private Sub SettingsSaveActive(ByVal Style As Integer)

        ' Copies one saved style slot into the active slot and then stores it. Style 2, for
        ' example, copies the 36 Style2 values (positive, negative, neutral and area colours, four
        ' scenario patterns, four axis groups of four and three column groups of four) onto the
        ' matching StyleActive values. Only an active value that a case assigns is replaced. Any
        ' other value keeps whatever the previously applied style left there, so every case must
        ' assign the same set of properties.
        Try

            ' Only 0 to 4 are handled and there is no Case Else. Any other value, such as 5 or -1,
            ' falls through silently: nothing is copied, nothing is saved and nothing is logged,
            ' so the active style stays as it was.
            Select Case Style
                ' Select Case compares Style with each Case label from top to bottom and runs only
                ' the block of the first match. Control never falls through into the following
                ' case. A call with 0 therefore runs just these 36 assignments and this Save, and
                ' the blocks for 1 to 4 do not execute.
                Case 0
                    ' Each line reads a Style0 property and writes its value to the matching
                    ' StyleActive property. The Style0 slot is only read, so it keeps its value
                    ' and can be applied again later. My.Settings generates setters only for
                    ' user-scoped settings, so every StyleActive property assigned here has to
                    ' stay user-scoped for this code to compile.
                    My.Settings.StyleActiveVarAbsPos = My.Settings.Style0VarAbsPos
                    My.Settings.StyleActiveVarAbsNeg = My.Settings.Style0VarAbsNeg
                    ' The sources are read from the in-memory My.Settings instance, not from disk.
                    ' A Style0 value that was changed earlier in the session but never saved is
                    ' therefore the one that becomes active here.
                    My.Settings.StyleActiveVarAbsNeutral = My.Settings.Style0VarAbsNeutral
                    My.Settings.StyleActiveVarAbsArea = My.Settings.Style0VarAbsArea
                    ' Scenarios are numbered 1 to 4 in every group, and each number appears once
                    ' per group. A fifth scenario would need one more line in each affected group,
                    ' in all five cases.
                    My.Settings.StyleActiveVarAbsScenario1Pattern = My.Settings.Style0VarAbsScenario1Pattern
                    My.Settings.StyleActiveVarAbsScenario2Pattern = My.Settings.Style0VarAbsScenario2Pattern
                    My.Settings.StyleActiveVarAbsScenario3Pattern = My.Settings.Style0VarAbsScenario3Pattern
                    My.Settings.StyleActiveVarAbsScenario4Pattern = My.Settings.Style0VarAbsScenario4Pattern
                    ' The count of 36 per case follows from the groups. There are 4 base values
                    ' and 4 scenario patterns, then 16 axis values (colour, line pattern, line
                    ' style and weight, each for scenarios 1 to 4) and 12 column values (line
                    ' pattern, line style and weight for scenarios 1 to 4). That gives 4 + 4 + 16
                    ' + 12 = 36.
                    My.Settings.StyleActiveVarAbsAxisScenario1Color = My.Settings.Style0VarAbsAxisScenario1Color
                    My.Settings.StyleActiveVarAbsAxisScenario2Color = My.Settings.Style0VarAbsAxisScenario2Color
                    My.Settings.StyleActiveVarAbsAxisScenario3Color = My.Settings.Style0VarAbsAxisScenario3Color
                    My.Settings.StyleActiveVarAbsAxisScenario4Color = My.Settings.Style0VarAbsAxisScenario4Color
                    ' The active and source settings are separate typed properties declared in the
                    ' settings file, so each pair needs matching or convertible types. Changing
                    ' the type of a StyleActive setting means changing the same setting in all
                    ' five style slots as well, since each of them is assigned to it here.
                    My.Settings.StyleActiveVarAbsAxisScenario1LinePattern = My.Settings.Style0VarAbsAxisScenario1LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario2LinePattern = My.Settings.Style0VarAbsAxisScenario2LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario3LinePattern = My.Settings.Style0VarAbsAxisScenario3LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario4LinePattern = My.Settings.Style0VarAbsAxisScenario4LinePattern
                    ' Line styles are kept apart from line patterns for each axis scenario, each
                    ' copied on its own line. A style slot can therefore give a scenario axis a
                    ' line pattern and a line style independently of each other.
                    My.Settings.StyleActiveVarAbsAxisScenario1LineStyle = My.Settings.Style0VarAbsAxisScenario1LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario2LineStyle = My.Settings.Style0VarAbsAxisScenario2LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario3LineStyle = My.Settings.Style0VarAbsAxisScenario3LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario4LineStyle = My.Settings.Style0VarAbsAxisScenario4LineStyle
                    ' Weights are passed on exactly as stored. Nothing in this method checks their
                    ' range or sign, so whatever number the Style0 weight holds, zero included,
                    ' reaches the active setting unchanged.
                    My.Settings.StyleActiveVarAbsAxisScenario1Weight = My.Settings.Style0VarAbsAxisScenario1Weight
                    My.Settings.StyleActiveVarAbsAxisScenario2Weight = My.Settings.Style0VarAbsAxisScenario2Weight
                    My.Settings.StyleActiveVarAbsAxisScenario3Weight = My.Settings.Style0VarAbsAxisScenario3Weight
                    My.Settings.StyleActiveVarAbsAxisScenario4Weight = My.Settings.Style0VarAbsAxisScenario4Weight
                    ' Visual Basic matches identifiers without regard to case. The "ACtive"
                    ' spelling here and in the other cases binds to the same setting it would with
                    ' any other casing, so changing the case alone has no effect.
                    My.Settings.StyleACtiveVarAbsColumnScenario1LinePattern = My.Settings.Style0VarAbsColumnScenario1LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario2LinePattern = My.Settings.Style0VarAbsColumnScenario2LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario3LinePattern = My.Settings.Style0VarAbsColumnScenario3LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario4LinePattern = My.Settings.Style0VarAbsColumnScenario4LinePattern
                    ' Within a case the order of these lines does not affect the result. Each
                    ' active property is written from its own source, and none of them is read
                    ' back in this method.
                    My.Settings.StyleActiveVarAbsColumnScenario1LineStyle = My.Settings.Style0VarAbsColumnScenario1LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario2LineStyle = My.Settings.Style0VarAbsColumnScenario2LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario3LineStyle = My.Settings.Style0VarAbsColumnScenario3LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario4LineStyle = My.Settings.Style0VarAbsColumnScenario4LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario1Weight = My.Settings.Style0VarAbsColumnScenario1Weight
                    My.Settings.StyleActiveVarAbsColumnScenario2Weight = My.Settings.Style0VarAbsColumnScenario2Weight
                    My.Settings.StyleActiveVarAbsColumnScenario3Weight = My.Settings.Style0VarAbsColumnScenario3Weight
                    ' This is the last assignment of case 0. After it, for a call with 0, every
                    ' one of the 36 active properties equals its Style0 source in memory, and the
                    ' Save that follows stores them together.
                    My.Settings.StyleActiveVarAbsColumnScenario4Weight = My.Settings.Style0VarAbsColumnScenario4Weight
                    ' Assigning to My.Settings only changes the in-memory values, and Save writes
                    ' them to the user settings store. Save sits inside each case, after all 36
                    ' assignments, so a value assigned after it would not be stored by this call.
                    ' It also means an unhandled style index never reaches a Save.
                    My.Settings.Save()
                ' Each label has to match the slot number in the source names of its block: this
                ' case is reached with 1 and reads only Style1 properties. A block whose source
                ' names pointed at another slot would apply that slot's values while style 1 was
                ' requested, with no error at compile or run time.
                Case 1
                    ' This case lists the same properties in the same order as case 0, with Style1
                    ' as the source. When a property is added to or removed from one case, it has
                    ' to change in all five, or switching to that style leaves a stale active
                    ' value.
                    My.Settings.StyleActiveVarAbsPos = My.Settings.Style1VarAbsPos
                    ' After SettingsSaveActive(1), for example, StyleActiveVarAbsNeg holds the
                    ' value Style1VarAbsNeg had at the moment of the call. Assigning a new value
                    ' to Style1VarAbsNeg afterwards does not change the active value; only another
                    ' call with 1 brings the change across.
                    My.Settings.StyleActiveVarAbsNeg = My.Settings.Style1VarAbsNeg
                    My.Settings.StyleActiveVarAbsNeutral = My.Settings.Style1VarAbsNeutral
                    My.Settings.StyleActiveVarAbsArea = My.Settings.Style1VarAbsArea
                    My.Settings.StyleActiveVarAbsScenario1Pattern = My.Settings.Style1VarAbsScenario1Pattern
                    My.Settings.StyleActiveVarAbsScenario2Pattern = My.Settings.Style1VarAbsScenario2Pattern
                    My.Settings.StyleActiveVarAbsScenario3Pattern = My.Settings.Style1VarAbsScenario3Pattern
                    My.Settings.StyleActiveVarAbsScenario4Pattern = My.Settings.Style1VarAbsScenario4Pattern
                    My.Settings.StyleActiveVarAbsAxisScenario1Color = My.Settings.Style1VarAbsAxisScenario1Color
                    My.Settings.StyleActiveVarAbsAxisScenario2Color = My.Settings.Style1VarAbsAxisScenario2Color
                    My.Settings.StyleActiveVarAbsAxisScenario3Color = My.Settings.Style1VarAbsAxisScenario3Color
                    My.Settings.StyleActiveVarAbsAxisScenario4Color = My.Settings.Style1VarAbsAxisScenario4Color
                    ' Calling the method again with the same index repeats the same 36 assignments
                    ' and another Save. The active values end as they were after the first call,
                    ' and the repeated call only writes the store again.
                    My.Settings.StyleActiveVarAbsAxisScenario1LinePattern = My.Settings.Style1VarAbsAxisScenario1LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario2LinePattern = My.Settings.Style1VarAbsAxisScenario2LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario3LinePattern = My.Settings.Style1VarAbsAxisScenario3LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario4LinePattern = My.Settings.Style1VarAbsAxisScenario4LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario1LineStyle = My.Settings.Style1VarAbsAxisScenario1LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario2LineStyle = My.Settings.Style1VarAbsAxisScenario2LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario3LineStyle = My.Settings.Style1VarAbsAxisScenario3LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario4LineStyle = My.Settings.Style1VarAbsAxisScenario4LineStyle

                    ' The blank lines only group the properties. The axis weights still belong to
                    ' the same copy as the colours and patterns above.
                    My.Settings.StyleActiveVarAbsAxisScenario1Weight = My.Settings.Style1VarAbsAxisScenario1Weight
                    My.Settings.StyleActiveVarAbsAxisScenario2Weight = My.Settings.Style1VarAbsAxisScenario2Weight
                    My.Settings.StyleActiveVarAbsAxisScenario3Weight = My.Settings.Style1VarAbsAxisScenario3Weight
                    My.Settings.StyleActiveVarAbsAxisScenario4Weight = My.Settings.Style1VarAbsAxisScenario4Weight

                    ' These four column line pattern settings are the same ones every other case
                    ' writes, so whichever case ran last decides what they hold. With a call for 3
                    ' and then one for 1, for example, the active column patterns end up as the
                    ' Style1 values.
                    My.Settings.StyleACtiveVarAbsColumnScenario1LinePattern = My.Settings.Style1VarAbsColumnScenario1LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario2LinePattern = My.Settings.Style1VarAbsColumnScenario2LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario3LinePattern = My.Settings.Style1VarAbsColumnScenario3LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario4LinePattern = My.Settings.Style1VarAbsColumnScenario4LinePattern

                    My.Settings.StyleActiveVarAbsColumnScenario1LineStyle = My.Settings.Style1VarAbsColumnScenario1LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario2LineStyle = My.Settings.Style1VarAbsColumnScenario2LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario3LineStyle = My.Settings.Style1VarAbsColumnScenario3LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario4LineStyle = My.Settings.Style1VarAbsColumnScenario4LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario1Weight = My.Settings.Style1VarAbsColumnScenario1Weight
                    My.Settings.StyleActiveVarAbsColumnScenario2Weight = My.Settings.Style1VarAbsColumnScenario2Weight
                    My.Settings.StyleActiveVarAbsColumnScenario3Weight = My.Settings.Style1VarAbsColumnScenario3Weight
                    My.Settings.StyleActiveVarAbsColumnScenario4Weight = My.Settings.Style1VarAbsColumnScenario4Weight
                    ' The save for style 1 runs only after every Style1 value has been copied.
                    My.Settings.Save()
                ' Style 2 mirrors case 0 with Style2 as the source.
                Case 2
                    ' Style is an Integer, so this label matches only the exact value 2. Nothing
                    ' in this method clamps or remaps the index before the comparison, so 2 always
                    ' selects the Style2 slot.
                    My.Settings.StyleActiveVarAbsPos = My.Settings.Style2VarAbsPos
                    ' My.Settings is a single settings instance shared across the application.
                    ' Code that reads a StyleActive value right after this line already sees the
                    ' Style2 value, even before the Save at the end of this case has run.
                    My.Settings.StyleActiveVarAbsNeg = My.Settings.Style2VarAbsNeg
                    My.Settings.StyleActiveVarAbsNeutral = My.Settings.Style2VarAbsNeutral
                    My.Settings.StyleActiveVarAbsArea = My.Settings.Style2VarAbsArea
                    My.Settings.StyleActiveVarAbsScenario1Pattern = My.Settings.Style2VarAbsScenario1Pattern
                    My.Settings.StyleActiveVarAbsScenario2Pattern = My.Settings.Style2VarAbsScenario2Pattern
                    My.Settings.StyleActiveVarAbsScenario3Pattern = My.Settings.Style2VarAbsScenario3Pattern
                    My.Settings.StyleActiveVarAbsScenario4Pattern = My.Settings.Style2VarAbsScenario4Pattern
                    My.Settings.StyleActiveVarAbsAxisScenario1Color = My.Settings.Style2VarAbsAxisScenario1Color
                    My.Settings.StyleActiveVarAbsAxisScenario2Color = My.Settings.Style2VarAbsAxisScenario2Color
                    My.Settings.StyleActiveVarAbsAxisScenario3Color = My.Settings.Style2VarAbsAxisScenario3Color
                    My.Settings.StyleActiveVarAbsAxisScenario4Color = My.Settings.Style2VarAbsAxisScenario4Color
                    My.Settings.StyleActiveVarAbsAxisScenario1LinePattern = My.Settings.Style2VarAbsAxisScenario1LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario2LinePattern = My.Settings.Style2VarAbsAxisScenario2LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario3LinePattern = My.Settings.Style2VarAbsAxisScenario3LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario4LinePattern = My.Settings.Style2VarAbsAxisScenario4LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario1LineStyle = My.Settings.Style2VarAbsAxisScenario1LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario2LineStyle = My.Settings.Style2VarAbsAxisScenario2LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario3LineStyle = My.Settings.Style2VarAbsAxisScenario3LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario4LineStyle = My.Settings.Style2VarAbsAxisScenario4LineStyle

                    ' The axis weights of style 2 go into the active slot in scenario order 1 to
                    ' 4, each to the weight of the same scenario. The scenario number never shifts
                    ' between source and target, so scenario 2 of style 2 becomes scenario 2 of
                    ' the active style.
                    My.Settings.StyleActiveVarAbsAxisScenario1Weight = My.Settings.Style2VarAbsAxisScenario1Weight
                    My.Settings.StyleActiveVarAbsAxisScenario2Weight = My.Settings.Style2VarAbsAxisScenario2Weight
                    My.Settings.StyleActiveVarAbsAxisScenario3Weight = My.Settings.Style2VarAbsAxisScenario3Weight
                    My.Settings.StyleActiveVarAbsAxisScenario4Weight = My.Settings.Style2VarAbsAxisScenario4Weight

                    My.Settings.StyleACtiveVarAbsColumnScenario1LinePattern = My.Settings.Style2VarAbsColumnScenario1LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario2LinePattern = My.Settings.Style2VarAbsColumnScenario2LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario3LinePattern = My.Settings.Style2VarAbsColumnScenario3LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario4LinePattern = My.Settings.Style2VarAbsColumnScenario4LinePattern

                    My.Settings.StyleActiveVarAbsColumnScenario1LineStyle = My.Settings.Style2VarAbsColumnScenario1LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario2LineStyle = My.Settings.Style2VarAbsColumnScenario2LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario3LineStyle = My.Settings.Style2VarAbsColumnScenario3LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario4LineStyle = My.Settings.Style2VarAbsColumnScenario4LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario1Weight = My.Settings.Style2VarAbsColumnScenario1Weight
                    My.Settings.StyleActiveVarAbsColumnScenario2Weight = My.Settings.Style2VarAbsColumnScenario2Weight
                    My.Settings.StyleActiveVarAbsColumnScenario3Weight = My.Settings.Style2VarAbsColumnScenario3Weight
                    My.Settings.StyleActiveVarAbsColumnScenario4Weight = My.Settings.Style2VarAbsColumnScenario4Weight
                    ' Save persists every user-scoped setting in My.Settings, not only the 36
                    ' assigned above. Any other setting changed in memory earlier in the session
                    ' and not yet saved is written to disk by this call too, so applying a style
                    ' also stores those unrelated pending changes.
                    My.Settings.Save()
                ' Style 3 mirrors case 0 with Style3 as the source.
                Case 3
                    ' With the index 3 this case runs and the earlier cases are skipped. The
                    ' source names change from Style2 to Style3, while every target name stays
                    ' identical to the other cases, which is what lets five different slots feed
                    ' one active set.
                    My.Settings.StyleActiveVarAbsPos = My.Settings.Style3VarAbsPos
                    My.Settings.StyleActiveVarAbsNeg = My.Settings.Style3VarAbsNeg
                    My.Settings.StyleActiveVarAbsNeutral = My.Settings.Style3VarAbsNeutral
                    My.Settings.StyleActiveVarAbsArea = My.Settings.Style3VarAbsArea
                    My.Settings.StyleActiveVarAbsScenario1Pattern = My.Settings.Style3VarAbsScenario1Pattern
                    My.Settings.StyleActiveVarAbsScenario2Pattern = My.Settings.Style3VarAbsScenario2Pattern
                    My.Settings.StyleActiveVarAbsScenario3Pattern = My.Settings.Style3VarAbsScenario3Pattern
                    My.Settings.StyleActiveVarAbsScenario4Pattern = My.Settings.Style3VarAbsScenario4Pattern
                    ' The four axis colours are applied per scenario:
                    ' Style3VarAbsAxisScenario1Color becomes the active scenario 1 axis colour,
                    ' and so on up to scenario 4. No colour is derived from another or shared
                    ' between scenarios.
                    My.Settings.StyleActiveVarAbsAxisScenario1Color = My.Settings.Style3VarAbsAxisScenario1Color
                    My.Settings.StyleActiveVarAbsAxisScenario2Color = My.Settings.Style3VarAbsAxisScenario2Color
                    My.Settings.StyleActiveVarAbsAxisScenario3Color = My.Settings.Style3VarAbsAxisScenario3Color
                    My.Settings.StyleActiveVarAbsAxisScenario4Color = My.Settings.Style3VarAbsAxisScenario4Color
                    My.Settings.StyleActiveVarAbsAxisScenario1LinePattern = My.Settings.Style3VarAbsAxisScenario1LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario2LinePattern = My.Settings.Style3VarAbsAxisScenario2LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario3LinePattern = My.Settings.Style3VarAbsAxisScenario3LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario4LinePattern = My.Settings.Style3VarAbsAxisScenario4LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario1LineStyle = My.Settings.Style3VarAbsAxisScenario1LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario2LineStyle = My.Settings.Style3VarAbsAxisScenario2LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario3LineStyle = My.Settings.Style3VarAbsAxisScenario3LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario4LineStyle = My.Settings.Style3VarAbsAxisScenario4LineStyle

                    My.Settings.StyleActiveVarAbsAxisScenario1Weight = My.Settings.Style3VarAbsAxisScenario1Weight
                    My.Settings.StyleActiveVarAbsAxisScenario2Weight = My.Settings.Style3VarAbsAxisScenario2Weight
                    My.Settings.StyleActiveVarAbsAxisScenario3Weight = My.Settings.Style3VarAbsAxisScenario3Weight
                    My.Settings.StyleActiveVarAbsAxisScenario4Weight = My.Settings.Style3VarAbsAxisScenario4Weight

                    ' The column line patterns take the Style3 values and overwrite whatever style
                    ' was active before. No earlier active value is kept or merged, so after this
                    ' block the column patterns depend only on style 3.
                    My.Settings.StyleACtiveVarAbsColumnScenario1LinePattern = My.Settings.Style3VarAbsColumnScenario1LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario2LinePattern = My.Settings.Style3VarAbsColumnScenario2LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario3LinePattern = My.Settings.Style3VarAbsColumnScenario3LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario4LinePattern = My.Settings.Style3VarAbsColumnScenario4LinePattern

                    My.Settings.StyleActiveVarAbsColumnScenario1LineStyle = My.Settings.Style3VarAbsColumnScenario1LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario2LineStyle = My.Settings.Style3VarAbsColumnScenario2LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario3LineStyle = My.Settings.Style3VarAbsColumnScenario3LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario4LineStyle = My.Settings.Style3VarAbsColumnScenario4LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario1Weight = My.Settings.Style3VarAbsColumnScenario1Weight
                    My.Settings.StyleActiveVarAbsColumnScenario2Weight = My.Settings.Style3VarAbsColumnScenario2Weight
                    My.Settings.StyleActiveVarAbsColumnScenario3Weight = My.Settings.Style3VarAbsColumnScenario3Weight
                    My.Settings.StyleActiveVarAbsColumnScenario4Weight = My.Settings.Style3VarAbsColumnScenario4Weight
                    ' Save itself can throw, for example when the user settings file cannot be
                    ' written. In that case all 36 in-memory values already hold style 3 and the
                    ' Catch below runs. The session then keeps using style 3 while the stored
                    ' settings still hold the previous active style.
                    My.Settings.Save()
                ' Style 4 is the highest index handled. A sixth slot would need its own case, its
                ' own 36 assignments and its own Save.
                Case 4
                    ' The labels run from 0 to 4, so slot numbers are zero-based and the fifth
                    ' slot is 4. A caller that counted slots from 1 and passed 5 for it would
                    ' match no case at all.
                    My.Settings.StyleActiveVarAbsPos = My.Settings.Style4VarAbsPos
                    My.Settings.StyleActiveVarAbsNeg = My.Settings.Style4VarAbsNeg
                    My.Settings.StyleActiveVarAbsNeutral = My.Settings.Style4VarAbsNeutral
                    My.Settings.StyleActiveVarAbsArea = My.Settings.Style4VarAbsArea
                    My.Settings.StyleActiveVarAbsScenario1Pattern = My.Settings.Style4VarAbsScenario1Pattern
                    My.Settings.StyleActiveVarAbsScenario2Pattern = My.Settings.Style4VarAbsScenario2Pattern
                    My.Settings.StyleActiveVarAbsScenario3Pattern = My.Settings.Style4VarAbsScenario3Pattern
                    My.Settings.StyleActiveVarAbsScenario4Pattern = My.Settings.Style4VarAbsScenario4Pattern
                    My.Settings.StyleActiveVarAbsAxisScenario1Color = My.Settings.Style4VarAbsAxisScenario1Color
                    My.Settings.StyleActiveVarAbsAxisScenario2Color = My.Settings.Style4VarAbsAxisScenario2Color
                    My.Settings.StyleActiveVarAbsAxisScenario3Color = My.Settings.Style4VarAbsAxisScenario3Color
                    My.Settings.StyleActiveVarAbsAxisScenario4Color = My.Settings.Style4VarAbsAxisScenario4Color
                    My.Settings.StyleActiveVarAbsAxisScenario1LinePattern = My.Settings.Style4VarAbsAxisScenario1LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario2LinePattern = My.Settings.Style4VarAbsAxisScenario2LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario3LinePattern = My.Settings.Style4VarAbsAxisScenario3LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario4LinePattern = My.Settings.Style4VarAbsAxisScenario4LinePattern
                    My.Settings.StyleActiveVarAbsAxisScenario1LineStyle = My.Settings.Style4VarAbsAxisScenario1LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario2LineStyle = My.Settings.Style4VarAbsAxisScenario2LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario3LineStyle = My.Settings.Style4VarAbsAxisScenario3LineStyle
                    My.Settings.StyleActiveVarAbsAxisScenario4LineStyle = My.Settings.Style4VarAbsAxisScenario4LineStyle

                    My.Settings.StyleActiveVarAbsAxisScenario1Weight = My.Settings.Style4VarAbsAxisScenario1Weight
                    My.Settings.StyleActiveVarAbsAxisScenario2Weight = My.Settings.Style4VarAbsAxisScenario2Weight
                    My.Settings.StyleActiveVarAbsAxisScenario3Weight = My.Settings.Style4VarAbsAxisScenario3Weight
                    My.Settings.StyleActiveVarAbsAxisScenario4Weight = My.Settings.Style4VarAbsAxisScenario4Weight

                    My.Settings.StyleACtiveVarAbsColumnScenario1LinePattern = My.Settings.Style4VarAbsColumnScenario1LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario2LinePattern = My.Settings.Style4VarAbsColumnScenario2LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario3LinePattern = My.Settings.Style4VarAbsColumnScenario3LinePattern
                    My.Settings.StyleACtiveVarAbsColumnScenario4LinePattern = My.Settings.Style4VarAbsColumnScenario4LinePattern

                    My.Settings.StyleActiveVarAbsColumnScenario1LineStyle = My.Settings.Style4VarAbsColumnScenario1LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario2LineStyle = My.Settings.Style4VarAbsColumnScenario2LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario3LineStyle = My.Settings.Style4VarAbsColumnScenario3LineStyle
                    My.Settings.StyleActiveVarAbsColumnScenario4LineStyle = My.Settings.Style4VarAbsColumnScenario4LineStyle
                    ' The column weights close the copy for style 4. When this block finishes, the
                    ' active set in memory matches style 4 in all 36 values, and nothing is
                    ' persisted until the Save below runs.
                    My.Settings.StyleActiveVarAbsColumnScenario1Weight = My.Settings.Style4VarAbsColumnScenario1Weight
                    My.Settings.StyleActiveVarAbsColumnScenario2Weight = My.Settings.Style4VarAbsColumnScenario2Weight
                    My.Settings.StyleActiveVarAbsColumnScenario3Weight = My.Settings.Style4VarAbsColumnScenario3Weight
                    My.Settings.StyleActiveVarAbsColumnScenario4Weight = My.Settings.Style4VarAbsColumnScenario4Weight

                    ' Until this point the active values are changed only in memory for the
                    ' current session. A failure before this line means nothing from style 4 is
                    ' written to disk by this call.
                    My.Settings.Save()
            End Select

        Catch ex As Exception
            ' The exception is logged through the class logger and not rethrown, so the caller
            ' cannot tell that the style was not applied. If a getter or setter throws partway
            ' through a case, the assignments made before it already hold in memory while the rest
            ' keep their old values, and that case's Save is skipped. The stored settings
            ' therefore keep the previous active style. However, any later Save elsewhere would
            ' write the mixed in-memory values.
            Log.Error(ex, "Error while saving settings active")
        End Try

    End Sub


End Class
