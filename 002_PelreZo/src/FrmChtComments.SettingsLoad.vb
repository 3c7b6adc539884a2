' Copies one saved comment style from the application settings into the controls of the
' FrmChtComments form. Styles 0 to 4 each have their own set of My.Settings entries, and one
' Select Case branch per style writes them into the same shared controls. The number block (font,
' outline, fill) comes first, then the comment block, then the shape sizes and counts. A failure
' in any assignment stops the load and is passed to Log.Error, so controls set before it keep
' their new values and the rest keep whatever they showed before.
Imports NLog

Partial Public Class FrmChtComments
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Style picks which StyleN settings group is read. A value outside 0 to 4 matches no Case, so
    ''' the method returns without changing any control and without logging anything.
    ''' </summary>
    Private Sub SettingsLoad(ByVal Style As Integer)
        ' A single Try covers all five branches. One out-of-range setting therefore aborts the
        ' rest of that branch, and no field-by-field recovery is attempted.
        Try
            ' Every branch writes the same 30 controls in the same order. Switching from one style
            ' to another therefore fully replaces the visible values when no exception occurs.
            Select Case Style
                ' Style 0 reads only the Style0-prefixed settings. This first group fills the
                ' controls for the number element: font colour and face, outline colour, style and
                ' weight, and fill colour and pattern.
                Case 0
                    ' The colour is kept on the button's BackColor. No separate colour variable is
                    ' set here, so the button itself holds the loaded value.
                    BtnNumberFontColor.BackColor = My.Settings.Style0FontCommentsNumberColor
                    ' The stored Font object is not assigned to any control. It is split into its
                    ' name, size and style flags across separate text boxes and check boxes.
                    TxtNumberFontName.Text = My.Settings.Style0FontCommentsNumberFont.Name
                    ' Font.Size is a Single assigned to a String property, so VB converts it
                    ' implicitly using the current culture. For example, 10.5 shows as "10,5"
                    ' under a culture whose decimal separator is a comma.
                    TxtNumberFontSize.Text = My.Settings.Style0FontCommentsNumberFont.Size
                    ' Bold, Italic, Underline and Strikeout are read from the font's style flags,
                    ' so each check box reflects one flag independently. A font saved as bold and
                    ' italic ticks both boxes.
                    CbxNumberFontBold.Checked = My.Settings.Style0FontCommentsNumberFont.Bold
                    CbxNumberFontItalic.Checked = My.Settings.Style0FontCommentsNumberFont.Italic
                    CbxNumberFontUnderline.Checked = My.Settings.Style0FontCommentsNumberFont.Underline
                    CbxNumberFontStrike.Checked = My.Settings.Style0FontCommentsNumberFont.Strikeout
                    BtnNumberLineColor.BackColor = My.Settings.Style0CommentsNumberLineColor
                    ' SelectedIndex throws ArgumentOutOfRangeException unless the stored integer
                    ' is -1 or a valid index into the combo box items. A stored 5 with only 5
                    ' items stops the load here.
                    CbxNumberLineStyle.SelectedIndex = My.Settings.Style0CommentsNumberLineStyle
                    ' NumericUpDown.Value throws when the stored number is below Minimum or above
                    ' Maximum. A saved weight outside the control's configured range ends this
                    ' branch at this line.
                    UpDownNumberLineWeight.Value = My.Settings.Style0CommentsNumberLineWeight
                    BtnNumberFillColor.BackColor = My.Settings.Style0CommentsNumberFillColor
                    CbxNumberFillPattern.SelectedIndex = My.Settings.Style0CommentsNumberFillPattern

                    ' The comment block mirrors the number block control for control but reads its
                    ' own keys (FontCommentsColor and FontCommentsFont rather than the Number
                    ' variants). The number and comment elements of a style can therefore differ.
                    BtnCommentFontColor.BackColor = My.Settings.Style0FontCommentsColor
                    TxtCommentFontName.Text = My.Settings.Style0FontCommentsFont.Name
                    TxtCommentFontSize.Text = My.Settings.Style0FontCommentsFont.Size
                    CbxCommentFontBold.Checked = My.Settings.Style0FontCommentsFont.Bold
                    CbxCommentFontItalic.Checked = My.Settings.Style0FontCommentsFont.Italic
                    CbxCommentFontUnderline.Checked = My.Settings.Style0FontCommentsFont.Underline
                    CbxCommentFontStrike.Checked = My.Settings.Style0FontCommentsFont.Strikeout
                    ' Line colour, style and weight follow the same rules as the number outline
                    ' above. The combo index and the up-down value must both fit their controls.
                    BtnCommentLineColor.BackColor = My.Settings.Style0CommentsLineColor
                    CbxCommentLineStyle.SelectedIndex = My.Settings.Style0CommentsLineStyle
                    UpDownCommentLineWeight.Value = My.Settings.Style0CommentsLineWeight

                    ' Fill colour and fill pattern are set as a pair. The pattern index is bound
                    ' by the items of CbxCommentFillPattern, not by the number-fill combo.
                    BtnCommentFillColor.BackColor = My.Settings.Style0CommentsFillColor
                    CbxCommentFillPattern.SelectedIndex = My.Settings.Style0CommentsFillPattern

                    ' The remaining six values are shape options and dimensions. They all go
                    ' through check box or NumericUpDown assignments, so the up-down ranges limit
                    ' which stored sizes can load.
                    CbxCommentRounderCorners.Checked = My.Settings.Style0CommentsRounded
                    ' UpDownCommentNCount and UpDownNumberNCount take separate settings
                    ' (NCountComment and NCountNumber). A change to one does not carry over to the
                    ' other.
                    UpDownCommentNCount.Value = My.Settings.Style0CommentsNCountComment
                    UpDownCommentHeight.Value = My.Settings.Style0CommentsHeight
                    UpDownCommentWidth.Value = My.Settings.Style0CommentsWidth
                    UpDownNumberNCount.Value = My.Settings.Style0CommentsNCountNumber
                    UpDownNumberSize.Value = My.Settings.Style0CommentsNumberSize

                ' Style 1 follows the same control order as style 0 but reads the Style1-prefixed
                ' keys. A control added to one branch must be added to every branch, or it will
                ' keep the previous style's value when the user switches styles.
                Case 1
                    BtnNumberFontColor.BackColor = My.Settings.Style1FontCommentsNumberColor
                    TxtNumberFontName.Text = My.Settings.Style1FontCommentsNumberFont.Name
                    TxtNumberFontSize.Text = My.Settings.Style1FontCommentsNumberFont.Size
                    CbxNumberFontBold.Checked = My.Settings.Style1FontCommentsNumberFont.Bold
                    CbxNumberFontItalic.Checked = My.Settings.Style1FontCommentsNumberFont.Italic
                    CbxNumberFontUnderline.Checked = My.Settings.Style1FontCommentsNumberFont.Underline
                    CbxNumberFontStrike.Checked = My.Settings.Style1FontCommentsNumberFont.Strikeout
                    BtnNumberLineColor.BackColor = My.Settings.Style1CommentsNumberLineColor
                    CbxNumberLineStyle.SelectedIndex = My.Settings.Style1CommentsNumberLineStyle
                    UpDownNumberLineWeight.Value = My.Settings.Style1CommentsNumberLineWeight
                    BtnNumberFillColor.BackColor = My.Settings.Style1CommentsNumberFillColor
                    CbxNumberFillPattern.SelectedIndex = My.Settings.Style1CommentsNumberFillPattern

                    BtnCommentFontColor.BackColor = My.Settings.Style1FontCommentsColor
                    ' The Style1 comment font is split into name, size and style flags as in style
                    ' 0. Its size text goes through the same culture-dependent conversion.
                    TxtCommentFontName.Text = My.Settings.Style1FontCommentsFont.Name
                    TxtCommentFontSize.Text = My.Settings.Style1FontCommentsFont.Size
                    CbxCommentFontBold.Checked = My.Settings.Style1FontCommentsFont.Bold
                    CbxCommentFontItalic.Checked = My.Settings.Style1FontCommentsFont.Italic
                    CbxCommentFontUnderline.Checked = My.Settings.Style1FontCommentsFont.Underline
                    CbxCommentFontStrike.Checked = My.Settings.Style1FontCommentsFont.Strikeout
                    BtnCommentLineColor.BackColor = My.Settings.Style1CommentsLineColor
                    CbxCommentLineStyle.SelectedIndex = My.Settings.Style1CommentsLineStyle
                    UpDownCommentLineWeight.Value = My.Settings.Style1CommentsLineWeight

                    BtnCommentFillColor.BackColor = My.Settings.Style1CommentsFillColor
                    CbxCommentFillPattern.SelectedIndex = My.Settings.Style1CommentsFillPattern

                    ' The shape values for style 1 come from Style1CommentsRounded through
                    ' Style1CommentsNumberSize. The same up-down range limits apply.
                    CbxCommentRounderCorners.Checked = My.Settings.Style1CommentsRounded
                    UpDownCommentNCount.Value = My.Settings.Style1CommentsNCountComment
                    UpDownCommentHeight.Value = My.Settings.Style1CommentsHeight
                    UpDownCommentWidth.Value = My.Settings.Style1CommentsWidth
                    UpDownNumberNCount.Value = My.Settings.Style1CommentsNCountNumber
                    UpDownNumberSize.Value = My.Settings.Style1CommentsNumberSize

                ' Style 2 repeats the mapping with Style2-prefixed keys. An invalid stored index
                ' or value in this group stops only this call, and the next call for another style
                ' starts from the top again.
                Case 2
                    BtnNumberFontColor.BackColor = My.Settings.Style2FontCommentsNumberColor
                    TxtNumberFontName.Text = My.Settings.Style2FontCommentsNumberFont.Name
                    TxtNumberFontSize.Text = My.Settings.Style2FontCommentsNumberFont.Size
                    CbxNumberFontBold.Checked = My.Settings.Style2FontCommentsNumberFont.Bold
                    CbxNumberFontItalic.Checked = My.Settings.Style2FontCommentsNumberFont.Italic
                    CbxNumberFontUnderline.Checked = My.Settings.Style2FontCommentsNumberFont.Underline
                    CbxNumberFontStrike.Checked = My.Settings.Style2FontCommentsNumberFont.Strikeout
                    BtnNumberLineColor.BackColor = My.Settings.Style2CommentsNumberLineColor
                    CbxNumberLineStyle.SelectedIndex = My.Settings.Style2CommentsNumberLineStyle
                    UpDownNumberLineWeight.Value = My.Settings.Style2CommentsNumberLineWeight
                    BtnNumberFillColor.BackColor = My.Settings.Style2CommentsNumberFillColor
                    CbxNumberFillPattern.SelectedIndex = My.Settings.Style2CommentsNumberFillPattern

                    BtnCommentFontColor.BackColor = My.Settings.Style2FontCommentsColor
                    TxtCommentFontName.Text = My.Settings.Style2FontCommentsFont.Name
                    TxtCommentFontSize.Text = My.Settings.Style2FontCommentsFont.Size
                    CbxCommentFontBold.Checked = My.Settings.Style2FontCommentsFont.Bold
                    CbxCommentFontItalic.Checked = My.Settings.Style2FontCommentsFont.Italic
                    CbxCommentFontUnderline.Checked = My.Settings.Style2FontCommentsFont.Underline
                    CbxCommentFontStrike.Checked = My.Settings.Style2FontCommentsFont.Strikeout
                    BtnCommentLineColor.BackColor = My.Settings.Style2CommentsLineColor
                    CbxCommentLineStyle.SelectedIndex = My.Settings.Style2CommentsLineStyle
                    UpDownCommentLineWeight.Value = My.Settings.Style2CommentsLineWeight

                    BtnCommentFillColor.BackColor = My.Settings.Style2CommentsFillColor
                    CbxCommentFillPattern.SelectedIndex = My.Settings.Style2CommentsFillPattern

                    ' The Style2 shape values load last. An earlier exception in this branch
                    ' leaves these six controls unchanged.
                    CbxCommentRounderCorners.Checked = My.Settings.Style2CommentsRounded
                    UpDownCommentNCount.Value = My.Settings.Style2CommentsNCountComment
                    UpDownCommentHeight.Value = My.Settings.Style2CommentsHeight
                    UpDownCommentWidth.Value = My.Settings.Style2CommentsWidth
                    UpDownNumberNCount.Value = My.Settings.Style2CommentsNCountNumber
                    UpDownNumberSize.Value = My.Settings.Style2CommentsNumberSize
                ' Style 3 repeats the mapping with Style3-prefixed keys, in the same order as the
                ' branches above.
                Case 3
                    BtnNumberFontColor.BackColor = My.Settings.Style3FontCommentsNumberColor
                    TxtNumberFontName.Text = My.Settings.Style3FontCommentsNumberFont.Name
                    TxtNumberFontSize.Text = My.Settings.Style3FontCommentsNumberFont.Size
                    CbxNumberFontBold.Checked = My.Settings.Style3FontCommentsNumberFont.Bold
                    CbxNumberFontItalic.Checked = My.Settings.Style3FontCommentsNumberFont.Italic
                    CbxNumberFontUnderline.Checked = My.Settings.Style3FontCommentsNumberFont.Underline
                    CbxNumberFontStrike.Checked = My.Settings.Style3FontCommentsNumberFont.Strikeout
                    BtnNumberLineColor.BackColor = My.Settings.Style3CommentsNumberLineColor
                    CbxNumberLineStyle.SelectedIndex = My.Settings.Style3CommentsNumberLineStyle
                    UpDownNumberLineWeight.Value = My.Settings.Style3CommentsNumberLineWeight
                    BtnNumberFillColor.BackColor = My.Settings.Style3CommentsNumberFillColor
                    CbxNumberFillPattern.SelectedIndex = My.Settings.Style3CommentsNumberFillPattern

                    BtnCommentFontColor.BackColor = My.Settings.Style3FontCommentsColor
                    TxtCommentFontName.Text = My.Settings.Style3FontCommentsFont.Name
                    TxtCommentFontSize.Text = My.Settings.Style3FontCommentsFont.Size
                    CbxCommentFontBold.Checked = My.Settings.Style3FontCommentsFont.Bold
                    CbxCommentFontItalic.Checked = My.Settings.Style3FontCommentsFont.Italic
                    CbxCommentFontUnderline.Checked = My.Settings.Style3FontCommentsFont.Underline
                    CbxCommentFontStrike.Checked = My.Settings.Style3FontCommentsFont.Strikeout
                    BtnCommentLineColor.BackColor = My.Settings.Style3CommentsLineColor
                    CbxCommentLineStyle.SelectedIndex = My.Settings.Style3CommentsLineStyle
                    UpDownCommentLineWeight.Value = My.Settings.Style3CommentsLineWeight

                    BtnCommentFillColor.BackColor = My.Settings.Style3CommentsFillColor
                    CbxCommentFillPattern.SelectedIndex = My.Settings.Style3CommentsFillPattern

                    ' The Style3 shape values, like the other branches, are the final writes
                    ' before the Select ends.
                    CbxCommentRounderCorners.Checked = My.Settings.Style3CommentsRounded
                    UpDownCommentNCount.Value = My.Settings.Style3CommentsNCountComment
                    UpDownCommentHeight.Value = My.Settings.Style3CommentsHeight
                    UpDownCommentWidth.Value = My.Settings.Style3CommentsWidth
                    UpDownNumberNCount.Value = My.Settings.Style3CommentsNCountNumber
                    UpDownNumberSize.Value = My.Settings.Style3CommentsNumberSize

                ' Style 4 is the last handled value. Any higher number skips every branch.
                Case 4


                    ' The Style4 number block uses the same keys pattern, here with the Style4
                    ' prefix.
                    BtnNumberFontColor.BackColor = My.Settings.Style4FontCommentsNumberColor
                    TxtNumberFontName.Text = My.Settings.Style4FontCommentsNumberFont.Name
                    TxtNumberFontSize.Text = My.Settings.Style4FontCommentsNumberFont.Size
                    CbxNumberFontBold.Checked = My.Settings.Style4FontCommentsNumberFont.Bold
                    CbxNumberFontItalic.Checked = My.Settings.Style4FontCommentsNumberFont.Italic
                    CbxNumberFontUnderline.Checked = My.Settings.Style4FontCommentsNumberFont.Underline
                    CbxNumberFontStrike.Checked = My.Settings.Style4FontCommentsNumberFont.Strikeout
                    BtnNumberLineColor.BackColor = My.Settings.Style4CommentsNumberLineColor
                    CbxNumberLineStyle.SelectedIndex = My.Settings.Style4CommentsNumberLineStyle
                    UpDownNumberLineWeight.Value = My.Settings.Style4CommentsNumberLineWeight
                    BtnNumberFillColor.BackColor = My.Settings.Style4CommentsNumberFillColor
                    CbxNumberFillPattern.SelectedIndex = My.Settings.Style4CommentsNumberFillPattern


                    ' The Style4 comment font is read like the others. Its Name goes to the text
                    ' box and its style flags go to the four check boxes.
                    BtnCommentFontColor.BackColor = My.Settings.Style4FontCommentsColor
                    TxtCommentFontName.Text = My.Settings.Style4FontCommentsFont.Name
                    TxtCommentFontSize.Text = My.Settings.Style4FontCommentsFont.Size
                    CbxCommentFontBold.Checked = My.Settings.Style4FontCommentsFont.Bold
                    CbxCommentFontItalic.Checked = My.Settings.Style4FontCommentsFont.Italic
                    CbxCommentFontUnderline.Checked = My.Settings.Style4FontCommentsFont.Underline
                    CbxCommentFontStrike.Checked = My.Settings.Style4FontCommentsFont.Strikeout

                    ' The Style4 outline settings are subject to the same combo index and
                    ' NumericUpDown range checks as in the other branches.
                    BtnCommentLineColor.BackColor = My.Settings.Style4CommentsLineColor
                    CbxCommentLineStyle.SelectedIndex = My.Settings.Style4CommentsLineStyle
                    UpDownCommentLineWeight.Value = My.Settings.Style4CommentsLineWeight

                    BtnCommentFillColor.BackColor = My.Settings.Style4CommentsFillColor
                    CbxCommentFillPattern.SelectedIndex = My.Settings.Style4CommentsFillPattern

                    ' These six shape values complete style 4. After them, all 30 controls show
                    ' Style4 values.
                    CbxCommentRounderCorners.Checked = My.Settings.Style4CommentsRounded
                    UpDownCommentNCount.Value = My.Settings.Style4CommentsNCountComment
                    UpDownCommentHeight.Value = My.Settings.Style4CommentsHeight
                    UpDownCommentWidth.Value = My.Settings.Style4CommentsWidth
                    UpDownNumberNCount.Value = My.Settings.Style4CommentsNCountNumber
                    UpDownNumberSize.Value = My.Settings.Style4CommentsNumberSize

            End Select

        Catch ex As Exception
            ' Only the exception and a fixed message are logged. The message does not include the
            ' Style value or the name of the control that failed, and the method returns normally
            ' to its caller.
            Log.Error(ex, "Error while loading settings")
        End Try

    End Sub

End Class
