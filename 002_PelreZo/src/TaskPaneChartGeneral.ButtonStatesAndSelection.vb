' Manages the enabled state and colours of the two highlight buttons, and reacts to task pane show
' and hide events and to combo box selections. ButtonON and ButtonOFF always switch both buttons
' together: green with white text when enabled, grey with dark text when disabled. Show and hide
' events record the pane state in shared flags on VELBENO_Language. Choosing a series calls
' PopulateEverything, and choosing a point resets and bounds UpDownSum. Every handler logs
' exceptions instead of rethrowing them.
Imports NLog
Imports ObroVik.XL

Partial Public Class TaskPaneChartGeneral
    Inherits ObroVik.XL.ADXExcelTaskPane

    ''' <summary>
    ''' Turns OFF some buttons after selection removed
    ''' </summary>
    Private Sub ButtonOFF()
        Try
            BtnHighlightMarker.Enabled = False
            BtnHighlightMarker.BackColor = Color.FromArgb(210, 210, 210)
            BtnHighlightMarker.ForeColor = Color.FromArgb(64, 64, 64)
            BtnHighlight.Enabled = False
            BtnHighlight.BackColor = Color.FromArgb(210, 210, 210)
            BtnHighlight.ForeColor = Color.FromArgb(64, 64, 64)
        Catch ex As Exception
            Log.Error(ex, "Error formatting button as OFF")
        End Try
    End Sub

    ''' <summary>
    ''' Turns ON some buttons after chart selection
    ''' </summary>
    Private Sub ButtonON()
        Try
            BtnHighlightMarker.Enabled = True
            BtnHighlightMarker.BackColor = Color.FromArgb(56, 114, 70)
            BtnHighlightMarker.ForeColor = Color.FromArgb(255, 255, 255)
            BtnHighlight.Enabled = True
            BtnHighlight.BackColor = Color.FromArgb(56, 114, 70)
            BtnHighlight.ForeColor = Color.FromArgb(255, 255, 255)
        Catch ex As Exception
            Log.Error(ex, "Error formatting button as ON")
        End Try
    End Sub

    Private Sub TaskPaneChartGeneral_ADXAfterTaskPaneShow(sender As Object, e As ADXAfterTaskPaneShowEventArgs) Handles Me.ADXAfterTaskPaneShow
        Try
            ' Show sets both FrmLoaded and TaskPaneVisibility, but the hide handler clears only
            ' FrmLoaded and leaves TaskPaneVisibility untouched.
            VELBENO_Language.FrmLoaded = True
            VELBENO_Language.TaskPaneVisibility = True
        Catch ex As Exception
            Log.Error(ex, "Error in TaskPaneChartGeneral_ADXAfterTaskPaneShow event")
        End Try
    End Sub

    Private Sub TaskPaneChartGeneral_ADXAfterTaskPaneHide(sender As Object, e As ADXAfterTaskPaneHideEventArgs) Handles Me.ADXAfterTaskPaneHide
        Try
            VELBENO_Language.FrmLoaded = False
        Catch ex As Exception
            Log.Error(ex, "Error in TaskPaneChartGeneral_ADXAfterTaskPaneHide event")
        End Try
    End Sub

    Private Sub CbxSeries_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbxSeries.SelectedIndexChanged
        Try
            ' SelectedIndex is -1 when the selection is cleared, so PopulateEverything runs only
            ' for an actual series choice.
            If CbxSeries.SelectedIndex <> -1 Then
                PopulateEverything()
            End If
        Catch ex As Exception
            Log.Error(ex, "Error in CbxSeries_SelectedIndexChanged event")
        End Try
    End Sub

    Private Sub CbxPoint_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbxPoint.SelectedIndexChanged
        Try
            ' Value is reset to 1 before Maximum changes, so it never exceeds the new maximum,
            ' which is at least 1.
            UpDownSum.Value = 1
            ' Maximum is the selected index minus two, floored at 1. For example, index 5 gives 3,
            ' while indexes 0 to 3, or -1 when cleared, give 1.
            Dim sum_array As Integer = CbxPoint.SelectedIndex - 2
            If sum_array < 1 Then
                UpDownSum.Maximum = 1
            Else
                UpDownSum.Maximum = sum_array
            End If

        Catch ex As Exception
            Log.Error(ex, "Error in CbxPoint_SelectedIndexChanged event")
        End Try
    End Sub

End Class
