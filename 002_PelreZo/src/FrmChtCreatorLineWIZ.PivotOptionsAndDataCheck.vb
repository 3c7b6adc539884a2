' Keeps the dependent inputs of a line-chart wizard form in step with their checkboxes, and
' validates the range and format the user picked against the running Excel instance. Each
' CheckedChanged handler enables a group of inputs when its box is ticked, and disables and clears
' them when it is unticked, so no earlier value stays behind. Each pivot line box also unticks and
' locks its own markers box. KeyPress handlers on the format combo boxes discard typed characters,
' so values come only from the lists. DataCheck tests an address and a role or format string in a
' fixed order, and stops at the first rule that fails with a message and Chk set to True.
Imports Microsoft.Office.Interop

Partial Public Class FrmChtCreatorLineWIZ
    Inherits System.Windows.Forms.Form

    '+++ MARKERS CHECKBOX +++
    Private Sub CheckMarkers63_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckMarkers63.CheckedChanged
        ' The body sits in Try so that an exception is logged through Log and swallowed. The form
        ' stays open, possibly with the controls only partly updated. Every CheckedChanged handler
        ' in this file follows the same pattern.
        Try
            ' The markers format combo box is usable only while its markers box is ticked.
            If CheckMarkers63.Checked = True Then
                CbxFormatMarkers63.Enabled = True
            Else
                CbxFormatMarkers63.Enabled = False
                ' ResetText returns the combo box text to its default, so a format picked before
                ' unticking is not left showing in a disabled control.
                CbxFormatMarkers63.ResetText()
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckMarkers63_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Same rule as CheckMarkers63_CheckedChanged, applied to the 64 pair of controls.
    ''' </summary>
    Private Sub CheckMarkers64_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckMarkers64.CheckedChanged
        Try
            If CheckMarkers64.Checked = True Then
                CbxFormatMarkers64.Enabled = True
            Else
                ' Disabling and resetting together mean row 64 shows no marker format while its
                ' markers box is off.
                CbxFormatMarkers64.Enabled = False
                CbxFormatMarkers64.ResetText()
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckMarkers64_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    '--- MARKERS CHECKBOX ---

    '+++ EXTRALINES CHECKBOX +++
    Private Sub CheckAxis1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckAxis1.CheckedChanged
        ' Each extra line row has three inputs, the text box and its add and cancel buttons, and
        ' all three follow the checkbox together.
        Try
            If CheckAxis1.Checked = True Then
                TxtXaxis1.Enabled = True
                BtnAxisAdd1.Enabled = True
                BtnAxisCancel1.Enabled = True
            Else
                TxtXaxis1.Enabled = False
                ' The text is emptied, not only disabled, so a value typed before unticking does
                ' not stay in the box once the row is switched off.
                TxtXaxis1.Text = ""
                BtnAxisAdd1.Enabled = False
                BtnAxisCancel1.Enabled = False
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckAxis1_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Same three-control rule as CheckAxis1_CheckedChanged, for TxtXaxis2 and its two buttons.
    ''' </summary>
    Private Sub CheckAxis2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckAxis2.CheckedChanged
        Try
            If CheckAxis2.Checked = True Then
                TxtXaxis2.Enabled = True
                BtnAxisAdd2.Enabled = True
                BtnAxisCancel2.Enabled = True
            Else
                TxtXaxis2.Enabled = False
                TxtXaxis2.Text = ""
                BtnAxisAdd2.Enabled = False
                BtnAxisCancel2.Enabled = False
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckAxis2_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Same three-control rule, for TxtXaxis3 and its two buttons.
    ''' </summary>
    Private Sub CheckAxis3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckAxis3.CheckedChanged
        Try
            If CheckAxis3.Checked = True Then
                TxtXaxis3.Enabled = True
                BtnAxisAdd3.Enabled = True
                BtnAxisCancel3.Enabled = True
            Else
                TxtXaxis3.Enabled = False
                TxtXaxis3.Text = ""
                BtnAxisAdd3.Enabled = False
                BtnAxisCancel3.Enabled = False
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckAxis3_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Same three-control rule, for TxtXaxis4 and its two buttons.
    ''' </summary>
    Private Sub CheckAxis4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckAxis4.CheckedChanged
        Try
            If CheckAxis4.Checked = True Then
                TxtXaxis4.Enabled = True
                BtnAxisAdd4.Enabled = True
                BtnAxisCancel4.Enabled = True
            Else
                TxtXaxis4.Enabled = False
                TxtXaxis4.Text = ""
                BtnAxisAdd4.Enabled = False
                BtnAxisCancel4.Enabled = False
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckAxis4_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    '--- EXTRALINES CHECKBOX ---

    '+++ PIVOT LINES CHECKBOX +++
