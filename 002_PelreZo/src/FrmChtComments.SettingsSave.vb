' Saves the comment-styling dialog's control values into one of five numbered presets in the
' application's user settings. A single method reads every relevant control and writes each value
' to the matching property of the chosen preset. Colour buttons supply their BackColor, combo
' boxes their SelectedIndex, spinners their Value, and text boxes the font name and size. Fonts
' are built by FontCreator from a name, a size and four checkbox controls. My.Settings is
' application-wide state, so each assignment is visible to other readers at once, before Save
' writes it to disk.
Imports PelreZo.WBSTools
Imports Microsoft.Office.Interop

Partial Public Class FrmChtComments
    Inherits System.Windows.Forms.Form

#Region "METHODS"

    ''' <summary>
    ''' Copies the dialog's current control values into user-settings preset number Style (0 to 4)
    ''' and saves them. Any other value matches no Case, so nothing is assigned, but Save still runs
    ''' and writes whatever the settings already held. Exceptions are logged and passed on to the
    ''' caller, which reports the failed save.
    ''' </summary>
    Private Sub SettingsSave(ByVal Style As Integer)
        ' Assignments take effect one at a time. If a conversion fails partway through a branch,
        ' the values assigned before it stay in the in-memory settings, but this call never
        ' reaches Save to write them.
        Try
            ' Only the properties of the chosen preset are touched. For example, Style = 2 writes
            ' the Style2 properties and leaves the other four presets as they were.
            Select Case Style
                Case 0
                    ' Each colour button shows its chosen colour as its BackColor, so the button's
                    ' background is the value stored.
                    My.Settings.Style0FontCommentsNumberColor = Me.BtnNumberFontColor.BackColor
                    ' CSng parses the size text using the current culture and throws
                    ' InvalidCastException on non-numeric text; "12" becomes 12.0. The four
                    ' checkbox controls themselves are passed, not their Checked values.
                    My.Settings.Style0FontCommentsNumberFont = FontCreator(Me.TxtNumberFontName.Text, CSng(TxtNumberFontSize.Text),
                                                                           CbxNumberFontBold, CbxNumberFontItalic, CbxNumberFontUnderline, CbxNumberFontStrike)
                    My.Settings.Style0CommentsNumberLineColor = Me.BtnNumberLineColor.BackColor
                    ' The index is stored, not the item text, so reordering the combo box items
                    ' changes what saved indexes mean. An empty selection stores -1.
                    My.Settings.Style0CommentsNumberLineStyle = Me.CbxNumberLineStyle.SelectedIndex
                    ' NumericUpDown.Value is a Decimal, and CDbl turns it into the Double the
                    ' setting holds; 0.75D becomes 0.75.
                    My.Settings.Style0CommentsNumberLineWeight = CDbl(Me.UpDownNumberLineWeight.Value)
                    My.Settings.Style0CommentsNumberFillColor = Me.BtnNumberFillColor.BackColor
                    My.Settings.Style0CommentsNumberFillPattern = Me.CbxNumberFillPattern.SelectedIndex
                    ' The comment-text group repeats the number group's sequence: font colour,
                    ' font, line colour, line style, line weight, fill colour, fill pattern.
                    My.Settings.Style0FontCommentsColor = Me.BtnCommentFontColor.BackColor
                    ' Comment font size comes from its own text box and has the same parse rules
                    ' and failure behaviour as the number font size.
                    My.Settings.Style0FontCommentsFont = FontCreator(Me.TxtCommentFontName.Text, CSng(TxtCommentFontSize.Text),
                                                                     CbxCommentFontBold, CbxCommentFontItalic, CbxCommentFontUnderline, CbxCommentFontStrike)
                    My.Settings.Style0CommentsLineColor = Me.BtnCommentLineColor.BackColor
                    My.Settings.Style0CommentsLineStyle = Me.CbxCommentLineStyle.SelectedIndex
                    My.Settings.Style0CommentsLineWeight = CDbl(Me.UpDownCommentLineWeight.Value)
                    My.Settings.Style0CommentsFillColor = Me.BtnCommentFillColor.BackColor
                    My.Settings.Style0CommentsFillPattern = Me.CbxCommentFillPattern.SelectedIndex
                    ' Stores the checkbox's Boolean Checked state directly, with no conversion.
                    My.Settings.Style0CommentsRounded = CbxCommentRounderCorners.Checked
                    ' The count spinners are stored as Double like every other spinner value, so a
                    ' count of 3 is saved as 3.0.
                    My.Settings.Style0CommentsNCountComment = CDbl(Me.UpDownCommentNCount.Value)
                    My.Settings.Style0CommentsHeight = CDbl(Me.UpDownCommentHeight.Value)
                    My.Settings.Style0CommentsWidth = CDbl(Me.UpDownCommentWidth.Value)
                    My.Settings.Style0CommentsNCountNumber = CDbl(Me.UpDownNumberNCount.Value)
                    My.Settings.Style0CommentsNumberSize = CDbl(Me.UpDownNumberSize.Value)
                ' Case 1 mirrors Case 0 assignment for assignment, reading the same controls. A
                ' control added to the dialog must be added to all five branches and to each
                ' preset's settings.
                Case 1
                    My.Settings.Style1FontCommentsNumberColor = Me.BtnNumberFontColor.BackColor
                    ' The font size text is parsed again in every branch, so the same bad input
                    ' fails whichever preset is chosen.
                    My.Settings.Style1FontCommentsNumberFont = FontCreator(Me.TxtNumberFontName.Text, CSng(TxtNumberFontSize.Text),
                                                                           CbxNumberFontBold, CbxNumberFontItalic, CbxNumberFontUnderline, CbxNumberFontStrike)
                    My.Settings.Style1CommentsNumberLineColor = Me.BtnNumberLineColor.BackColor
                    My.Settings.Style1CommentsNumberLineStyle = Me.CbxNumberLineStyle.SelectedIndex
                    My.Settings.Style1CommentsNumberLineWeight = CDbl(Me.UpDownNumberLineWeight.Value)
                    My.Settings.Style1CommentsNumberFillColor = Me.BtnNumberFillColor.BackColor
                    My.Settings.Style1CommentsNumberFillPattern = Me.CbxNumberFillPattern.SelectedIndex
                    My.Settings.Style1FontCommentsColor = Me.BtnCommentFontColor.BackColor
                    My.Settings.Style1FontCommentsFont = FontCreator(Me.TxtCommentFontName.Text, CSng(TxtCommentFontSize.Text),
                                                                     CbxCommentFontBold, CbxCommentFontItalic, CbxCommentFontUnderline, CbxCommentFontStrike)
                    My.Settings.Style1CommentsLineColor = Me.BtnCommentLineColor.BackColor
                    My.Settings.Style1CommentsLineStyle = Me.CbxCommentLineStyle.SelectedIndex
                    My.Settings.Style1CommentsLineWeight = CDbl(Me.UpDownCommentLineWeight.Value)
                    My.Settings.Style1CommentsFillColor = Me.BtnCommentFillColor.BackColor
                    My.Settings.Style1CommentsFillPattern = Me.CbxCommentFillPattern.SelectedIndex
                    ' The rounded-corner flag, like every other value here, is read from the
                    ' shared dialog controls, not from the preset being overwritten.
                    My.Settings.Style1CommentsRounded = CbxCommentRounderCorners.Checked
                    My.Settings.Style1CommentsNCountComment = CDbl(Me.UpDownCommentNCount.Value)
                    My.Settings.Style1CommentsHeight = CDbl(Me.UpDownCommentHeight.Value)
                    My.Settings.Style1CommentsWidth = CDbl(Me.UpDownCommentWidth.Value)
                    My.Settings.Style1CommentsNCountNumber = CDbl(Me.UpDownNumberNCount.Value)
                    My.Settings.Style1CommentsNumberSize = CDbl(Me.UpDownNumberSize.Value)
                ' Case 2 follows the same twenty assignments, writing only Style2 properties.
                Case 2
                    My.Settings.Style2FontCommentsNumberColor = Me.BtnNumberFontColor.BackColor
                    My.Settings.Style2FontCommentsNumberFont = FontCreator(Me.TxtNumberFontName.Text, CSng(TxtNumberFontSize.Text),
                                                                           CbxNumberFontBold, CbxNumberFontItalic, CbxNumberFontUnderline, CbxNumberFontStrike)
                    My.Settings.Style2CommentsNumberLineColor = Me.BtnNumberLineColor.BackColor
                    My.Settings.Style2CommentsNumberLineStyle = Me.CbxNumberLineStyle.SelectedIndex
                    My.Settings.Style2CommentsNumberLineWeight = CDbl(Me.UpDownNumberLineWeight.Value)
                    My.Settings.Style2CommentsNumberFillColor = Me.BtnNumberFillColor.BackColor
                    My.Settings.Style2CommentsNumberFillPattern = Me.CbxNumberFillPattern.SelectedIndex
                    My.Settings.Style2FontCommentsColor = Me.BtnCommentFontColor.BackColor
                    ' The comment font is rebuilt from the current text box and checkbox state,
                    ' not copied from any font already held in the preset.
                    My.Settings.Style2FontCommentsFont = FontCreator(Me.TxtCommentFontName.Text, CSng(TxtCommentFontSize.Text),
                                                                     CbxCommentFontBold, CbxCommentFontItalic, CbxCommentFontUnderline, CbxCommentFontStrike)
                    My.Settings.Style2CommentsLineColor = Me.BtnCommentLineColor.BackColor
                    My.Settings.Style2CommentsLineStyle = Me.CbxCommentLineStyle.SelectedIndex
                    My.Settings.Style2CommentsLineWeight = CDbl(Me.UpDownCommentLineWeight.Value)
                    My.Settings.Style2CommentsFillColor = Me.BtnCommentFillColor.BackColor
                    My.Settings.Style2CommentsFillPattern = Me.CbxCommentFillPattern.SelectedIndex
                    My.Settings.Style2CommentsRounded = CbxCommentRounderCorners.Checked
                    My.Settings.Style2CommentsNCountComment = CDbl(Me.UpDownCommentNCount.Value)
                    My.Settings.Style2CommentsHeight = CDbl(Me.UpDownCommentHeight.Value)
                    My.Settings.Style2CommentsWidth = CDbl(Me.UpDownCommentWidth.Value)
                    My.Settings.Style2CommentsNCountNumber = CDbl(Me.UpDownNumberNCount.Value)
                    My.Settings.Style2CommentsNumberSize = CDbl(Me.UpDownNumberSize.Value)
                ' Case 3 follows the same twenty assignments, writing only Style3 properties.
                Case 3
                    My.Settings.Style3FontCommentsNumberColor = Me.BtnNumberFontColor.BackColor
                    My.Settings.Style3FontCommentsNumberFont = FontCreator(Me.TxtNumberFontName.Text, CSng(TxtNumberFontSize.Text),
                                                                           CbxNumberFontBold, CbxNumberFontItalic, CbxNumberFontUnderline, CbxNumberFontStrike)
                    My.Settings.Style3CommentsNumberLineColor = Me.BtnNumberLineColor.BackColor
                    My.Settings.Style3CommentsNumberLineStyle = Me.CbxNumberLineStyle.SelectedIndex
                    My.Settings.Style3CommentsNumberLineWeight = CDbl(Me.UpDownNumberLineWeight.Value)
                    My.Settings.Style3CommentsNumberFillColor = Me.BtnNumberFillColor.BackColor
                    My.Settings.Style3CommentsNumberFillPattern = Me.CbxNumberFillPattern.SelectedIndex
                    My.Settings.Style3FontCommentsColor = Me.BtnCommentFontColor.BackColor
                    ' Parse failures here leave the Style3 number fields already assigned above in
                    ' memory.
                    My.Settings.Style3FontCommentsFont = FontCreator(Me.TxtCommentFontName.Text, CSng(TxtCommentFontSize.Text),
                                                                     CbxCommentFontBold, CbxCommentFontItalic, CbxCommentFontUnderline, CbxCommentFontStrike)
                    My.Settings.Style3CommentsLineColor = Me.BtnCommentLineColor.BackColor
                    My.Settings.Style3CommentsLineStyle = Me.CbxCommentLineStyle.SelectedIndex
                    My.Settings.Style3CommentsLineWeight = CDbl(Me.UpDownCommentLineWeight.Value)
                    My.Settings.Style3CommentsFillColor = Me.BtnCommentFillColor.BackColor
                    My.Settings.Style3CommentsFillPattern = Me.CbxCommentFillPattern.SelectedIndex
                    My.Settings.Style3CommentsRounded = CbxCommentRounderCorners.Checked
                    My.Settings.Style3CommentsNCountComment = CDbl(Me.UpDownCommentNCount.Value)
                    My.Settings.Style3CommentsHeight = CDbl(Me.UpDownCommentHeight.Value)
                    My.Settings.Style3CommentsWidth = CDbl(Me.UpDownCommentWidth.Value)
                    My.Settings.Style3CommentsNCountNumber = CDbl(Me.UpDownNumberNCount.Value)
                    My.Settings.Style3CommentsNumberSize = CDbl(Me.UpDownNumberSize.Value)
                ' Case 4 is the highest preset index handled, again with the same twenty
                ' assignments.
                Case 4
                    My.Settings.Style4FontCommentsNumberColor = Me.BtnNumberFontColor.BackColor
                    My.Settings.Style4FontCommentsNumberFont = FontCreator(Me.TxtNumberFontName.Text, CSng(TxtNumberFontSize.Text),
                                                                           CbxNumberFontBold, CbxNumberFontItalic, CbxNumberFontUnderline, CbxNumberFontStrike)
                    My.Settings.Style4CommentsNumberLineColor = Me.BtnNumberLineColor.BackColor
                    My.Settings.Style4CommentsNumberLineStyle = Me.CbxNumberLineStyle.SelectedIndex
                    My.Settings.Style4CommentsNumberLineWeight = CDbl(Me.UpDownNumberLineWeight.Value)
                    My.Settings.Style4CommentsNumberFillColor = Me.BtnNumberFillColor.BackColor
                    My.Settings.Style4CommentsNumberFillPattern = Me.CbxNumberFillPattern.SelectedIndex
                    My.Settings.Style4FontCommentsColor = Me.BtnCommentFontColor.BackColor
                    My.Settings.Style4FontCommentsFont = FontCreator(Me.TxtCommentFontName.Text, CSng(TxtCommentFontSize.Text),
                                                                     CbxCommentFontBold, CbxCommentFontItalic, CbxCommentFontUnderline, CbxCommentFontStrike)
                    My.Settings.Style4CommentsLineColor = Me.BtnCommentLineColor.BackColor
                    My.Settings.Style4CommentsLineStyle = Me.CbxCommentLineStyle.SelectedIndex
                    My.Settings.Style4CommentsLineWeight = CDbl(Me.UpDownCommentLineWeight.Value)
                    My.Settings.Style4CommentsFillColor = Me.BtnCommentFillColor.BackColor
                    My.Settings.Style4CommentsFillPattern = Me.CbxCommentFillPattern.SelectedIndex
                    My.Settings.Style4CommentsRounded = CbxCommentRounderCorners.Checked
                    My.Settings.Style4CommentsNCountComment = CDbl(Me.UpDownCommentNCount.Value)
                    My.Settings.Style4CommentsHeight = CDbl(Me.UpDownCommentHeight.Value)
                    My.Settings.Style4CommentsWidth = CDbl(Me.UpDownCommentWidth.Value)
                    My.Settings.Style4CommentsNCountNumber = CDbl(Me.UpDownNumberNCount.Value)
                    ' The number size is the last value written in every branch, just before
                    ' control leaves the Select block.
                    My.Settings.Style4CommentsNumberSize = CDbl(Me.UpDownNumberSize.Value)
            End Select
            ' Save sits after the Select block, so it runs once for every call. It saves the whole
            ' settings object, so any other pending changes in My.Settings are also written to
            ' disk.
            My.Settings.Save()
        Catch ex As Exception
            ' Logs the exception, including its stack trace, and passes it on to the caller.
            Log.Error(ex, "Error while savings settings")
            ' A bare Throw rethrows the original exception with its original stack trace, so the
            ' caller sees where the failure actually happened.
            Throw
        End Try
    End Sub

#End Region

End Class
