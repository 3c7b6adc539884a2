Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Imports System.Windows
Imports NLog


Partial Public Class FrmChtStacked
    Inherits System.Windows.Forms.Form

#Region "Events"
    ''' <summary>
    ''' The log text follows the handler's name.
    ''' </summary>
    Private Sub BtnFontColor5_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFontColor5.BackColorChanged
        ' An exception from RefreshCharts is caught and logged here instead of leaving the event
        ' handler, so the new colour stays on the button even when the preview redraw fails.
        Try
            ' Previews are redrawn only once VELBENO_Language.FrmLoaded is True, so colour
            ' changes made before that flag is set do not trigger a redraw.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            ' Log.Error receives the exception object itself, so its stack trace is recorded
            ' together with the fixed message text.
            Log.Error(ex, "Error in BtnFontColor5_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' BackColorChanged fires on any change to the button's BackColor, whether the user picked a
    ''' colour or code set it, so this handler also runs during loading and relies on the FrmLoaded
    ''' test to skip the redraw then.
    ''' </summary>
    Private Sub BtnFontColor4_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFontColor4.BackColorChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor4_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Font colour button 3 uses the same guarded redraw; the five font colour handlers differ only
    ''' in the button they listen to.
    ''' </summary>
    Private Sub BtnFontColor3_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFontColor3.BackColorChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor3_BackColorChanged event")
        End Try
    End Sub

    Private Sub BtnFontColor2_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFontColor2.BackColorChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor2_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' No handler is shared between the five buttons, so a change to the redraw condition has to be
    ''' repeated in each of them.
    ''' </summary>
    Private Sub BtnFontColor1_BackColorChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFontColor1.BackColorChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in BtnFontColor1_BackColorChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Fill pattern changes only redraw the previews; no other control depends on them.
    ''' </summary>
    Private Sub CbxFillPattern8_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxFillPattern8.SelectedIndexChanged
        ' SelectedIndexChanged also fires when code assigns SelectedIndex, so a pattern set before
        ' the form is loaded changes the value without causing a redraw.
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern8_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxFillPattern7_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxFillPattern7.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern7_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxFillPattern6_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxFillPattern6.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern6_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' The handler itself never reads SelectedIndex; it only asks for a redraw of the previews.
    ''' </summary>
    Private Sub CbxFillPattern5_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxFillPattern5.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern5_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxFillPattern4_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxFillPattern4.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern4_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxFillPattern3_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxFillPattern3.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern3_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxFillPattern2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxFillPattern2.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern2_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Fill pattern box 1 follows the same guarded redraw as the other seven boxes.
    ''' </summary>
    Private Sub CbxFillPattern1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxFillPattern1.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxFillPattern1_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Border pattern 8 governs border style 8 alone; the other border pattern handlers repeat this
    ''' for their own layer.
    ''' </summary>
    Private Sub CbxBorderPattern8_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderPattern8.SelectedIndexChanged
        ' The enable-and-reset logic runs even while FrmLoaded is False, so a pattern placed in
        ' the box at startup already locks or unlocks the matching style box.
        Try
            ' Index 0 is the only pattern that leaves the border style selectable. Any other
            ' pattern forces the style back to index 0 and locks it.
            If CbxBorderPattern8.SelectedIndex = 0 Then
                ' Re-enabling leaves the style box at whatever index it holds, which is 0 if an
                ' earlier non-zero pattern locked it.
                CbxBorderStyle8.Enabled = True
            Else
                ' The reset comes before disabling. If the index actually changes, the style box's
                ' own SelectedIndexChanged fires and, once the form is loaded, redraws the
                ' previews ahead of the refresh below, so one pattern change can redraw twice.
                CbxBorderStyle8.SelectedIndex = 0
                ' Disabled, the box can't be moved off index 0 by the user while the pattern stays
                ' non-zero; code can still assign its SelectedIndex.
                CbxBorderStyle8.Enabled = False
            End If
            ' This redraw runs on both branches, so every pattern change refreshes at least once
            ' after the style box has reached its final state.
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern8_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Layer 7 repeats the layer 8 rule with CbxBorderPattern7 and CbxBorderStyle7; the numbers in
    ''' each handler must match, or one layer's pattern would lock another layer's style.
    ''' </summary>
    Private Sub CbxBorderPattern7_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderPattern7.SelectedIndexChanged
        Try
            If CbxBorderPattern7.SelectedIndex = 0 Then
                CbxBorderStyle7.Enabled = True
            Else
                CbxBorderStyle7.SelectedIndex = 0
                CbxBorderStyle7.Enabled = False
            End If
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern7_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxBorderPattern6_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderPattern6.SelectedIndexChanged
        Try
            If CbxBorderPattern6.SelectedIndex = 0 Then
                CbxBorderStyle6.Enabled = True
            Else
                CbxBorderStyle6.SelectedIndex = 0
                CbxBorderStyle6.Enabled = False
            End If
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern6_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' For layer 5, as for the others, a later pattern of index 0 unlocks the style box without
    ''' restoring the style chosen before it was locked.
    ''' </summary>
    Private Sub CbxBorderPattern5_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderPattern5.SelectedIndexChanged
        Try
            If CbxBorderPattern5.SelectedIndex = 0 Then
                CbxBorderStyle5.Enabled = True
            Else
                CbxBorderStyle5.SelectedIndex = 0
                CbxBorderStyle5.Enabled = False
            End If
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern5_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxBorderPattern4_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderPattern4.SelectedIndexChanged
        Try
            If CbxBorderPattern4.SelectedIndex = 0 Then
                CbxBorderStyle4.Enabled = True
            Else
                CbxBorderStyle4.SelectedIndex = 0
                CbxBorderStyle4.Enabled = False
            End If
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern4_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Example for layer 3: picking pattern index 2 while style 3 shows index 1 sets style 3 to
    ''' index 0, disables it and redraws; picking pattern index 0 again re-enables it, still at
    ''' index 0.
    ''' </summary>
    Private Sub CbxBorderPattern3_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderPattern3.SelectedIndexChanged
        Try
            If CbxBorderPattern3.SelectedIndex = 0 Then
                CbxBorderStyle3.Enabled = True
            Else
                CbxBorderStyle3.SelectedIndex = 0
                CbxBorderStyle3.Enabled = False
            End If
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern3_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxBorderPattern2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderPattern2.SelectedIndexChanged
        Try
            If CbxBorderPattern2.SelectedIndex = 0 Then
                CbxBorderStyle2.Enabled = True
            Else
                CbxBorderStyle2.SelectedIndex = 0
                CbxBorderStyle2.Enabled = False
            End If
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern2_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Layer 1 is the last copy of the rule; none of the eight pattern handlers touches another
    ''' layer's controls.
    ''' </summary>
    Private Sub CbxBorderPattern1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderPattern1.SelectedIndexChanged
        Try
            If CbxBorderPattern1.SelectedIndex = 0 Then
                CbxBorderStyle1.Enabled = True
            Else
                CbxBorderStyle1.SelectedIndex = 0
                CbxBorderStyle1.Enabled = False
            End If
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderPattern1_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Border style changes only redraw the previews.
    ''' </summary>
    Private Sub CbxBorderStyle8_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderStyle8.SelectedIndexChanged
        ' Style boxes have no enable logic of their own; whether they can be changed is decided by
        ' the border pattern handler with the same number.
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle8_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxBorderStyle7_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderStyle7.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle7_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxBorderStyle6_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderStyle6.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle6_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxBorderStyle5_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderStyle5.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle5_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' RefreshCharts takes no layer argument, so a change to one style box redraws every preview,
    ''' not only the affected layer.
    ''' </summary>
    Private Sub CbxBorderStyle4_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderStyle4.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle4_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxBorderStyle3_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderStyle3.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle3_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxBorderStyle2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderStyle2.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle2_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxBorderStyle1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbxBorderStyle1.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded Then RefreshCharts()
        Catch ex As Exception
            Log.Error(ex, "Error in CbxBorderStyle1_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Each layer button edits the text box carrying the button's number.
    ''' </summary>
    Private Sub BtnLayerName8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLayerName8.Click
        ' The button passes its own text box, so the prompt, its prefilled text and any rejection
        ' apply to that layer only.
        Try
            ' EditLayerName catches and logs errors inside its own body, so this outer Catch only
            ' sees what escapes that block.
            EditLayerName(TxtLayerName8)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerName8_Click event")
        End Try
    End Sub

    Private Sub BtnLayerName7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLayerName7.Click
        Try
            EditLayerName(TxtLayerName7)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerName7_Click event")
        End Try
    End Sub

    Private Sub BtnLayerName6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLayerName6.Click
        Try
            EditLayerName(TxtLayerName6)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerName6_Click event")
        End Try
    End Sub

    Private Sub BtnLayerName5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLayerName5.Click
        Try
            EditLayerName(TxtLayerName5)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerName5_Click event")
        End Try
    End Sub

    Private Sub BtnLayerName4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLayerName4.Click
        Try
            EditLayerName(TxtLayerName4)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerName4_Click event")
        End Try
    End Sub

    Private Sub BtnLayerName3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLayerName3.Click
        Try
            EditLayerName(TxtLayerName3)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerName3_Click event")
        End Try
    End Sub

    Private Sub BtnLayerName2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLayerName2.Click
        Try
            EditLayerName(TxtLayerName2)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerName2_Click event")
        End Try
    End Sub

    Private Sub BtnLayerName1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLayerName1.Click
        Try
            EditLayerName(TxtLayerName1)
        Catch ex As Exception
            Log.Error(ex, "Error in BtnLayerName1_Click event")
        End Try
    End Sub

    ''' <summary>
    ''' These calls have no Try of their own, so an exception from any of them leaves the handler
    ''' without passing through Log here and without the success message.
    ''' </summary>
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        ' The two style calls run before My.Settings.Save so the user settings file is written
        ' after both. The success message appears only if none of the three calls throws.
        SettingsSave(VELBENO_Language.CurrentStyle)
        SettingsSaveAsActive(VELBENO_Language.CurrentStyle)
        My.Settings.Save()
        ' MsgBox is modal, so the handler returns only after the user closes the confirmation.
        MsgBox(VELBENO_Language.MsgSettingsSaveSuccess, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
    End Sub

    Private Sub BtnUndo_Click(sender As Object, e As EventArgs) Handles BtnUndo.Click
        ' Reloads the stored style into the controls and then redraws. This redraw has no
        ' FrmLoaded check, unlike the change handlers.
        SettingsLoad(VELBENO_Language.CurrentStyle)
        ' If reloading changes control values, their change handlers may redraw as well once the
        ' form is loaded; this call gives one redraw after the reload has completed.
        RefreshCharts()
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Edit layer name
    ''' </summary>
    ''' <param name="txt">TextBox</param>
    Private Sub EditLayerName(ByVal txt As System.Windows.Forms.TextBox)
        ' Prompts for a new layer name through Excel's InputBox, prefilled with the current text.
        ' Only a name that passes every check replaces txt.Text.
        Try
            ' The prompt uses the Excel application the add-in runs in, so that instance has to be
            ' available; Excel's InputBox with Type 2 accepts text input.
            Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
            ' The wait cursor stays on while the prompt is open and is restored in Finally on
            ' every path, including cancel, rejection and errors.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            'Show the input box for the layer name
            Dim c As String = CStr(xlApp.InputBox(VELBENO_Language.MsgSettingsChartInputBoxScenario, VELBENO_Language.MsgBoxTITLE, txt.Text.ToString, , , , , 2))
            If c Like "*[<>:""/\\|?*]*" OrElse System.Text.RegularExpressions.Regex.IsMatch(c, "(https?:\/\/|www\.)", System.Text.RegularExpressions.RegexOptions.IgnoreCase) OrElse System.Text.RegularExpressions.Regex.IsMatch(c, "^[a-zA-Z]:\\") OrElse c.StartsWith("\\") Then
                ' A rejected name leaves txt.Text unchanged and does not reopen the prompt; the
                ' user has to click the button again.
                MsgBox(VELBENO_Language.InputboxWrongCharacter, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
            ElseIf c Is Nothing Or c = "False" Then
                ' Exit Try still runs Finally, so the cursor is restored here too.
                Exit Try
            Else
                ' Only text that is neither rejected nor equal to "False" gets here, so a name
                ' typed as exactly False is dropped like a cancel. An empty answer passes every
                ' test and clears the name.
                txt.Text = c
            End If
        Catch ex As Exception
            ' The same message is logged whichever layer box was being edited, since neither txt
            ' nor its text is included in it.
            Log.Error(ex, "Error while editing the scenario name")
        Finally
            ' Setting Cursors.Default restores the standard cursor, not whatever cursor was
            ' current before the prompt opened.
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region

End Class