#Region "MARKERS STYLE"
    ''' <summary>
    ''' Pivot marker format combos 1 to 6 follow the markers pattern above: enabled while ticked,
    ''' disabled and reset otherwise. For rows 2 to 6, the matching CheckPivotLine handler can also
    ''' untick these boxes from code, which raises this event when the box was ticked.
    ''' </summary>
    Private Sub CheckPivotMarkers1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckPivotMarkers1.CheckedChanged
        Try
            If CheckPivotMarkers1.Checked = True Then
                CbxPivotMarkersFormat1.Enabled = True
            Else
                CbxPivotMarkersFormat1.Enabled = False
                ' ResetText clears a format left from an earlier selection.
                CbxPivotMarkersFormat1.ResetText()
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckPivotMarkers1_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Same markers rule for pivot row 2.
    ''' </summary>
    Private Sub CheckPivotMarkers2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckPivotMarkers2.CheckedChanged
        Try
            If CheckPivotMarkers2.Checked = True Then
                CbxPivotMarkersFormat2.Enabled = True
            Else
                CbxPivotMarkersFormat2.Enabled = False
                CbxPivotMarkersFormat2.ResetText()
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckPivotMarkers2_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Same markers rule for pivot row 3.
    ''' </summary>
    Private Sub CheckPivotMarkers3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckPivotMarkers3.CheckedChanged
        Try
            If CheckPivotMarkers3.Checked = True Then
                CbxPivotMarkersFormat3.Enabled = True
            Else
                CbxPivotMarkersFormat3.Enabled = False
                CbxPivotMarkersFormat3.ResetText()
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckPivotMarkers3_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Same markers rule for pivot row 4.
    ''' </summary>
    Private Sub CheckPivotMarkers4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckPivotMarkers4.CheckedChanged
        Try
            If CheckPivotMarkers4.Checked = True Then
                CbxPivotMarkersFormat4.Enabled = True
            Else
                CbxPivotMarkersFormat4.Enabled = False
                CbxPivotMarkersFormat4.ResetText()
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckPivotMarkers4_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Same markers rule for pivot row 5.
    ''' </summary>
    Private Sub CheckPivotMarkers5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckPivotMarkers5.CheckedChanged
        Try
            If CheckPivotMarkers5.Checked = True Then
                CbxPivotMarkersFormat5.Enabled = True
            Else
                CbxPivotMarkersFormat5.Enabled = False
                CbxPivotMarkersFormat5.ResetText()
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckPivotMarkers5_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Same markers rule for pivot row 6.
    ''' </summary>
    Private Sub CheckPivotMarkers6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckPivotMarkers6.CheckedChanged
        Try
            If CheckPivotMarkers6.Checked = True Then
                CbxPivotMarkersFormat6.Enabled = True
            Else
                CbxPivotMarkersFormat6.Enabled = False
                CbxPivotMarkersFormat6.ResetText()
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckPivotMarkers6_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
#End Region
#Region "DATA CHECKBOX"
    ''' <summary>
    ''' Ticking a pivot line enables its name and format combos and lets the user turn markers on.
    ''' Markers stay locked while the line is off.
    ''' </summary>
    Private Sub CheckPivotLine2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckPivotLine2.CheckedChanged
        Try
            If CheckPivotLine2.Checked = True Then
                CbxDataPivotName2.Enabled = True
                CbxDataPivotFormat2.Enabled = True
                ' Only Enabled is set here and whatever the markers box held is kept, so after an
                ' untick-and-retick cycle the markers start unticked.
                CheckPivotMarkers2.Enabled = True
            Else
                ' Unticking clears every input of the row in a cascade: name, format, markers box
                ' and marker format.
                CbxDataPivotName2.Enabled = False
                ' SelectedIndex = -1 removes the list selection, and the Text assignment that
                ' follows empties the visible text as well.
                CbxDataPivotName2.SelectedIndex = -1
                CbxDataPivotName2.Text = ""
                CbxDataPivotFormat2.Enabled = False
                CbxDataPivotFormat2.SelectedIndex = -1
                CbxDataPivotFormat2.Text = ""
                ' Setting Checked to False before Enabled raises CheckPivotMarkers2_CheckedChanged
                ' when the box was ticked, and that handler disables and resets the marker format
                ' combo.
                CheckPivotMarkers2.Checked = False
                CheckPivotMarkers2.Enabled = False
                ' These two lines reach the same end state without relying on that event, which
                ' does not fire when the markers box was already unticked.
                CbxPivotMarkersFormat2.Enabled = False
                CbxPivotMarkersFormat2.ResetText()
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckPivotLine2_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Same cascade as CheckPivotLine2_CheckedChanged, for the row 3 controls.
    ''' </summary>
    Private Sub CheckPivotLine3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckPivotLine3.CheckedChanged
        Try
            If CheckPivotLine3.Checked = True Then
                CbxDataPivotName3.Enabled = True
                CbxDataPivotFormat3.Enabled = True
                CheckPivotMarkers3.Enabled = True
            Else
                CbxDataPivotName3.Enabled = False
                CbxDataPivotName3.SelectedIndex = -1
                CbxDataPivotName3.Text = ""
                CbxDataPivotFormat3.Enabled = False
                CbxDataPivotFormat3.SelectedIndex = -1
                CbxDataPivotFormat3.Text = ""
                CheckPivotMarkers3.Checked = False
                CheckPivotMarkers3.Enabled = False
                CbxPivotMarkersFormat3.Enabled = False
                CbxPivotMarkersFormat3.ResetText()
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckPivotLine3_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Same cascade as CheckPivotLine2_CheckedChanged, for the row 4 controls.
    ''' </summary>
    Private Sub CheckPivotLine4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckPivotLine4.CheckedChanged
        Try
            If CheckPivotLine4.Checked = True Then
                CbxDataPivotName4.Enabled = True
                CbxDataPivotFormat4.Enabled = True
                CheckPivotMarkers4.Enabled = True
            Else
                CbxDataPivotName4.Enabled = False
                CbxDataPivotName4.SelectedIndex = -1
                CbxDataPivotName4.Text = ""
                CbxDataPivotFormat4.Enabled = False
                CbxDataPivotFormat4.SelectedIndex = -1
                CbxDataPivotFormat4.Text = ""
                CheckPivotMarkers4.Checked = False
                CheckPivotMarkers4.Enabled = False
                CbxPivotMarkersFormat4.Enabled = False
                CbxPivotMarkersFormat4.ResetText()
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckPivotLine4_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Same cascade as CheckPivotLine2_CheckedChanged, for the row 5 controls.
    ''' </summary>
    Private Sub CheckPivotLine5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckPivotLine5.CheckedChanged
        Try
            If CheckPivotLine5.Checked = True Then
                CbxDataPivotName5.Enabled = True
                CbxDataPivotFormat5.Enabled = True
                CheckPivotMarkers5.Enabled = True
            Else
                CbxDataPivotName5.Enabled = False
                CbxDataPivotName5.SelectedIndex = -1
                CbxDataPivotName5.Text = ""
                CbxDataPivotFormat5.Enabled = False
                CbxDataPivotFormat5.SelectedIndex = -1
                CbxDataPivotFormat5.Text = ""
                CheckPivotMarkers5.Checked = False
                CheckPivotMarkers5.Enabled = False
                CbxPivotMarkersFormat5.Enabled = False
                CbxPivotMarkersFormat5.ResetText()
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckPivotLine5_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
    ''' <summary>
    ''' Same cascade as CheckPivotLine2_CheckedChanged, for the row 6 controls.
    ''' </summary>
    Private Sub CheckPivotLine6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckPivotLine6.CheckedChanged
        Try
            If CheckPivotLine6.Checked = True Then
                CbxDataPivotName6.Enabled = True
                CbxDataPivotFormat6.Enabled = True
                CheckPivotMarkers6.Enabled = True
            Else
                CbxDataPivotName6.Enabled = False
                CbxDataPivotName6.SelectedIndex = -1
                CbxDataPivotName6.Text = ""
                CbxDataPivotFormat6.Enabled = False
                CbxDataPivotFormat6.SelectedIndex = -1
                CbxDataPivotFormat6.Text = ""
                CheckPivotMarkers6.Checked = False
                CheckPivotMarkers6.Enabled = False
                CbxPivotMarkersFormat6.Enabled = False
                CbxPivotMarkersFormat6.ResetText()
            End If

        Catch ex As Exception
            'Error Handling'----------------------------------------------------------------------
            Log.Error(ex, "Error in CheckPivotLine6_CheckedChanged event")
            '-------------------------------------------------------------------------------------
        End Try
    End Sub
