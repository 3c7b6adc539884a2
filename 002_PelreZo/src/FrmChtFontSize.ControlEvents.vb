' Event handlers for a chart font settings form, where a sample column chart is redrawn as the
' user edits fonts and colours for the data labels (DL) and the category labels (CAT). Each edit
' handler calls RefreshCharts only while VELBENO_Language.FrmLoaded is true, so controls filled
' while that flag is false cause no redraw. Save first runs SettingsSave for the current style and
' scenario, then copies that numbered style into the StyleActive settings, then persists
' everything with My.Settings.Save. Undo reloads through SettingsLoad and redraws. Closing the
' form resets the shared scenario and load flag, and all colour buttons share one MyDialog whose
' custom palette is written back to settings.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports ObroVik.MSO
Imports ObroVik.XL
Imports NLog
Imports PelreZo.ExtensionMethods
Imports PelreZo.Utilities

Partial Public Class FrmChtFontSize
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the nine settings of one numbered style group (Style0 to Style4) into the matching
    ''' StyleActive settings. The copy is made in memory only and is written to disk by the
    ''' My.Settings.Save call in BtnSave_Click, which calls this method after SettingsSave.
    ''' </summary>
    Private Sub SettingsSaveActive(Style As Integer)

        Try

            ' Style picks the source group. For example, 2 copies Style2ChartSize into
            ' StyleActiveChartSize, and likewise for the other eight fields. A value outside 0 to
            ' 4 matches no Case and leaves every StyleActive setting unchanged.
            Select Case Style
                Case 0
                    My.Settings.StyleActiveFontDLabelsColor = My.Settings.Style0FontDLabelsColor
                    My.Settings.StyleActiveFontDLabelsFont = My.Settings.Style0FontDLabelsFont
                    My.Settings.StyleActiveFontALabelsColor = My.Settings.Style0FontALabelsColor
                    My.Settings.StyleActiveFontALabelsFont = My.Settings.Style0FontALabelsFont
                    My.Settings.StyleActiveChartHeightWidth = My.Settings.Style0ChartHeightWidth
                    My.Settings.StyleActiveChartSize = My.Settings.Style0ChartSize
                    My.Settings.StyleActiveDataLabelsOutlineCheck = My.Settings.Style0DataLabelsOutlineCheck
                    My.Settings.StyleActiveDataLabelsOutlineRadius = My.Settings.Style0DataLabelsOutlineRadius
                    My.Settings.StyleActiveDataLabelsOutlineColor = My.Settings.Style0DataLabelsOutlineColor

                Case 1
                    My.Settings.StyleActiveFontDLabelsColor = My.Settings.Style1FontDLabelsColor
                    My.Settings.StyleActiveFontDLabelsFont = My.Settings.Style1FontDLabelsFont
                    My.Settings.StyleActiveFontALabelsColor = My.Settings.Style1FontALabelsColor
                    My.Settings.StyleActiveFontALabelsFont = My.Settings.Style1FontALabelsFont
                    My.Settings.StyleActiveChartHeightWidth = My.Settings.Style1ChartHeightWidth
                    My.Settings.StyleActiveChartSize = My.Settings.Style1ChartSize
                    My.Settings.StyleActiveDataLabelsOutlineCheck = My.Settings.Style1DataLabelsOutlineCheck
                    My.Settings.StyleActiveDataLabelsOutlineRadius = My.Settings.Style1DataLabelsOutlineRadius
                    My.Settings.StyleActiveDataLabelsOutlineColor = My.Settings.Style1DataLabelsOutlineColor

                Case 2
                    My.Settings.StyleActiveFontDLabelsColor = My.Settings.Style2FontDLabelsColor
                    My.Settings.StyleActiveFontDLabelsFont = My.Settings.Style2FontDLabelsFont
                    My.Settings.StyleActiveFontALabelsColor = My.Settings.Style2FontALabelsColor
                    My.Settings.StyleActiveFontALabelsFont = My.Settings.Style2FontALabelsFont
                    My.Settings.StyleActiveChartHeightWidth = My.Settings.Style2ChartHeightWidth
                    My.Settings.StyleActiveChartSize = My.Settings.Style2ChartSize
                    My.Settings.StyleActiveDataLabelsOutlineCheck = My.Settings.Style2DataLabelsOutlineCheck
                    My.Settings.StyleActiveDataLabelsOutlineRadius = My.Settings.Style2DataLabelsOutlineRadius
                    My.Settings.StyleActiveDataLabelsOutlineColor = My.Settings.Style2DataLabelsOutlineColor

                Case 3
                    My.Settings.StyleActiveFontDLabelsColor = My.Settings.Style3FontDLabelsColor
                    My.Settings.StyleActiveFontDLabelsFont = My.Settings.Style3FontDLabelsFont
                    My.Settings.StyleActiveFontALabelsColor = My.Settings.Style3FontALabelsColor
                    My.Settings.StyleActiveFontALabelsFont = My.Settings.Style3FontALabelsFont
                    My.Settings.StyleActiveChartHeightWidth = My.Settings.Style3ChartHeightWidth
                    My.Settings.StyleActiveChartSize = My.Settings.Style3ChartSize
                    My.Settings.StyleActiveDataLabelsOutlineCheck = My.Settings.Style3DataLabelsOutlineCheck
                    My.Settings.StyleActiveDataLabelsOutlineRadius = My.Settings.Style3DataLabelsOutlineRadius
                    My.Settings.StyleActiveDataLabelsOutlineColor = My.Settings.Style3DataLabelsOutlineColor

                Case 4
                    My.Settings.StyleActiveFontDLabelsColor = My.Settings.Style4FontDLabelsColor
                    My.Settings.StyleActiveFontDLabelsFont = My.Settings.Style4FontDLabelsFont
                    My.Settings.StyleActiveFontALabelsColor = My.Settings.Style4FontALabelsColor
                    My.Settings.StyleActiveFontALabelsFont = My.Settings.Style4FontALabelsFont
                    My.Settings.StyleActiveChartHeightWidth = My.Settings.Style4ChartHeightWidth
                    My.Settings.StyleActiveChartSize = My.Settings.Style4ChartSize
                    My.Settings.StyleActiveDataLabelsOutlineCheck = My.Settings.Style4DataLabelsOutlineCheck
                    My.Settings.StyleActiveDataLabelsOutlineRadius = My.Settings.Style4DataLabelsOutlineRadius
                    My.Settings.StyleActiveDataLabelsOutlineColor = My.Settings.Style4DataLabelsOutlineColor

            End Select

        Catch ex As Exception

            ' The error is logged and not rethrown, so BtnSave_Click still goes on to save
            ' settings and show its success message.
            Log.Error(ex, "Error while saving settings active")

        End Try

    End Sub

    ''' <summary>
    ''' Redraws the sample chart in place on the picture box's current bitmap. The font names, style
    ''' flags and colours come from the live form controls, not from saved settings, so unsaved
    ''' edits show at once. The column fill colour and pattern come from the StyleActive settings.
    ''' If the picture box has no image, nothing is drawn.
    ''' </summary>
    Private Sub RefreshCharts()

        Try

            If PbChartColumnScenarios.Image IsNot Nothing Then

                ' The Graphics object draws straight onto the existing Image. The Using block
                ' disposes it once the drawing is done.
                Using g As Graphics = Graphics.FromImage(PbChartColumnScenarios.Image)

                    ' The DL arguments come first (colour, name, bold, italic, underline, strike),
                    ' followed by the same six CAT arguments in the same order. Changing the order
                    ' would swap the styling of the two label sets.
                    DrawChart_Column(g, New Point(10, 180), My.Settings.StyleActiveColumnFillColor1, My.Settings.StyleActiveColumnFillPattern1, BtnDLFontColor.BackColor, TxtDLFontName.Text, CbxDLFontBold.Checked, CbxDLFontItalic.Checked, CbxDLFontUnderline.Checked, CbxDLFontStrike.Checked, BtnCATFontColor.BackColor, TxtCATFontName.Text, CbxCATFontBold.Checked, CbxCATFontItalic.Checked, CbxCATFontUnderline.Checked, CbxCATFontStrike.Checked)

                    ' Drawing into the bitmap does not repaint the control, so Refresh is needed
                    ' to make the change visible.
                    PbChartColumnScenarios.Refresh()

                End Using

            End If

        Catch ex As Exception

            Log.Error(ex, "Error while refreshing charts")

        End Try

    End Sub

    ''' <summary>
    ''' The order matters. SettingsSave stores the form values for the current style and scenario,
    ''' SettingsSaveActive then copies the current style into the StyleActive settings, and only
    ''' then is My.Settings.Save called to persist both.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click

        Log.InfoExtended("BEG", "BtnSave_Click", 2008)

        Try

            ' The wait cursor is reset in Finally, so it is restored whether the save succeeds or
            ' throws.
            Cursor.Current = Cursors.WaitCursor

            SettingsSave(VELBENO_Language.CurrentStyle, VELBENO_Language.CurrentScenario)
            SettingsSaveActive(VELBENO_Language.CurrentStyle)

            ' This also writes the CustomColors palette that the colour button handlers stored in
            ' memory.
            My.Settings.Save()
            MsgBox(VELBENO_Language.MsgSettingsSaveSuccess, vbInformation, VELBENO_Language.MsgBoxTITLE)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnSave_Click event")

            ' This message appears only if SettingsSave, My.Settings.Save or the success MsgBox
            ' throws. Errors inside SettingsSaveActive are caught there and never reach this
            ' point.
            MsgBox(VELBENO_Language.MsgSettingsSaveError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)

        Finally

            Cursor.Current = Cursors.Default

        End Try

        Log.InfoExtended("END", "BtnSave_Click", 2022)

    End Sub

    ''' <summary>
    ''' Discards unsaved edits by reloading the current style and scenario through SettingsLoad,
    ''' then redraws the sample chart explicitly so it matches the reloaded controls.
    ''' </summary>
    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click

        Try

            Cursor.Current = Cursors.WaitCursor

            SettingsLoad(VELBENO_Language.CurrentStyle, VELBENO_Language.CurrentScenario)
            RefreshCharts()

            MsgBox(VELBENO_Language.MsgSettingsReload, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnUndo_Click event")

            MsgBox(VELBENO_Language.MsgSettingsReloadError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)

        Finally

            Cursor.Current = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Resets the shared state on VELBENO_Language when the form closes. CurrentScenario goes back
    ''' to "0" and FrmLoaded to False, so the next time the form opens it starts from scenario "0"
    ''' and does no redraws until loading sets the flag again.
    ''' </summary>
    Private Sub FrmChtFontSize_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Try

            VELBENO_Language.CurrentScenario = "0"
            VELBENO_Language.FrmLoaded = False

        Catch ex As Exception

            Log.Error(ex, "Error in FrmChtFontSize_FormClosed event")

        Finally

            Cursor.Current = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Opens Font_Dialog and, only on OK, copies the chosen font into the supplied controls: name,
    ''' rounded size and the four style flags. On Cancel the controls are left as they were. Setting
    ''' Text or Checked to a new value raises that control's change handler, which redraws the chart
    ''' once the form is loaded.
    ''' </summary>
    Private Sub FontAssignment(Textbox As TextBox, Size As TextBox, Bold As CheckBox, Italic As CheckBox, Underline As CheckBox, Strike As CheckBox)

        Try

            If Font_Dialog.ShowDialog = DialogResult.OK Then

                Textbox.Text = Font_Dialog.Font.Name

                ' Math.Round uses banker's rounding by default, so 10.5 becomes 10 and 11.5
                ' becomes 12. The Double result is implicitly converted to text for the size box.
                Size.Text = Math.Round(Font_Dialog.Font.Size)

                Bold.Checked = Font_Dialog.Font.Bold
                Italic.Checked = Font_Dialog.Font.Italic
                Underline.Checked = Font_Dialog.Font.Underline
                Strike.Checked = Font_Dialog.Font.Strikeout

            End If

        Catch ex As Exception

            Log.Error(ex, "Error while assigning the font")

        End Try

    End Sub

    ''' <summary>
    ''' The button's BackColor holds the chosen DL label colour, and RefreshCharts reads it from
    ''' there. Setting it on OK raises BackColorChanged, which triggers the redraw.
    ''' </summary>
    Private Sub BtnDLFontColor_Click(sender As Object, e As EventArgs) Handles BtnDLFontColor.Click

        Try

            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnDLFontColor.BackColor = MyDialog.Color
            End If

            ' The custom palette is stored even if the dialog was cancelled, so colours added to
            ' it are kept. It reaches disk only when settings are saved.
            My.Settings.CustomColors = MyDialog.CustomColors

        Catch ex As Exception

            Log.Error(ex, "Error in BtnDLFontColor_Click event")

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the DL colour button, but the colour is stored on the CAT button that
    ''' RefreshCharts reads for the category labels.
    ''' </summary>
    Private Sub BtnCATFontColor_Click(sender As Object, e As EventArgs) Handles BtnCATFontColor.Click

        Try

            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnCATFontColor.BackColor = MyDialog.Color
            End If

            My.Settings.CustomColors = MyDialog.CustomColors

        Catch ex As Exception

            Log.Error(ex, "Error in BtnCATFontColor_Click event")

        End Try

    End Sub

    ''' <summary>
    ''' Fires whenever the DL colour button's BackColor changes, whether from the dialog or from
    ''' code such as SettingsLoad. The redraw happens only after the form is loaded.
    ''' </summary>
    Private Sub BtnDLFontColor_BackColorChanged(sender As Object, e As EventArgs) Handles BtnDLFontColor.BackColorChanged

        Try

            If VELBENO_Language.FrmLoaded Then RefreshCharts()

        Catch ex As Exception

            Log.Error(ex, "Error in BtnDLFontColor_BackColorChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Counterpart for the CAT colour. It redraws on the same FrmLoaded condition.
    ''' </summary>
    Private Sub BtnCATFontColor_BackColorChanged(sender As Object, e As EventArgs) Handles BtnCATFontColor.BackColorChanged

        Try

            If VELBENO_Language.FrmLoaded Then RefreshCharts()

        Catch ex As Exception

            Log.Error(ex, "Error in BtnCATFontColor_BackColorChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Typing in the name box or picking a font through FontAssignment both land here and redraw
    ''' the chart.
    ''' </summary>
    Private Sub TxtDLFontName_TextChanged(sender As Object, e As EventArgs) Handles TxtDLFontName.TextChanged

        Try

            If VELBENO_Language.FrmLoaded Then RefreshCharts()

        Catch ex As Exception

            Log.Error(ex, "Error in TxtDLFontName_TextChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same redraw on a CAT font name change, under the FrmLoaded condition.
    ''' </summary>
    Private Sub TxtCATFontName_TextChanged(sender As Object, e As EventArgs) Handles TxtCATFontName.TextChanged

        Try

            If VELBENO_Language.FrmLoaded Then RefreshCharts()

        Catch ex As Exception

            Log.Error(ex, "Error in TxtCATFontName_TextChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Size edits, including the rounded size written by FontAssignment, trigger a redraw once the
    ''' form is loaded.
    ''' </summary>
    Private Sub TxtDLFontSize_TextChanged(sender As Object, e As EventArgs) Handles TxtDLFontSize.TextChanged

        Try

            If VELBENO_Language.FrmLoaded Then RefreshCharts()

        Catch ex As Exception

            Log.Error(ex, "Error in TxtDLFontSize_TextChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' CAT counterpart of the DL size handler.
    ''' </summary>
    Private Sub TxtCATFontSize_TextChanged(sender As Object, e As EventArgs) Handles TxtCATFontSize.TextChanged

        Try

            If VELBENO_Language.FrmLoaded Then RefreshCharts()

        Catch ex As Exception

            Log.Error(ex, "Error in TxtCATFontSize_TextChanged event")

        End Try

    End Sub

#Region "FontStyle DataLabels and Axis Labels"

    ''' <summary>
    ''' The style checkboxes act as flat toggle buttons. Each handler redraws the chart and then
    ''' sets the hover and pressed colours to match the new checked state, so the toggle keeps its
    ''' checked or unchecked look while the mouse is over it or pressing it.
    ''' </summary>
    Private Sub CbxDLFontBold_CheckedChanged(sender As Object, e As EventArgs) Handles CbxDLFontBold.CheckedChanged

        Try

            If VELBENO_Language.FrmLoaded Then RefreshCharts()

            ' ColorChecked is used while the box is checked and ColorUnChecked while it is clear.
            ' Both colours are switched together so hover and press look alike.
            If CbxDLFontBold.Checked Then
                CbxDLFontBold.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxDLFontBold.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxDLFontBold.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxDLFontBold.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CbxDLFontBold_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same toggle handling for CAT bold.
    ''' </summary>
    Private Sub CbxCATFontBold_CheckedChanged(sender As Object, e As EventArgs) Handles CbxCATFontBold.CheckedChanged

        Try

            If VELBENO_Language.FrmLoaded Then RefreshCharts()

            If CbxCATFontBold.Checked Then
                CbxCATFontBold.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxCATFontBold.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxCATFontBold.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxCATFontBold.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CbxCATFontBold_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same toggle handling for DL italic.
    ''' </summary>
    Private Sub CbxDLFontItalic_CheckedChanged(sender As Object, e As EventArgs) Handles CbxDLFontItalic.CheckedChanged

        Try

            If VELBENO_Language.FrmLoaded Then RefreshCharts()

            If CbxDLFontItalic.Checked Then
                CbxDLFontItalic.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxDLFontItalic.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxDLFontItalic.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxDLFontItalic.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CbxDLFontItalic_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same toggle handling for CAT italic.
    ''' </summary>
    Private Sub CbxCATFontItalic_CheckedChanged(sender As Object, e As EventArgs) Handles CbxCATFontItalic.CheckedChanged

        Try

            If VELBENO_Language.FrmLoaded Then RefreshCharts()

            If CbxCATFontItalic.Checked Then
                CbxCATFontItalic.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxCATFontItalic.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxCATFontItalic.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxCATFontItalic.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CbxCATFontItalic_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same toggle handling for DL underline.
    ''' </summary>
    Private Sub CbxDLFontUnderline_CheckedChanged(sender As Object, e As EventArgs) Handles CbxDLFontUnderline.CheckedChanged

        Try

            If VELBENO_Language.FrmLoaded Then RefreshCharts()

            If CbxDLFontUnderline.Checked Then
                CbxDLFontUnderline.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxDLFontUnderline.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxDLFontUnderline.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxDLFontUnderline.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CbxDLFontUnderline_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same toggle handling for CAT underline.
    ''' </summary>
    Private Sub CbxCATFontUnderline_CheckedChanged(sender As Object, e As EventArgs) Handles CbxCATFontUnderline.CheckedChanged

        Try

            If VELBENO_Language.FrmLoaded Then RefreshCharts()

            If CbxCATFontUnderline.Checked Then
                CbxCATFontUnderline.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxCATFontUnderline.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxCATFontUnderline.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxCATFontUnderline.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CbxCATFontUnderline_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same toggle handling for DL strikeout.
    ''' </summary>
    Private Sub CbxDLFontStrike_CheckedChanged(sender As Object, e As EventArgs) Handles CbxDLFontStrike.CheckedChanged

        Try

            If VELBENO_Language.FrmLoaded Then RefreshCharts()

            If CbxDLFontStrike.Checked Then
                CbxDLFontStrike.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxDLFontStrike.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxDLFontStrike.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxDLFontStrike.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CbxDLFontStrike_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Same toggle handling for CAT strikeout.
    ''' </summary>
    Private Sub CbxCATFontStrike_CheckedChanged(sender As Object, e As EventArgs) Handles CbxCATFontStrike.CheckedChanged

        Try

            If VELBENO_Language.FrmLoaded Then RefreshCharts()

            If CbxCATFontStrike.Checked Then
                CbxCATFontStrike.FlatAppearance.MouseDownBackColor = ColorChecked
                CbxCATFontStrike.FlatAppearance.MouseOverBackColor = ColorChecked
            Else
                CbxCATFontStrike.FlatAppearance.MouseDownBackColor = ColorUnChecked
                CbxCATFontStrike.FlatAppearance.MouseOverBackColor = ColorUnChecked
            End If

        Catch ex As Exception

            Log.Error(ex, "Error in CbxCATFontStrike_CheckedChanged event")

        End Try

    End Sub

    ''' <summary>
    ''' Passes the DL name box, size box and four style checkboxes, so the chosen font is written
    ''' only to the data label controls.
    ''' </summary>
    Private Sub BtnFontEditDL_Click(sender As Object, e As EventArgs) Handles BtnFontEditDL.Click

        Try

            FontAssignment(TxtDLFontName, TxtDLFontSize, CbxDLFontBold, CbxDLFontItalic, CbxDLFontUnderline, CbxDLFontStrike)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnFontEditDL_Click event")

        End Try

    End Sub

    ''' <summary>
    ''' Passes the CAT controls, so the chosen font is written only to the category label controls.
    ''' </summary>
    Private Sub BtnFontEditCAT_Click(sender As Object, e As EventArgs) Handles BtnFontEditCAT.Click

        Try

            FontAssignment(TxtCATFontName, TxtCATFontSize, CbxCATFontBold, CbxCATFontItalic, CbxCATFontUnderline, CbxCATFontStrike)

        Catch ex As Exception

            Log.Error(ex, "Error in BtnFontEditCAT_Click event")

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Restores the normal cursor as the form starts to close, in case a wait cursor is still
    ''' showing.
    ''' </summary>
    Private Sub FrmChtFontSize_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Cursor.Current = Cursors.Default
    End Sub

#Region "Outline Assignment"

    ''' <summary>
    ''' Stores the chosen outline colour on the button's BackColor, using the same shared dialog as
    ''' the font colour buttons.
    ''' </summary>
    Private Sub BtnOutlineColor_Click(sender As Object, e As EventArgs) Handles BtnOutlineColor.Click

        Try

            If MyDialog.ShowDialog() = DialogResult.OK Then
                BtnOutlineColor.BackColor = MyDialog.Color
            End If

            ' As with the font colour buttons, the custom palette is stored whether or not the
            ' user pressed OK.
            My.Settings.CustomColors = MyDialog.CustomColors

        Catch ex As Exception

            Log.Error(ex, "Error in BtnOutlineColor_Click event")

        End Try

    End Sub


#End Region

End Class
