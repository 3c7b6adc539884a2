Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports QlmLicenseLib
Imports PelreZo.Extensions

Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the six stored font attributes for one table element under one style preset into the
    ''' dialog's font fields. CbxSettings.SelectedIndex picks the element, and ChartStyleActiveIndex
    ''' picks the Table0 to Table4 prefix of the setting name. Nothing is written back to
    ''' My.Settings here; the only effect is on the six controls. The fields show the two indices as
    ''' they were at call time, so a later change to either leaves them stale until this runs again.
    ''' </summary>
    Private Sub FontStyleRETURN()
        ' One Try covers the whole load, so any failure ends it early and is only logged. The
        ' caller gets no signal that the fields were not filled.
        Try
            ' The preset is read once at entry, and only 0 to 4 have arms below. Any other value,
            ' including a negative one, matches no inner Case in any block. The fields then keep
            ' their previous contents, and nothing is logged because no exception occurs.
            Dim ChartStyleActiveIndex As Integer = My.Settings.ChartStyleActiveIndex

            ' The handled indices form groups of seven: 0 to 6 are header elements, 14 to 20 body
            ' elements, 21 to 27 their Total forms, and 28 to 34 their GrandTotal forms. Inside a
            ' group, offset 0 is the Category entry, 1 to 4 are the numbered entries, 5 is ABS and
            ' 6 is REL. For example, 24 = 21 + 3 reads Data3Total, 31 = 28 + 3 reads
            ' Data3GrandTotal and 17 = 14 + 3 reads Data3. Indices 7 to 13, negative indices and
            ' anything above 34 match no Case and leave the fields untouched. The arms appear out
            ' of numeric order, which is harmless only while every label stays distinct. Select
            ' Case runs just the first matching Case, so a duplicated label further down would
            ' never run.
            Select Case CbxSettings.SelectedIndex

                ' This is the first entry of the Total group, 21 to 27, which follows the body
                ' group 14 to 20 entry for entry with 7 added. Offset 0 reads the CategoryTotal
                ' settings; the plain Category settings sit at 14 = 21 - 7.
                Case 21
                    ' Every inner Select has the same five arms, and each arm names its setting
                    ' directly. A new preset therefore needs its own settings and a new arm in all
                    ' 28 blocks, or selecting it silently loads nothing.
                    Select Case ChartStyleActiveIndex
                        ' The digit after Table equals ChartStyleActiveIndex: 0 reads Table0
                        ' settings and 4 reads Table4 settings, for every element.
                        Case 0
                            ' The six assignments are not atomic. If reading a later attribute
                            ' throws, the fields set before it stay changed while the rest keep
                            ' their old values, so the dialog can show a mix of two elements or
                            ' presets.
                            TxtFontName.Text = My.Settings.Table0FontStyleCategoryTotal.Name
                            ' When Size is numeric, its implicit conversion to text uses the
                            ' current culture, so 10.5 appears as "10,5" under a comma-decimal
                            ' culture. Code that parses TxtFontSize back with a fixed culture can
                            ' misread it.
                            TxtFontSize.Text = My.Settings.Table0FontStyleCategoryTotal.Size
                            ' Setting Checked raises CheckedChanged only when the value actually
                            ' changes. Any handler on these boxes therefore runs in the middle of
                            ' the load and sees the fields after it still holding the previous
                            ' element's values. TextChanged on the two text boxes behaves the same
                            ' way.
                            CbxFontBold.Checked = My.Settings.Table0FontStyleCategoryTotal.Bold
                            ' Italic is the fourth of the six assignments. During a preset 0
                            ' CategoryTotal load, a handler on CbxFontItalic already sees the new
                            ' name, size and bold values but the old underline and strikeout
                            ' boxes, because handlers observe the fields in the order these lines
                            ' run.
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleCategoryTotal.Italic
                            ' Each box takes its flag as stored, and nothing here enforces a
                            ' combination, so bold, italic, underline and strikeout can all end up
                            ' checked together.
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleCategoryTotal.Underline
                            ' This is the last of the six fields. Only once it has run do all six
                            ' agree with a single setting.
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleCategoryTotal.Strikeout
                        ' Preset 1 lands here. For example, SelectedIndex 21 with a stored
                        ' ChartStyleActiveIndex of 1 runs only these six reads of
                        ' Table1FontStyleCategoryTotal, and none of the other four CategoryTotal
                        ' settings is read during that call.
                        Case 1
                            ' If Table1FontStyleCategoryTotal returns Nothing, this first member
                            ' access throws NullReferenceException before any field of the arm
                            ' changes. The Catch then logs it, and the five reads after it never
                            ' run.
                            TxtFontName.Text = My.Settings.Table1FontStyleCategoryTotal.Name
                            ' Unless Size is already a String, this assignment relies on an
                            ' implicit conversion that compiles only with Option Strict Off. The
                            ' same holds for every TxtFontSize line in the procedure.
                            TxtFontSize.Text = My.Settings.Table1FontStyleCategoryTotal.Size
                            ' Each line reads the setting property again instead of holding it in
                            ' a local, so all six lines of an arm must name the same setting. One
                            ' line naming a different element would show a mix of two styles and
                            ' raise no error.
                            CbxFontBold.Checked = My.Settings.Table1FontStyleCategoryTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleCategoryTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleCategoryTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleCategoryTotal.Strikeout
                        ' Preset 2 lands here. The inner Select tests the local copy taken at
                        ' entry, so a handler fired by an earlier assignment that changes
                        ' My.Settings.ChartStyleActiveIndex does not redirect this call; it
                        ' finishes with the preset it started with.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleCategoryTotal.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleCategoryTotal.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleCategoryTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleCategoryTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleCategoryTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleCategoryTotal.Strikeout
                        ' The inner Case values are constants compared for equality against the
                        ' Integer snapshot, so only an exact 3 reaches this arm. No range test or
                        ' Case Else picks up nearby values.
                        Case 3
                            ' With SelectedIndex 21 and preset 3 the setting read is
                            ' Table3FontStyleCategoryTotal. The plain Category row at 14 under the
                            ' same preset reads Table3FontStyleCategory instead, so the two rows
                            ' are styled independently.
                            TxtFontName.Text = My.Settings.Table3FontStyleCategoryTotal.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleCategoryTotal.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleCategoryTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleCategoryTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleCategoryTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleCategoryTotal.Strikeout
                        ' Preset 4 is the last arm. Once any arm finishes, control leaves this
                        ' inner Select and then the outer one and reaches End Try, so each call
                        ' reads from at most one setting.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleCategoryTotal.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleCategoryTotal.Size
                            ' Bold, Italic, Underline and Strikeout each come from a separate
                            ' member of the same setting and go straight to Checked, so the four
                            ' boxes mirror the stored flags one to one.
                            CbxFontBold.Checked = My.Settings.Table4FontStyleCategoryTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleCategoryTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleCategoryTotal.Underline
                            ' The Strikeout member is shown in CbxFontStrike, the one box whose
                            ' name does not repeat its setting member in full.
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleCategoryTotal.Strikeout
                    End Select

                ' 22 = 21 + 1 is offset 1 of the Total group and reads Data1Total. It is the Total
                ' counterpart of 15 (Data1) and sits 7 below 29 (Data1GrandTotal).
                Case 22
                    ' SelectedIndex 22 with preset 2 passes the outer Case 22, matches Case 2 here
                    ' and reads Table2FontStyleData1Total. With 28 element arms and 5 presets
                    ' each, one call picks exactly one of 140 settings when both indices are in
                    ' range.
                    Select Case ChartStyleActiveIndex
                        ' Changing Table0FontStyleData1Total alters only what this arm shows. The
                        ' plain Data1 arm and the Data1GrandTotal arm read their own Table0
                        ' settings and are unaffected.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleData1Total.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleData1Total.Size
                            ' A CheckedChanged handler on CbxFontBold runs synchronously inside
                            ' this assignment. If that handler throws, the exception leaves this
                            ' line, reaches the Catch and is logged under this procedure's
                            ' message, and the remaining three boxes are not set.
                            CbxFontBold.Checked = My.Settings.Table0FontStyleData1Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleData1Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleData1Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleData1Total.Strikeout
                        ' With preset 1 the arm reads Table1FontStyleData1Total. The Case 1 arm of
                        ' the Data1GrandTotal block two groups further on reads
                        ' Table1FontStyleData1GrandTotal under the same preset.
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleData1Total.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleData1Total.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleData1Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleData1Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleData1Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleData1Total.Strikeout
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleData1Total.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleData1Total.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleData1Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleData1Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleData1Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleData1Total.Strikeout
                        ' Once Case 3 matches, Case 4 is not tested, because Select Case runs only
                        ' the first matching arm. The order of arms inside an inner Select
                        ' therefore has no effect while the five values stay distinct.
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleData1Total.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleData1Total.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleData1Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleData1Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleData1Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleData1Total.Strikeout
                        ' Preset 4 reads Table4FontStyleData1Total. Under Table4 the Data1 element
                        ' thus exists as three separate settings, Table4FontStyleData1,
                        ' Table4FontStyleData1Total and Table4FontStyleData1GrandTotal, each
                        ' loaded by its own arm.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleData1Total.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleData1Total.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleData1Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleData1Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleData1Total.Underline
                            ' After this last assignment the dialog shows Data1Total of preset 4
                            ' in all six fields. Nothing further in the procedure touches the
                            ' fields before End Try.
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleData1Total.Strikeout
                    End Select

                ' 23 = 21 + 2 reads Data2Total. The same element appears plain at 16 and as a
                ' grand total at 30.
                Case 23
                    ' A user on preset 3 who picks SelectedIndex 23 gets
                    ' Table3FontStyleData2Total. Calling again after the preset changes to 0 reads
                    ' Table0FontStyleData2Total, because nothing here carries state from one call
                    ' to the next.
                    Select Case ChartStyleActiveIndex
                        Case 0
                            ' If Table0FontStyleData2Total returns Nothing, this Name access
                            ' throws before any field changes. The dialog then still shows the
                            ' previous element in full, and only the log records the failure.
                            TxtFontName.Text = My.Settings.Table0FontStyleData2Total.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleData2Total.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleData2Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleData2Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleData2Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleData2Total.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleData2Total.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleData2Total.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleData2Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleData2Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleData2Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleData2Total.Strikeout
                        ' Preset 2 with SelectedIndex 23 reads Table2FontStyleData2Total six times
                        ' in a row. Each read goes through My.Settings again, so a handler that
                        ' assigns a new value to that setting between two reads makes the later
                        ' fields show the new value.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleData2Total.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleData2Total.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleData2Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleData2Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleData2Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleData2Total.Strikeout
                        ' With preset 3 this arm is the only code in the procedure that reads
                        ' Table3FontStyleData2Total. Renaming that setting means changing these
                        ' six lines and nothing else here.
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleData2Total.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleData2Total.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleData2Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleData2Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleData2Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleData2Total.Strikeout
                        ' The Case 4 arm of every inner Select names Table4 settings. The digit in
                        ' the setting name, not any arithmetic, ties the preset to the stored
                        ' style.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleData2Total.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleData2Total.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleData2Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleData2Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleData2Total.Underline
                            ' CbxFontStrike is assigned last, so a handler on it is the only one
                            ' that runs with all six fields already showing Data2Total of preset
                            ' 4.
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleData2Total.Strikeout
                    End Select

                ' 24 = 21 + 3 reads Data3Total, with counterparts 17 (plain) and 31 (grand total).
                Case 24
                    ' SelectedIndex 24 with preset 1 reads Table1FontStyleData3Total. The outer
                    ' Select evaluates CbxSettings.SelectedIndex only once, so a handler that
                    ' changes the selection during these assignments does not switch this call to
                    ' another element.
                    Select Case ChartStyleActiveIndex
                        ' The preset 0 arm of the Data3Total block. Like every arm, it changes the
                        ' dialog only, so the Table0FontStyleData3Total setting stays as stored no
                        ' matter what the fields show afterwards.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleData3Total.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleData3Total.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleData3Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleData3Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleData3Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleData3Total.Strikeout
                        ' Preset 1 reads Table1FontStyleData3Total. The Data3 header at index 3
                        ' under the same preset reads Table1FontStyleHeader3, so header and Total
                        ' rows of the same data column are separate settings.
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleData3Total.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleData3Total.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleData3Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleData3Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleData3Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleData3Total.Strikeout
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleData3Total.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleData3Total.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleData3Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleData3Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleData3Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleData3Total.Strikeout
                        ' Preset 3 arm. Any exception from one of these six reads ends the whole
                        ' procedure, not just this arm, because the only handler is the outer
                        ' Catch.
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleData3Total.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleData3Total.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleData3Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleData3Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleData3Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleData3Total.Strikeout
                        ' Preset 4 reads Table4FontStyleData3Total. The arm is reached only when
                        ' both checks pass: the outer value is exactly 24 and the snapshot is
                        ' exactly 4.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleData3Total.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleData3Total.Size
                            ' The Bold member is read on the right-hand side before Checked is
                            ' set. If reading it throws, CbxFontBold keeps its old state, while
                            ' the name and size fields above already show Data3Total.
                            CbxFontBold.Checked = My.Settings.Table4FontStyleData3Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleData3Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleData3Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleData3Total.Strikeout
                    End Select

                ' 25 = 21 + 4 reads Data4Total, the last numbered entry of this group, with
                ' counterparts 18 and 32.
                Case 25
                    ' SelectedIndex 25 with preset 0 reads Table0FontStyleData4Total. Index 25 is
                    ' the highest numbered Total entry; the two after it in this group are ABS and
                    ' REL rather than further numbers.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 arm. If the stored preset is something other than 0 to 4, none
                        ' of the five arms runs, the six fields keep their previous element and no
                        ' log entry appears, which is easy to mistake for a successful load.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleData4Total.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleData4Total.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleData4Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleData4Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleData4Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleData4Total.Strikeout
                        ' Preset 1 reads Table1FontStyleData4Total. Renaming only this setting in
                        ' the settings designer, without changing these six lines, would stop the
                        ' procedure from compiling, so arm and setting names move together.
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleData4Total.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleData4Total.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleData4Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleData4Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleData4Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleData4Total.Strikeout
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleData4Total.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleData4Total.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleData4Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleData4Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleData4Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleData4Total.Strikeout
                        ' Preset 3 reads Table3FontStyleData4Total. The matching GrandTotal row,
                        ' SelectedIndex 32, reads Table3FontStyleData4GrandTotal under the same
                        ' preset.
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleData4Total.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleData4Total.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleData4Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleData4Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleData4Total.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleData4Total.Strikeout
                        ' Preset 4 reads Table4FontStyleData4Total. A handler on TxtFontName that
                        ' reads TxtFontSize during the next assignment still finds the size of
                        ' whatever was loaded before.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleData4Total.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleData4Total.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleData4Total.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleData4Total.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleData4Total.Underline
                            ' Strikeout is the last field, so only after this line do all six
                            ' controls describe Data4Total of preset 4.
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleData4Total.Strikeout
                    End Select

                ' 26 = 21 + 5 reads DataABSTotal. Offset 5 is the ABS entry in every group, so 5,
                ' 19, 26 and 33 form one family.
                Case 26
                    ' SelectedIndex 26 with preset 3 reads Table3FontStyleDataABSTotal. The ABS
                    ' family spans indices 5, 19, 26 and 33, and under one preset each index reads
                    ' a different setting.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 arm for ABS Total. Like each arm here, it reads six members of
                        ' one setting object and writes six distinct controls, so no control is
                        ' written twice in one call.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleDataABSTotal.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleDataABSTotal.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleDataABSTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleDataABSTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleDataABSTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleDataABSTotal.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleDataABSTotal.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleDataABSTotal.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleDataABSTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleDataABSTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleDataABSTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleDataABSTotal.Strikeout
                        ' Preset 2 reads Table2FontStyleDataABSTotal. The preset 2 arm of the
                        ' plain ABS block, index 19, reads Table2FontStyleDataABS and shares no
                        ' state with this arm.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleDataABSTotal.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleDataABSTotal.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleDataABSTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleDataABSTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleDataABSTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleDataABSTotal.Strikeout
                        ' Preset 3 arm. The worked case above, SelectedIndex 26 with snapshot 3,
                        ' stops here, and the four other arms of this block are skipped.
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleDataABSTotal.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleDataABSTotal.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleDataABSTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleDataABSTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleDataABSTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleDataABSTotal.Strikeout
                        ' Preset 4 reads Table4FontStyleDataABSTotal. If it returns Nothing, the
                        ' log records a NullReferenceException from the Name access, and the
                        ' dialog keeps the previous element unchanged.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleDataABSTotal.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleDataABSTotal.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleDataABSTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleDataABSTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleDataABSTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleDataABSTotal.Strikeout
                    End Select

                ' 27 = 21 + 6 reads DataRELTotal, the last Total entry. The GrandTotal group
                ' starts right after at 28, so no index between the two groups is left unhandled.
                Case 27
                    ' SelectedIndex 27 with preset 4 reads Table4FontStyleDataRELTotal. REL sits
                    ' at offset 6 in every group, so 6, 20, 27 and 34 form its family.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleDataRELTotal. A call with SelectedIndex 27
                        ' and preset 0 touches no other setting apart from ChartStyleActiveIndex,
                        ' which was read at entry.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleDataRELTotal.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleDataRELTotal.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleDataRELTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleDataRELTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleDataRELTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleDataRELTotal.Strikeout
                        ' Preset 1 arm. The six reads appear in the same member order in every arm
                        ' (Name, Size, Bold, Italic, Underline, Strikeout), so handlers on the six
                        ' controls always fire in that order.
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleDataRELTotal.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleDataRELTotal.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleDataRELTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleDataRELTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleDataRELTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleDataRELTotal.Strikeout
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleDataRELTotal.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleDataRELTotal.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleDataRELTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleDataRELTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleDataRELTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleDataRELTotal.Strikeout
                        ' Preset 3 reads Table3FontStyleDataRELTotal. Its grand-total counterpart,
                        ' SelectedIndex 34 under the same preset, reads
                        ' Table3FontStyleDataRELGrandTotal.
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleDataRELTotal.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleDataRELTotal.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleDataRELTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleDataRELTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleDataRELTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleDataRELTotal.Strikeout
                        ' Preset 4 arm, the one reached in the worked case of SelectedIndex 27
                        ' with snapshot 4.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleDataRELTotal.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleDataRELTotal.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleDataRELTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleDataRELTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleDataRELTotal.Underline
                            ' After this assignment control passes End Select twice and reaches
                            ' End Try. The Catch runs only if something above threw, so a normal
                            ' load logs nothing.
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleDataRELTotal.Strikeout
                    End Select

                ' This is the first entry of the GrandTotal group, 28 to 34, which is the body
                ' group 14 to 20 with 14 added. Offset 0 reads CategoryGrandTotal; the matching
                ' Total entry is 21 and the plain entry is 14.
                Case 28
                    ' SelectedIndex 28 with preset 1 reads Table1FontStyleCategoryGrandTotal.
                    ' Under preset 1 the Category column thus has four separate settings, at
                    ' indices 0, 14, 21 and 28.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleCategoryGrandTotal. Editing that setting
                        ' elsewhere takes effect in the dialog only the next time this procedure
                        ' runs with index 28 and preset 0.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleCategoryGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleCategoryGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleCategoryGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleCategoryGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleCategoryGrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleCategoryGrandTotal.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleCategoryGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleCategoryGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleCategoryGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleCategoryGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleCategoryGrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleCategoryGrandTotal.Strikeout
                        ' Preset 2 arm. A handler on any of the six controls that calls this
                        ' procedure again would start a fresh, nested load with the then-current
                        ' indices, and the outer load would then carry on over its results.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleCategoryGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleCategoryGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleCategoryGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleCategoryGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleCategoryGrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleCategoryGrandTotal.Strikeout
                        ' Preset 3 reads Table3FontStyleCategoryGrandTotal. The four
                        ' CategoryGrandTotal settings of the other presets stay unread.
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleCategoryGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleCategoryGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleCategoryGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleCategoryGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleCategoryGrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleCategoryGrandTotal.Strikeout
                        ' Preset 4 arm. For index 28 the reachable settings are Table0 to Table4
                        ' FontStyleCategoryGrandTotal, five in all, one per arm.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleCategoryGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleCategoryGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleCategoryGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleCategoryGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleCategoryGrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleCategoryGrandTotal.Strikeout
                    End Select

                ' 29 = 28 + 1 reads Data1GrandTotal. The same element appears at 15 (plain) and 22
                ' (Total).
                Case 29
                    ' SelectedIndex 29 with preset 2 reads Table2FontStyleData1GrandTotal. The
                    ' index is the body index 15 plus 14, matching the grand-total offset
                    ' described for this group.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleData1GrandTotal. An exception thrown while
                        ' reading any of its members is logged with the same fixed message as
                        ' every other failure, so the log does not say which element or preset
                        ' failed.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleData1GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleData1GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleData1GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleData1GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleData1GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleData1GrandTotal.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleData1GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleData1GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleData1GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleData1GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleData1GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleData1GrandTotal.Strikeout
                        ' Preset 2 arm, reached in the worked case above. Only these six lines run
                        ' for that pair of indices.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleData1GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleData1GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleData1GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleData1GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleData1GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleData1GrandTotal.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleData1GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleData1GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleData1GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleData1GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleData1GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleData1GrandTotal.Strikeout
                        ' Preset 4 reads Table4FontStyleData1GrandTotal. As in every arm, Size is
                        ' shown as text while the other four attributes are shown as check states.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleData1GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleData1GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleData1GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleData1GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleData1GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleData1GrandTotal.Strikeout
                    End Select

                ' 30 = 28 + 2 reads Data2GrandTotal, paired with 16 and 23.
                Case 30
                    ' SelectedIndex 30 with preset 0 reads Table0FontStyleData2GrandTotal. Index
                    ' 30 = 16 + 14, so it styles the same Data2 column as 16 and 23, at
                    ' grand-total level.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 arm. Its six assignments raise events only for controls whose
                        ' value actually changes, so loading an element identical to the one
                        ' already shown may run no handlers at all.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleData2GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleData2GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleData2GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleData2GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleData2GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleData2GrandTotal.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleData2GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleData2GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleData2GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleData2GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleData2GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleData2GrandTotal.Strikeout
                        ' Preset 2 reads Table2FontStyleData2GrandTotal. A preset change between
                        ' two calls is picked up only by the second call, because each call reads
                        ' ChartStyleActiveIndex once at entry.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleData2GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleData2GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleData2GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleData2GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleData2GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleData2GrandTotal.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleData2GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleData2GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleData2GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleData2GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleData2GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleData2GrandTotal.Strikeout
                        ' Preset 4 arm. If this arm throws on the Italic read, the log entry is
                        ' the only trace, and the dialog shows Data2GrandTotal name, size and bold
                        ' next to older italic, underline and strikeout states.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleData2GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleData2GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleData2GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleData2GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleData2GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleData2GrandTotal.Strikeout
                    End Select

                ' 31 = 28 + 3 reads Data3GrandTotal, paired with 17 and 24.
                Case 31
                    ' SelectedIndex 31 with preset 4 reads Table4FontStyleData3GrandTotal. The
                    ' Data3 column under Table4 appears at indices 3, 17, 24 and 31, each reading
                    ' its own setting.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleData3GrandTotal. No arm here validates the
                        ' name or size it shows; whatever the setting returns is copied into the
                        ' text boxes as it is.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleData3GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleData3GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleData3GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleData3GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleData3GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleData3GrandTotal.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleData3GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleData3GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleData3GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleData3GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleData3GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleData3GrandTotal.Strikeout
                        ' Preset 2 arm. Select Case on the snapshot never evaluates the setting
                        ' objects of the other four arms, so a broken setting under another preset
                        ' does not affect this load.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleData3GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleData3GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleData3GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleData3GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleData3GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleData3GrandTotal.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleData3GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleData3GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleData3GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleData3GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleData3GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleData3GrandTotal.Strikeout
                        ' Preset 4 arm, reached in the worked case above. After it, nothing else
                        ' in the procedure runs except leaving the Try.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleData3GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleData3GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleData3GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleData3GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleData3GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleData3GrandTotal.Strikeout
                    End Select

                ' 32 = 28 + 4 reads Data4GrandTotal, paired with 18 and 25.
                Case 32
                    ' SelectedIndex 32 with preset 1 reads Table1FontStyleData4GrandTotal. This is
                    ' the last numbered grand-total entry; 33 and 34 cover ABS and REL.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleData4GrandTotal. Editing the six controls
                        ' afterwards does not flow back into it, because this procedure only reads
                        ' settings.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleData4GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleData4GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleData4GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleData4GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleData4GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleData4GrandTotal.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleData4GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleData4GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleData4GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleData4GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleData4GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleData4GrandTotal.Strikeout
                        ' Preset 2 arm. A handler that changes CbxSettings selection while these
                        ' lines run does not stop them, because the outer Select already chose
                        ' index 32.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleData4GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleData4GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleData4GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleData4GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleData4GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleData4GrandTotal.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleData4GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleData4GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleData4GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleData4GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleData4GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleData4GrandTotal.Strikeout
                        ' Preset 4 reads Table4FontStyleData4GrandTotal. Table4 settings are
                        ' reached only through Case 4 arms, so with any other preset they are
                        ' never read here.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleData4GrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleData4GrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleData4GrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleData4GrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleData4GrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleData4GrandTotal.Strikeout
                    End Select

                ' 33 = 28 + 5 reads DataABSGrandTotal, paired with 19 and 26 and with the ABS
                ' header at 5.
                Case 33
                    ' SelectedIndex 33 with preset 2 reads Table2FontStyleDataABSGrandTotal, the
                    ' grand-total level of the ABS family.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 arm. Its reads go through the My.Settings property, so a value
                        ' assigned to Table0FontStyleDataABSGrandTotal earlier in the session is
                        ' shown even if it was never saved.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleDataABSGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleDataABSGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleDataABSGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleDataABSGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleDataABSGrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleDataABSGrandTotal.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleDataABSGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleDataABSGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleDataABSGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleDataABSGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleDataABSGrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleDataABSGrandTotal.Strikeout
                        ' Preset 2 arm, reached in the worked case above. The four other ABS
                        ' grand-total settings stay unread in that call.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleDataABSGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleDataABSGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleDataABSGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleDataABSGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleDataABSGrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleDataABSGrandTotal.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleDataABSGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleDataABSGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleDataABSGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleDataABSGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleDataABSGrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleDataABSGrandTotal.Strikeout
                        ' Preset 4 reads Table4FontStyleDataABSGrandTotal. The Underline and
                        ' Strikeout flags come from the same object as the name, so they can only
                        ' disagree with it if the setting changes between reads.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleDataABSGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleDataABSGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleDataABSGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleDataABSGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleDataABSGrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleDataABSGrandTotal.Strikeout
                    End Select

                ' 34 = 28 + 6 reads DataRELGrandTotal and is the highest index handled. An index
                ' of 35 or more matches no Case and leaves the fields as they were.
                Case 34
                    ' SelectedIndex 34 with preset 3 reads Table3FontStyleDataRELGrandTotal. This
                    ' is the last outer arm in numeric terms, though not the last in source order.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleDataRELGrandTotal. A load for index 34
                        ' never touches the header or body settings of the REL column.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleDataRELGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleDataRELGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleDataRELGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleDataRELGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleDataRELGrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleDataRELGrandTotal.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleDataRELGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleDataRELGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleDataRELGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleDataRELGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleDataRELGrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleDataRELGrandTotal.Strikeout
                        ' Preset 2 arm. As in every arm, the setting is named in full six times,
                        ' so a typing slip in one name shows up as a compile error or as one field
                        ' from another element, never as a runtime lookup failure.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleDataRELGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleDataRELGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleDataRELGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleDataRELGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleDataRELGrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleDataRELGrandTotal.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleDataRELGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleDataRELGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleDataRELGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleDataRELGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleDataRELGrandTotal.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleDataRELGrandTotal.Strikeout
                        ' Preset 4 reads Table4FontStyleDataRELGrandTotal, the last of the 140
                        ' settings this procedure can reach.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleDataRELGrandTotal.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleDataRELGrandTotal.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleDataRELGrandTotal.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleDataRELGrandTotal.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleDataRELGrandTotal.Underline
                            ' The last assignment of the grand-total group. Control continues past
                            ' both End Select lines straight to End Try.
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleDataRELGrandTotal.Strikeout
                    End Select

                ' This is the first entry of the header group, 0 to 6, and reads HeaderCategory.
                ' Each header entry plus 14 gives the body entry at the same offset, so 0 pairs
                ' with Category at 14. A negative index is not this case and matches nothing.
                Case 0
                    ' SelectedIndex 0 with preset 0 reads Table0FontStyleHeaderCategory. Both
                    ' indices being 0 selects the first arm of this block; a 0 in one index and
                    ' another value in the other selects a different setting or nothing.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 arm for the header Category. Table0FontStyleHeaderCategory and
                        ' Table0FontStyleCategory are separate settings, so the header and body of
                        ' the Category column can differ.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleHeaderCategory.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleHeaderCategory.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleHeaderCategory.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleHeaderCategory.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleHeaderCategory.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleHeaderCategory.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleHeaderCategory.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleHeaderCategory.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleHeaderCategory.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleHeaderCategory.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleHeaderCategory.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleHeaderCategory.Strikeout
                        ' Preset 2 reads Table2FontStyleHeaderCategory. Reaching this arm needs 15
                        ' outer Case tests to fail first, since Case 0 follows the fourteen Total
                        ' and GrandTotal arms in source order; the result is the same either way.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleHeaderCategory.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleHeaderCategory.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleHeaderCategory.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleHeaderCategory.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleHeaderCategory.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleHeaderCategory.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleHeaderCategory.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleHeaderCategory.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleHeaderCategory.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleHeaderCategory.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleHeaderCategory.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleHeaderCategory.Strikeout
                        ' Preset 4 arm. If the setting's Name member returns Nothing, TxtFontName
                        ' is set to Nothing without any exception from the read; only a Nothing
                        ' setting object itself throws here.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleHeaderCategory.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleHeaderCategory.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleHeaderCategory.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleHeaderCategory.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleHeaderCategory.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleHeaderCategory.Strikeout
                    End Select

                ' This is the first entry of the body group, 14 to 20, and reads the plain
                ' Category settings. Indices 7 to 13, which lie between the header group and this
                ' one, have no Case and load nothing.
                Case 14
                    ' SelectedIndex 14 with preset 1 reads Table1FontStyleCategory, the plain body
                    ' setting of the Category column.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleCategory. Its Total and GrandTotal forms,
                        ' indices 21 and 28, use the Table0 settings with the Total and GrandTotal
                        ' suffixes.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleCategory.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleCategory.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleCategory.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleCategory.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleCategory.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleCategory.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleCategory.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleCategory.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleCategory.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleCategory.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleCategory.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleCategory.Strikeout
                        ' Preset 2 arm. All six reads run before End Select, and the fields
                        ' reflect Table2FontStyleCategory only once the last of them has finished.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleCategory.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleCategory.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleCategory.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleCategory.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleCategory.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleCategory.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleCategory.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleCategory.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleCategory.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleCategory.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleCategory.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleCategory.Strikeout
                        ' Preset 4 reads Table4FontStyleCategory. Any failure in this arm is
                        ' logged and swallowed, so the caller cannot tell from the result whether
                        ' the Category fields were loaded.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleCategory.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleCategory.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleCategory.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleCategory.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleCategory.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleCategory.Strikeout
                    End Select

                ' 15 = 14 + 1 reads the Data1 settings. Its Total and GrandTotal forms are 22 and
                ' 29, and its header counterpart is 1.
                Case 15 'Data Labels'
                    ' SelectedIndex 15 with preset 2 reads Table2FontStyleData1. The inner Select
                    ' is identical in shape to the one for 22 and 29; only the setting suffix
                    ' differs.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleData1. Nothing in the arm depends on the
                        ' values already in the six controls, so the result is the same whatever
                        ' element was shown before.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleData1.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleData1.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleData1.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleData1.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleData1.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleData1.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleData1.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleData1.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleData1.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleData1.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleData1.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleData1.Strikeout
                        ' Preset 2 arm, reached in the worked case above. The Data1 header at
                        ' index 1 under the same preset reads Table2FontStyleHeader1 instead.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleData1.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleData1.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleData1.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleData1.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleData1.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleData1.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleData1.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleData1.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleData1.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleData1.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleData1.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleData1.Strikeout
                        ' Preset 4 reads Table4FontStyleData1. Handlers on the text boxes and
                        ' check boxes see this arm's values arriving one field at a time, in the
                        ' order of these lines.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleData1.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleData1.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleData1.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleData1.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleData1.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleData1.Strikeout
                    End Select

                ' 16 = 14 + 2 reads the Data2 settings. Its Total and GrandTotal forms are 23 and
                ' 30, and its header counterpart is 2.
                Case 16 'Data Labels1'
                    ' SelectedIndex 16 with preset 3 reads Table3FontStyleData2. The index is the
                    ' header index 2 plus 14, and the Total and GrandTotal forms are 7 and 14
                    ' higher.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleData2. If that setting is Nothing, the
                        ' Name access throws at once and no control changes.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleData2.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleData2.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleData2.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleData2.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleData2.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleData2.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleData2.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleData2.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleData2.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleData2.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleData2.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleData2.Strikeout
                        ' Preset 2 reads Table2FontStyleData2. A second call with the same two
                        ' indices reads the setting again, so changes made to it between calls
                        ' appear in the fields.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleData2.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleData2.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleData2.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleData2.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleData2.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleData2.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleData2.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleData2.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleData2.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleData2.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleData2.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleData2.Strikeout
                        ' Preset 4 arm. The five arms of this block read five different settings,
                        ' and nothing copies values between presets.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleData2.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleData2.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleData2.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleData2.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleData2.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleData2.Strikeout
                    End Select

                ' 17 = 14 + 3 reads the Data3 settings. Its Total and GrandTotal forms are 24 and
                ' 31, and its header counterpart is 3.
                Case 17 'Data Labels2'
                    ' SelectedIndex 17 with preset 0 reads Table0FontStyleData3. The column
                    ' numbered 3 has its header at 3, its body here, its Total at 24 and its
                    ' GrandTotal at 31.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 arm, reached in the worked case above. It reads six members and
                        ' touches no other setting.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleData3.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleData3.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleData3.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleData3.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleData3.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleData3.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleData3.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleData3.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleData3.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleData3.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleData3.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleData3.Strikeout
                        ' Preset 2 reads Table2FontStyleData3. Because Checked is set straight
                        ' from each flag, the check boxes end up exactly as stored, even where two
                        ' flags are both true.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleData3.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleData3.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleData3.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleData3.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleData3.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleData3.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleData3.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleData3.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleData3.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleData3.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleData3.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleData3.Strikeout
                        ' Preset 4 reads Table4FontStyleData3. An exception from a TextChanged
                        ' handler on TxtFontName during this arm is caught and logged like a
                        ' settings failure, with the same message.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleData3.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleData3.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleData3.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleData3.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleData3.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleData3.Strikeout
                    End Select

                ' 18 = 14 + 4 reads the Data4 settings. Its Total and GrandTotal forms are 25 and
                ' 32, and its header counterpart is 4.
                Case 18 'Data Labels3'
                    ' SelectedIndex 18 with preset 4 reads Table4FontStyleData4, the highest
                    ' numbered plain body entry; 19 and 20 are ABS and REL.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleData4. Its header counterpart, index 4
                        ' with preset 0, reads Table0FontStyleHeader4.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleData4.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleData4.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleData4.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleData4.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleData4.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleData4.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleData4.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleData4.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleData4.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleData4.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleData4.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleData4.Strikeout
                        ' Preset 2 arm. The arm does not look at CbxSettings again after the outer
                        ' Select, so its text or selection may change during the load without
                        ' affecting which setting is read.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleData4.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleData4.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleData4.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleData4.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleData4.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleData4.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleData4.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleData4.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleData4.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleData4.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleData4.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleData4.Strikeout
                        ' Preset 4 arm, reached in the worked case above; it reads
                        ' Table4FontStyleData4 six times.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleData4.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleData4.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleData4.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleData4.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleData4.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleData4.Strikeout
                    End Select

                ' 19 = 14 + 5 reads the DataABS settings. Its Total and GrandTotal forms are 26
                ' and 33, and its header counterpart is 5.
                Case 19 'Data Labels ABS'
                    ' SelectedIndex 19 with preset 1 reads Table1FontStyleDataABS. ABS occupies
                    ' offset 5 of the body group, between Data4 at 18 and REL at 20.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleDataABS. The Total and GrandTotal ABS rows
                        ' under preset 0 read Table0FontStyleDataABSTotal and
                        ' Table0FontStyleDataABSGrandTotal.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleDataABS.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleDataABS.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleDataABS.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleDataABS.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleDataABS.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleDataABS.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleDataABS.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleDataABS.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleDataABS.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleDataABS.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleDataABS.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleDataABS.Strikeout
                        ' Preset 2 arm. The six fields hold no link to the setting after the load,
                        ' so later edits in the dialog leave Table2FontStyleDataABS as it was.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleDataABS.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleDataABS.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleDataABS.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleDataABS.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleDataABS.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleDataABS.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleDataABS.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleDataABS.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleDataABS.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleDataABS.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleDataABS.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleDataABS.Strikeout
                        ' Preset 4 reads Table4FontStyleDataABS. As elsewhere, a preset outside 0
                        ' to 4 skips all five arms without any log entry.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleDataABS.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleDataABS.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleDataABS.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleDataABS.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleDataABS.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleDataABS.Strikeout
                    End Select

                ' 20 = 14 + 6 reads the DataREL settings and is the last plain body entry. Its
                ' Total and GrandTotal forms are 27 and 34, and its header counterpart is 6.
                Case 20 'Data Labels REL'
                    ' SelectedIndex 20 with preset 2 reads Table2FontStyleDataREL. It is the REL
                    ' body entry, one below the first Total index 21.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleDataREL. One call with index 20 reads at
                        ' most this setting and ChartStyleActiveIndex, nothing more.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleDataREL.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleDataREL.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleDataREL.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleDataREL.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleDataREL.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleDataREL.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleDataREL.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleDataREL.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleDataREL.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleDataREL.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleDataREL.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleDataREL.Strikeout
                        ' Preset 2 arm, reached in the worked case above. Its six lines read the
                        ' same setting, keeping the one-element-per-arm rule.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleDataREL.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleDataREL.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleDataREL.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleDataREL.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleDataREL.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleDataREL.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleDataREL.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleDataREL.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleDataREL.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleDataREL.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleDataREL.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleDataREL.Strikeout
                        ' Preset 4 reads Table4FontStyleDataREL. Its grand-total counterpart under
                        ' Table4 is read only when SelectedIndex is 34.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleDataREL.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleDataREL.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleDataREL.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleDataREL.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleDataREL.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleDataREL.Strikeout
                    End Select

                ' Offset 1 of the header group reads Header1; 1 + 14 = 15 is the Data1 entry at
                ' the same offset.
                Case 1 'Header 1'
                    ' SelectedIndex 1 with preset 3 reads Table3FontStyleHeader1. The header
                    ' entries 1 to 4 map to the numbered data columns, each 14 below its body
                    ' index.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleHeader1. The header and body rows of
                        ' column 1 share no setting, so a change to one leaves the other's fields
                        ' as stored.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleHeader1.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleHeader1.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleHeader1.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleHeader1.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleHeader1.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleHeader1.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleHeader1.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleHeader1.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleHeader1.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleHeader1.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleHeader1.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleHeader1.Strikeout
                        ' Preset 2 arm. A handler that changes My.Settings.ChartStyleActiveIndex
                        ' during this arm affects only later calls, since this one keeps its entry
                        ' snapshot.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleHeader1.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleHeader1.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleHeader1.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleHeader1.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleHeader1.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleHeader1.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleHeader1.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleHeader1.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleHeader1.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleHeader1.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleHeader1.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleHeader1.Strikeout
                        ' Preset 4 reads Table4FontStyleHeader1. A failure in any of its reads is
                        ' logged, and the dialog shows the fields assigned before that read next
                        ' to the older ones.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleHeader1.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleHeader1.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleHeader1.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleHeader1.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleHeader1.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleHeader1.Strikeout
                    End Select

                ' Offset 2 reads Header2, pairing with Data2 at 16.
                Case 2 'Header 2'
                    ' SelectedIndex 2 with preset 1 reads Table1FontStyleHeader2. Index 2 + 14 =
                    ' 16 gives the body row of the same column.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleHeader2. Size reaches the text box through
                        ' the same conversion as in every other arm.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleHeader2.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleHeader2.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleHeader2.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleHeader2.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleHeader2.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleHeader2.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleHeader2.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleHeader2.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleHeader2.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleHeader2.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleHeader2.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleHeader2.Strikeout
                        ' Preset 2 arm. Once it matches, the Case 3 and Case 4 arms below are not
                        ' evaluated.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleHeader2.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleHeader2.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleHeader2.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleHeader2.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleHeader2.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleHeader2.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleHeader2.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleHeader2.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleHeader2.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleHeader2.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleHeader2.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleHeader2.Strikeout
                        ' Preset 4 reads Table4FontStyleHeader2. If it returns Nothing, the
                        ' NullReferenceException from Name is caught and the dialog keeps its
                        ' previous element.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleHeader2.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleHeader2.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleHeader2.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleHeader2.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleHeader2.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleHeader2.Strikeout
                    End Select

                ' Offset 3 reads Header3, pairing with Data3 at 17.
                Case 3 'Header 3'
                    ' SelectedIndex 3 with preset 2 reads Table2FontStyleHeader3. The body row of
                    ' the same column is index 17 and reads Table2FontStyleData3.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleHeader3. Only an exact preset of 0 reaches
                        ' it; the local snapshot decides the arm, not the current setting value.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleHeader3.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleHeader3.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleHeader3.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleHeader3.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleHeader3.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleHeader3.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleHeader3.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleHeader3.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleHeader3.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleHeader3.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleHeader3.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleHeader3.Strikeout
                        ' Preset 2 arm, reached in the worked case above. The load touches only
                        ' Table2FontStyleHeader3 among the header settings.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleHeader3.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleHeader3.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleHeader3.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleHeader3.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleHeader3.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleHeader3.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleHeader3.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleHeader3.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleHeader3.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleHeader3.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleHeader3.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleHeader3.Strikeout
                        ' Preset 4 reads Table4FontStyleHeader3. Handlers on the check boxes run
                        ' in the order Bold, Italic, Underline, Strike after the two text boxes.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleHeader3.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleHeader3.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleHeader3.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleHeader3.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleHeader3.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleHeader3.Strikeout
                    End Select

                ' Offset 4 reads Header4, pairing with Data4 at 18. Offset 5 is already ABS, so
                ' only four numbered headers fit in the group.
                Case 4 'Header 4'
                    ' SelectedIndex 4 with preset 0 reads Table0FontStyleHeader4, the last
                    ' numbered header; its body row is index 18.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 arm, reached in the worked case above. The four other Header4
                        ' settings are not read in that call.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleHeader4.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleHeader4.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleHeader4.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleHeader4.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleHeader4.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleHeader4.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleHeader4.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleHeader4.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleHeader4.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleHeader4.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleHeader4.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleHeader4.Strikeout
                        ' Preset 2 reads Table2FontStyleHeader4. A handler that throws during one
                        ' of these assignments ends the load at that line, and the Catch logs it.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleHeader4.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleHeader4.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleHeader4.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleHeader4.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleHeader4.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleHeader4.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleHeader4.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleHeader4.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleHeader4.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleHeader4.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleHeader4.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleHeader4.Strikeout
                        ' Preset 4 reads Table4FontStyleHeader4. The stored flags go to the check
                        ' boxes unchanged, so the dialog shows exactly what the setting holds.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleHeader4.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleHeader4.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleHeader4.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleHeader4.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleHeader4.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleHeader4.Strikeout
                    End Select

                ' Offset 5 reads HeaderABS, pairing with DataABS at 19.
                Case 5 'ABS Header Labels'
                    ' SelectedIndex 5 with preset 4 reads Table4FontStyleHeaderABS. Header ABS
                    ' pairs with body ABS at 19, Total ABS at 26 and GrandTotal ABS at 33.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleHeaderABS. Its six reads are the only
                        ' settings access in the call apart from the preset read at entry.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleHeaderABS.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleHeaderABS.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleHeaderABS.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleHeaderABS.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleHeaderABS.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleHeaderABS.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleHeaderABS.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleHeaderABS.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleHeaderABS.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleHeaderABS.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleHeaderABS.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleHeaderABS.Strikeout
                        ' Preset 2 arm. The ABS header of each preset is a separate setting, so
                        ' switching presets changes these fields even when the element stays the
                        ' same.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleHeaderABS.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleHeaderABS.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleHeaderABS.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleHeaderABS.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleHeaderABS.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleHeaderABS.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleHeaderABS.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleHeaderABS.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleHeaderABS.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleHeaderABS.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleHeaderABS.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleHeaderABS.Strikeout
                        ' Preset 4 arm, reached in the worked case above, reading
                        ' Table4FontStyleHeaderABS six times.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleHeaderABS.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleHeaderABS.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleHeaderABS.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleHeaderABS.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleHeaderABS.Underline
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleHeaderABS.Strikeout
                    End Select

                ' Offset 6 reads HeaderREL, the last header entry, pairing with DataREL at 20. The
                ' next index, 7, has no Case.
                Case 6 'REL Header Labels'
                    ' SelectedIndex 6 with preset 1 reads Table1FontStyleHeaderREL. It is the
                    ' highest header index; the body group begins at 14.
                    Select Case ChartStyleActiveIndex
                        ' Preset 0 reads Table0FontStyleHeaderREL. Its body counterpart, index 20
                        ' under preset 0, reads Table0FontStyleDataREL.
                        Case 0
                            TxtFontName.Text = My.Settings.Table0FontStyleHeaderREL.Name
                            TxtFontSize.Text = My.Settings.Table0FontStyleHeaderREL.Size
                            CbxFontBold.Checked = My.Settings.Table0FontStyleHeaderREL.Bold
                            CbxFontItalic.Checked = My.Settings.Table0FontStyleHeaderREL.Italic
                            CbxFontUnderline.Checked = My.Settings.Table0FontStyleHeaderREL.Underline
                            CbxFontStrike.Checked = My.Settings.Table0FontStyleHeaderREL.Strikeout
                        Case 1
                            TxtFontName.Text = My.Settings.Table1FontStyleHeaderREL.Name
                            TxtFontSize.Text = My.Settings.Table1FontStyleHeaderREL.Size
                            CbxFontBold.Checked = My.Settings.Table1FontStyleHeaderREL.Bold
                            CbxFontItalic.Checked = My.Settings.Table1FontStyleHeaderREL.Italic
                            CbxFontUnderline.Checked = My.Settings.Table1FontStyleHeaderREL.Underline
                            CbxFontStrike.Checked = My.Settings.Table1FontStyleHeaderREL.Strikeout
                        ' Preset 2 reads Table2FontStyleHeaderREL. Because the outer Select has
                        ' already matched Case 6, none of the other 27 element arms runs in this
                        ' call.
                        Case 2
                            TxtFontName.Text = My.Settings.Table2FontStyleHeaderREL.Name
                            TxtFontSize.Text = My.Settings.Table2FontStyleHeaderREL.Size
                            CbxFontBold.Checked = My.Settings.Table2FontStyleHeaderREL.Bold
                            CbxFontItalic.Checked = My.Settings.Table2FontStyleHeaderREL.Italic
                            CbxFontUnderline.Checked = My.Settings.Table2FontStyleHeaderREL.Underline
                            CbxFontStrike.Checked = My.Settings.Table2FontStyleHeaderREL.Strikeout
                        Case 3
                            TxtFontName.Text = My.Settings.Table3FontStyleHeaderREL.Name
                            TxtFontSize.Text = My.Settings.Table3FontStyleHeaderREL.Size
                            CbxFontBold.Checked = My.Settings.Table3FontStyleHeaderREL.Bold
                            CbxFontItalic.Checked = My.Settings.Table3FontStyleHeaderREL.Italic
                            CbxFontUnderline.Checked = My.Settings.Table3FontStyleHeaderREL.Underline
                            CbxFontStrike.Checked = My.Settings.Table3FontStyleHeaderREL.Strikeout
                        ' Preset 4 reads Table4FontStyleHeaderREL. Its reads throw only if the
                        ' setting object itself is Nothing or a getter fails, and either way the
                        ' Catch logs the exception.
                        Case 4
                            TxtFontName.Text = My.Settings.Table4FontStyleHeaderREL.Name
                            TxtFontSize.Text = My.Settings.Table4FontStyleHeaderREL.Size
                            CbxFontBold.Checked = My.Settings.Table4FontStyleHeaderREL.Bold
                            CbxFontItalic.Checked = My.Settings.Table4FontStyleHeaderREL.Italic
                            CbxFontUnderline.Checked = My.Settings.Table4FontStyleHeaderREL.Underline
                            ' This is the last assignment in source order. After it both Select
                            ' blocks close and the procedure returns through End Try without
                            ' logging anything.
                            CbxFontStrike.Checked = My.Settings.Table4FontStyleHeaderREL.Strikeout
                    End Select

            End Select

        Catch ex As Exception
            ' The exception goes to Log.Error with a fixed message naming this procedure and is
            ' not rethrown. The caller continues as if the load had succeeded, and the fields keep
            ' whatever was assigned before the failure.
            Log.Error(ex, "Error in FontStyleRETURN proc")
        End Try
    End Sub


End Class