#End Region
    '--- PIVOT LINES CHECKBOX ---

    '+++ NO_WRITING +++
#Region "LINES FORMAT"
    ''' <summary>
    ''' Marking every KeyPress as handled discards each typed character, Backspace included, so line
    ''' format text cannot be typed and only list choices reach the form. Keys that raise no
    ''' KeyPress, such as the arrow keys, still move through the list.
    ''' </summary>
    Private Sub CbxFormatLine11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine11.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Same typed-input block for each remaining line format combo box in this region.
    ''' </summary>
    Private Sub CbxFormatLine12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine12.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine13.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine14.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine21.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine22.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine23.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine24.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine31_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine31.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine32_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine32.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine33_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine33.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine34_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine34.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine41_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine41.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine42_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine42.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine43_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine43.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine44_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine44.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine51_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine51.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine52_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine52.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine53_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine53.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine54_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine54.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine61_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine61.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine62_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine62.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine63_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine63.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatLine64_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine64.KeyPress
        e.Handled = True
    End Sub
#End Region
#Region "MARKERS FORMAT"
    ''' <summary>
    ''' Marker format combo boxes get the same typed-input block, so a marker format can only be
    ''' picked from the list. This matches the ResetText clearing done by the markers checkbox
    ''' handlers.
    ''' </summary>
    Private Sub CbxFormatMarkers11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers11.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers12.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers13.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers14.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers21.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers22.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers23.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers24.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers31_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers31.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers32_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers32.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers33_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers33.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers34_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers34.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers41_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers41.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers42_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers42.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers43_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers43.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers44_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers44.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers51_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers51.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers52_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers52.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers53_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers53.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers54_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers54.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers61_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers61.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers62_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers62.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers63_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers63.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxFormatMarkers64_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers64.KeyPress
        e.Handled = True
    End Sub
#End Region
#Region "PIVOT FORMAT"
    ''' <summary>
    ''' Pivot format combos 1 to 6 also refuse typing. For rows 2 to 6, the pivot line handlers
    ''' clear them with SelectedIndex = -1 and Text = "". That clearing is unaffected here, because
    ''' KeyPress filters only keyboard input.
    ''' </summary>
    Private Sub CbxDataPivotFormat1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataPivotFormat1.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxDataPivotFormat2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataPivotFormat2.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxDataPivotFormat3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataPivotFormat3.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxDataPivotFormat4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataPivotFormat4.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxDataPivotFormat5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataPivotFormat5.KeyPress
        e.Handled = True
    End Sub
    Private Sub CbxDataPivotFormat6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataPivotFormat6.KeyPress
        e.Handled = True
    End Sub
