' Keeps the charts on this form in step with its style combo boxes and saves or reloads those
' settings. Each SelectedIndexChanged handler calls RefreshCharts, but only while
' VELBENO_Language.FrmLoaded is True. Each pattern combo for a line or axis line controls its
' matching style combo: index 0 leaves the style selectable, and any other index resets the style
' to index 0 and disables it. Save_Click and Undo_Click write or reload the settings stored under
' VELBENO_Language.CurrentStyle. KeyPress handlers discard typed characters, and closing the form
' clears FrmLoaded so later events do nothing.
Partial Public Class FrmChtVariancesRelative
    Inherits System.Windows.Forms.Form

#Region "Wwiki Lines"

    ''' <summary>
    ''' Only pattern index 0 lets the user choose a line style. For example, choosing pattern index
    ''' 2 forces CbxLineStyle1 back to index 0, disables it and then redraws.
    ''' </summary>
    Private Sub CbxLinePattern1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxLinePattern1.SelectedIndexChanged
        Try
            ' While FrmLoaded is False, index changes made in code are ignored. They neither
            ' redraw nor enable or disable the style combo.
            If VELBENO_Language.FrmLoaded = True Then
                If CbxLinePattern1.SelectedIndex = 0 Then
                    CbxLineStyle1.Enabled = True
                Else
                    ' The index is reset before the combo is disabled, so a disabled style combo
                    ' always shows index 0. If the index really changes, WinForms raises
                    ' CbxLineStyle1_SelectedIndexChanged here, and that handler redraws before the
                    ' RefreshCharts call below runs.
                    CbxLineStyle1.SelectedIndex = 0
                    CbxLineStyle1.Enabled = False
                End If
                ' The redraw runs on both branches, so the new pattern takes effect even when the
                ' style combo was not touched.
                RefreshCharts()
            End If
        Catch ex As Exception
            ' The exception is logged and not rethrown, so a failing redraw does not leave this
            ' event handler, and the form stays open.
            Log.Error(ex, "Error in CbxLinePattern1_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Enabling and disabling this combo is handled only in the pattern handler above. A style
    ''' change only needs a redraw.
    ''' </summary>
    Private Sub CbxLineStyle1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxLineStyle1.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxLineStyle1_SelectedIndexChanged event")
        End Try
    End Sub

#End Region


#Region "Series Markers"

    ''' <summary>
    ''' Marker pattern and marker style do not gate each other, unlike line and axis-line patterns.
    ''' Either change just triggers a redraw.
    ''' </summary>
    Private Sub CbxMarkerPattern1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxMarkerPattern1.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPattern1_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxMarkerStyle1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxMarkerStyle1.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyle1_SelectedIndexChanged event")
        End Try
    End Sub

#End Region


#Region "Axis"

    ''' <summary>
    ''' The axis line of series 1 uses the same rule as the series line. Pattern index 0 enables the
    ''' style combo, and any other index resets the style to 0 and disables it.
    ''' </summary>
    Private Sub CbxAxisLinePattern1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxAxisLinePattern1.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                If CbxAxisLinePattern1.SelectedIndex = 0 Then
                    CbxAxisLineStyle1.Enabled = True
                Else
                    CbxAxisLineStyle1.SelectedIndex = 0
                    CbxAxisLineStyle1.Enabled = False
                End If
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLinePattern1_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' A style-only change needs nothing but a redraw. Reaching this handler through the reset in
    ''' the pattern handler also redraws.
    ''' </summary>
    Private Sub CbxAxisLineStyle1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxAxisLineStyle1.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLineStyle1_SelectedIndexChanged event")
        End Try
    End Sub


#End Region

#Region "Controls Series 2"

    ''' <summary>
    ''' Series 2 to 4 expose marker and axis-line controls. Each of their SelectedIndexChanged
    ''' handlers follows the series 1 pattern: check FrmLoaded, redraw, and log any failure.
    ''' </summary>
    Private Sub CbxMarkerPattern2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxMarkerPattern2.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPattern2_SelectedIndexChanged event")
        End Try

    End Sub

    Private Sub CbxMarkerStyle2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxMarkerStyle2.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyle2_SelectedIndexChanged event")
        End Try

    End Sub

    ''' <summary>
    ''' Same gating as for series 1, applied to the series 2 axis-line style combo.
    ''' </summary>
    Private Sub CbxAxisLinePattern2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxAxisLinePattern2.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                If CbxAxisLinePattern2.SelectedIndex = 0 Then
                    CbxAxisLineStyle2.Enabled = True
                Else
                    CbxAxisLineStyle2.SelectedIndex = 0
                    CbxAxisLineStyle2.Enabled = False
                End If
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLinePattern2_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxAxisLineStyle2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxAxisLineStyle2.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLineStyle2_SelectedIndexChanged event")
        End Try
    End Sub

#End Region

#Region "Controls Series 3"

    Private Sub CbxMarkerPattern3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxMarkerPattern3.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPattern3_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxMarkerStyle3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxMarkerStyle3.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyle3_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same gating for the series 3 axis-line style combo. The reset at index 0 can raise
    ''' CbxAxisLineStyle3_SelectedIndexChanged and so cause an extra redraw.
    ''' </summary>
    Private Sub CbxAxisLinePattern3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxAxisLinePattern3.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                If CbxAxisLinePattern3.SelectedIndex = 0 Then
                    CbxAxisLineStyle3.Enabled = True
                Else
                    CbxAxisLineStyle3.SelectedIndex = 0
                    CbxAxisLineStyle3.Enabled = False
                End If
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLinePattern3_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxAxisLineStyle3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxAxisLineStyle3.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLineStyle3_SelectedIndexChanged event")
        End Try
    End Sub
#End Region

#Region "Controls Series 4"

    Private Sub CbxMarkerPattern4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxMarkerPattern4.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerPattern4_SelectedIndexChanged event")
        End Try

    End Sub

    Private Sub CbxMarkerStyle4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxMarkerStyle4.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxMarkerStyle4_SelectedIndexChanged event")
        End Try
    End Sub

    ''' <summary>
    ''' Same gating for the series 4 axis-line style combo.
    ''' </summary>
    Private Sub CbxAxisLinePattern4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxAxisLinePattern4.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                If CbxAxisLinePattern4.SelectedIndex = 0 Then
                    CbxAxisLineStyle4.Enabled = True
                Else
                    CbxAxisLineStyle4.SelectedIndex = 0
                    CbxAxisLineStyle4.Enabled = False
                End If
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLinePattern4_SelectedIndexChanged event")
        End Try

    End Sub

    Private Sub CbxAxisLineStyle4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxAxisLineStyle4.SelectedIndexChanged
        Try
            If VELBENO_Language.FrmLoaded = True Then
                RefreshCharts()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxAxisLineStyle4_SelectedIndexChanged event")
        End Try

    End Sub

#End Region

#Region "Buttons"

    ''' <summary>
    ''' FrmLoaded is a shared member of VELBENO_Language, not of this form. Clearing it here makes
    ''' every handler above skip RefreshCharts until something sets it True again.
    ''' </summary>
    Private Sub FrmChtVariancesRelative_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        VELBENO_Language.FrmLoaded = False
        ' A wait cursor left by Save_Click or Undo_Click is dropped before the form goes away.
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Saves the form's settings under VELBENO_Language.CurrentStyle and makes that style the active
    ''' one. Any failure is logged and reported with the error message instead of the success
    ''' message.
    ''' </summary>
    Public Sub Save_Click()
        ' Order matters here. If SettingsSave throws, SettingsSaveActive is never reached, the
        ' style is not made active, and the user sees the error message instead of the success
        ' message.
        Try
            ' The wait cursor covers both settings calls. The Finally block restores the default
            ' cursor whether or not they succeed.
            Cursor.Current = Cursors.WaitCursor
            SettingsSave(VELBENO_Language.CurrentStyle)
            SettingsSaveActive(VELBENO_Language.CurrentStyle)
            ' The success message is shown only after both SettingsSave and SettingsSaveActive
            ' have returned without an exception.
            MsgBox(VELBENO_Language.MsgSettingsSaveSuccess, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

        Catch ex As Exception
            Log.Error(ex, "Error in Save_Click event")
            MsgBox(VELBENO_Language.MsgSettingsSaveError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the stored settings for VELBENO_Language.CurrentStyle into the form, then redraws. A
    ''' failure in loading or redrawing is logged and reported with the reload error message.
    ''' </summary>
    Public Sub Undo_Click()
        ' RefreshCharts runs after SettingsLoad, so the charts are drawn from the reloaded values.
        ' A failure in either call skips the confirmation message and shows the reload error
        ' instead.
        Try
            Cursor.Current = Cursors.WaitCursor
            SettingsLoad(VELBENO_Language.CurrentStyle)
            RefreshCharts()
            MsgBox(VELBENO_Language.MsgSettingsReload, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)

        Catch ex As Exception
            Log.Error(ex, "Error in Undo_Click event")
            MsgBox(VELBENO_Language.MsgSettingsReloadError, MsgBoxStyle.Exclamation, VELBENO_Language.MsgBoxTITLE)
        Finally
            ' The default cursor is restored even when SettingsLoad or RefreshCharts throws.
            Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region

#Region "KeyPressEventArgs"

    ''' <summary>
    ''' Setting Handled stops the typed character from reaching the combo box, so letters cannot
    ''' select or type an entry. Arrow keys arrive through KeyDown rather than KeyPress, so they can
    ''' still move the selection and raise SelectedIndexChanged. Each KeyPress handler below works
    ''' the same way for its own combo box.
    ''' </summary>
    Private Sub CbxLinePattern1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxLinePattern1.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxLineStyle1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxLineStyle1.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxMarkerPattern1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxMarkerPattern1.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxMarkerStyle1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxMarkerStyle1.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxAxisLinePattern1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxAxisLinePattern1.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxAxisLineStyle1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxAxisLineStyle1.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxMarkerPattern2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxMarkerPattern2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxMarkerStyle2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxMarkerStyle2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxAxisLinePattern2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxAxisLinePattern2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxAxisLineStyle2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxAxisLineStyle2.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxMarkerPattern3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxMarkerPattern3.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxMarkerStyle3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxMarkerStyle3.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxAxisLinePattern3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxAxisLinePattern3.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxAxisLineStyle3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxAxisLineStyle3.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxMarkerPattern4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxMarkerPattern4.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxMarkerStyle4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxMarkerStyle4.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxAxisLinePattern4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxAxisLinePattern4.KeyPress
        e.Handled = True
    End Sub

    Private Sub CbxAxisLineStyle4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxAxisLineStyle4.KeyPress
        e.Handled = True
    End Sub
#End Region

    ''' <summary>
    ''' This handler runs after FormClosing has already cleared FrmLoaded. It only makes sure the
    ''' default cursor is in place once the form has closed.
    ''' </summary>
    Private Sub FrmChtVariancesRelative_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Cursor.Current = Cursors.Default
    End Sub
End Class