#End Region
    '--- NO_WRITING ---

    '+++ DATACHECK +++
    Private Function DataCheck(ByVal textbox As String, ByVal combobox As String) As Boolean    '--- DATACHECK ---
        'optimization
        Dim xlApp = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        ' DataCheck takes a range address in textbox, and in combobox either a chosen format or
        ' one of the values "DEST" and "X". "DEST" requires a single-cell address. "X" skips the
        ' empty-address rule and the text-content test. Any other value requires non-text cells in
        ' one row or one column plus a non-empty format. The function returns False at the first
        ' failed rule, after showing that rule's message and setting Chk to True, and True when
        ' every rule passes. All six COM variables are declared up front so each exit path and
        ' Finally can pass the same set to VELBENO_COM.Release.
        Dim xlRange As Excel.Range = Nothing
        Dim xlAreaCell As Excel.Range = Nothing
        ' The WorksheetFunction object from the running Excel instance supplies IsText for the
        ' cell content test below.
        Dim xlworksheetfunc As Excel.WorksheetFunction = xlApp.WorksheetFunction
        Dim xlareas As Excel.Areas = Nothing
        Dim xlrangecol As Excel.Range = Nothing
        Dim xlrangerow As Excel.Range = Nothing
        'END optimization

        'Boolean Function
        Dim DataCheckOK As Boolean = True
        'TRAP CODE
        Try
            'DEST
            If textbox = "" And combobox = "DEST" Then
                ' With "DEST", an empty address gets its own message, which is why this branch
                ' comes before the general empty case.
                MsgBox(VELBENO_Language.MsgTextDEST, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTitle)
                ' Each failure path releases the COM objects and sets Chk to True before leaving.
                ' Exit Function returns the function-name value False rather than DataCheckOK, and
                ' Finally still runs afterwards.
                VELBENO_COM.Release(xlAreaCell)
                VELBENO_COM.Release(xlrangerow)
                VELBENO_COM.Release(xlrangecol)
                VELBENO_COM.Release(xlareas)
                VELBENO_COM.Release(xlRange)
                VELBENO_COM.Release(xlworksheetfunc)
                Chk = True
                DataCheck = False
                Exit Function
                'EMPTY CASE
            ElseIf textbox = "" And combobox <> "X" Then
                ' Any role except "X" needs an address. "X" with an empty address passes every
                ' later rule, because each range test either needs a non-empty address or excludes
                ' "X", and "X" is not an empty format.
                MsgBox(VELBENO_Language.MsgTextBoxEmpty, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTitle)
                VELBENO_COM.Release(xlAreaCell)
                VELBENO_COM.Release(xlrangerow)
                VELBENO_COM.Release(xlrangecol)
                VELBENO_COM.Release(xlareas)
                VELBENO_COM.Release(xlRange)
                VELBENO_COM.Release(xlworksheetfunc)
                Chk = True
                DataCheck = False
                Exit Function
            End If

            '--- TYPECHECK ---
            If textbox <> "" Then
                ' Excel resolves the address text. An address it cannot resolve makes Range throw,
                ' which lands in Catch and returns False with no message box and without setting
                ' Chk.
                xlRange = xlApp.Range(textbox)
                ' Anything whose type name is not Range is rejected with the range message.
                If TypeName(xlRange) <> "Range" Then
                    MsgBox(VELBENO_Language.MsgRangeCheck, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTitle)
                    VELBENO_COM.Release(xlAreaCell)
                    VELBENO_COM.Release(xlrangerow)
                    VELBENO_COM.Release(xlrangecol)
                    VELBENO_COM.Release(xlareas)
                    VELBENO_COM.Release(xlRange)
                    VELBENO_COM.Release(xlworksheetfunc)
                    Chk = True
                    DataCheck = False
                    Exit Function
                End If
            End If

            '--- CONTENT CHECK ---
            If combobox <> "DEST" And combobox <> "X" Then
                '--- CELL CONTENT TEST ---
                xlAreaCell = xlRange.Cells
                ' Only a non-empty address reaches this point, because an empty address with any
                ' value other than "X" has already returned, so xlRange is set. Each cell is
                ' fetched by position, from 1 to the cell count, and released right after its
                ' test.
                For counter As Integer = 1 To xlAreaCell.Count
                    Dim xlelem As Excel.Range = CType(xlRange.Item(counter), Excel.Range)
                    ' IsText is True only for text values, so numbers and blank cells pass. With
                    ' A1:A3 holding 5, nothing and "abc", the loop stops at the third cell with
                    ' the text message.
                    If xlworksheetfunc.IsText(xlelem.Value) Then
                        MsgBox(VELBENO_Language.MsgTextCheck, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTitle)
                        VELBENO_COM.Release(xlelem)
                        VELBENO_COM.Release(xlAreaCell)
                        VELBENO_COM.Release(xlrangerow)
                        VELBENO_COM.Release(xlrangecol)
                        VELBENO_COM.Release(xlareas)
                        VELBENO_COM.Release(xlRange)
                        VELBENO_COM.Release(xlworksheetfunc)
                        Chk = True
                        DataCheck = False
                        Exit Function
                    End If
                    ' Released on the passing path too, before the next position reuses the
                    ' variable.
                    VELBENO_COM.Release(xlelem)
                Next
            End If

            '--- MULTIAREA CHECK ---
            If textbox <> "" Then
                ' Areas counts the separate blocks of the address, so "A1:A5,C1:C5" has two areas
                ' and is refused. This test runs after the content test, so a multi-area range
                ' that holds text gets the text message first.
                xlareas = xlRange.Areas
                If xlareas.Count > 1 Then
                    MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTitle)
                    VELBENO_COM.Release(xlAreaCell)
                    VELBENO_COM.Release(xlrangerow)
                    VELBENO_COM.Release(xlrangecol)
                    VELBENO_COM.Release(xlareas)
                    VELBENO_COM.Release(xlRange)
                    VELBENO_COM.Release(xlworksheetfunc)
                    Chk = True
                    DataCheck = False
                    Exit Function
                End If
            End If

            '--- COLUMN OR ROW CHECK ---
            If textbox <> "" Then
                ' For "DEST", both the column count and the row count must be 1. B2 passes, while
                ' B2:C2 fails on its two columns.
                If combobox = "DEST" Then
                    ' The column and row counts of the resolved range drive both shape rules
                    ' below.
                    xlrangecol = xlRange.Columns
                    xlrangerow = xlRange.Rows
                    If xlrangecol.Count > 1 Or xlrangerow.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTitle)
                        VELBENO_COM.Release(xlAreaCell)
                        VELBENO_COM.Release(xlrangerow)
                        VELBENO_COM.Release(xlrangecol)
                        VELBENO_COM.Release(xlareas)
                        VELBENO_COM.Release(xlRange)
                        VELBENO_COM.Release(xlworksheetfunc)
                        Chk = True
                        DataCheck = False
                        Exit Function

                    End If
                Else
                    xlrangecol = xlRange.Columns
                    xlrangerow = xlRange.Rows
                    ' Other roles need one row or one column, so the test fails only when both
                    ' counts exceed 1. A1:A10 gives 1 column and 10 rows and passes, and A1:J1
                    ' passes too. A1:C10 gives 3 and 10 and fails.
                    If xlrangecol.Count > 1 And xlrangerow.Count > 1 Then
                        MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTitle)
                        VELBENO_COM.Release(xlAreaCell)
                        VELBENO_COM.Release(xlrangerow)
                        VELBENO_COM.Release(xlrangecol)
                        VELBENO_COM.Release(xlareas)
                        VELBENO_COM.Release(xlRange)
                        VELBENO_COM.Release(xlworksheetfunc)
                        Chk = True
                        DataCheck = False
                        Exit Function
                    End If
                End If
            End If
            '--- ROWCOLCHECK ---

            If combobox <> "DEST" Then
                '--- FORMAT EMPTY ---
                If combobox = "" Then
                    ' The format is checked last, so with an address and no format the range rules
                    ' run first, and this message appears only when the range itself is
                    ' acceptable. An empty combobox with an empty address never gets here, because
                    ' the empty case above catches it first.
                    MsgBox(VELBENO_Language.MsgFormatCheck, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, VELBENO_Language.MsgBoxTitle)
                    VELBENO_COM.Release(xlAreaCell)
                    VELBENO_COM.Release(xlrangerow)
                    VELBENO_COM.Release(xlrangecol)
                    VELBENO_COM.Release(xlareas)
                    VELBENO_COM.Release(xlRange)
                    VELBENO_COM.Release(xlworksheetfunc)
                    Chk = True
                    DataCheck = False
                    Exit Function

                End If
                '--- FORMAT EMPTY ---
            End If

        Catch ex As Exception
            'Error Handling'------------------------------------------------------------------
            Log.Error(ex, "Error during creation of column chart - after create button")
            ' An exception anywhere in the checks, including from Excel while resolving the
            ' address, makes DataCheck return False after logging. No message box is shown on this
            ' path.
            DataCheckOK = False
            '---------------------------------------------------------------------------------
        Finally
            'release memory of com objects
            VELBENO_COM.Release(xlAreaCell)
            VELBENO_COM.Release(xlrangerow)
            VELBENO_COM.Release(xlrangecol)
            VELBENO_COM.Release(xlareas)
            VELBENO_COM.Release(xlRange)
            VELBENO_COM.Release(xlworksheetfunc)
        End Try
        '--- TRAP CODE ---
        'RETURN VALUE
        Return DataCheckOK
    End Function
End Class
