' Keeps the chart wizard's per-series controls consistent and checks cell references typed into it
' against the running Excel instance. Checkbox handlers switch the dependent text boxes, buttons
' and combo boxes on or off, and clear them when switched off so no earlier choice stays behind a
' disabled control. The pivot-line handlers also uncheck and disable their marker checkbox, which
' sets off the matching marker handler. KeyPress handlers discard typed characters in the format
' combo boxes. DataCheck resolves an address through Excel and runs its checks in a fixed order;
' the first failure shows a message, sets the form's Chk flag to True and returns False, and the
' Finally block releases the COM objects on every exit.
Imports Microsoft.Office.Interop
Imports System.Windows.Forms
Imports Microsoft.Office.Interop.Excel
Imports System.IO.File
Imports System.Resources
Imports PelreZo.VELBENO_COM
Imports PelreZo.VELBENO_Constants
Imports PelreZo.VELBENO_Language
Imports System.Windows.Media.Converters


Partial Public Class FrmChtCreatorStepWIZ
	Inherits System.Windows.Forms.Form

	'#############################################################################
	'####################### Sub Frm_ControlStep ############################
	'#############################################################################
	Private Sub CheckMarkers63_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckMarkers63.CheckedChanged
        Try
            ' In a single-line If, everything after Else up to the end of the line belongs to the
            ' Else branch. ResetText therefore runs only when the box is unchecked, and ticking it
            ' again enables the combo box with its text already reset.
            If CheckMarkers63.Checked Then CbxFormatMarkers63.Enabled = True Else CbxFormatMarkers63.Enabled = False : CbxFormatMarkers63.ResetText
        Catch ex As Exception
            ' Exceptions are logged and not rethrown. The checkbox keeps its new state even if the
            ' statements before the failure had already changed some of the dependent controls.
            Log.Error(ex, "Error in CheckMarkers63_CheckedChanged event")
        End Try
	End Sub

    Private Sub CheckMarkers64_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckMarkers64.CheckedChanged
        Try
            ' Same pattern for the next marker slot: the format combo box can be used only while
            ' its checkbox is ticked.
            If CheckMarkers64.Checked Then CbxFormatMarkers64.Enabled = True Else CbxFormatMarkers64.Enabled = False : CbxFormatMarkers64.ResetText
        Catch ex As Exception
            Log.Error(ex, "Error in CheckMarkers64_CheckedChanged event")
        End Try
	End Sub
	'#############################################################################
	'####################### Sub Frm_ControlStep FORMAT LINE ####################
	'#############################################################################
	
	
    Private Sub CheckAxis1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckAxis1.CheckedChanged
        Try
            ' Statements joined by colons before Else form the Then branch, so checking enables
            ' the axis text box and both buttons together. Unchecking disables all three and
            ' empties TxtXaxis1, so no earlier entry remains behind the disabled box.
            If CheckAxis1.Checked Then TxtXaxis1.Enabled = True : BtnAxisAdd1.Enabled = True : BtnAxisCancel1.Enabled = True Else TxtXaxis1.Enabled = False : TxtXaxis1.Text = "" : BtnAxisAdd1.Enabled = False : BtnAxisCancel1.Enabled = False
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis1_CheckedChanged event")
        End Try
    End Sub
	
    Private Sub CheckAxis2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckAxis2.CheckedChanged
        Try
            ' Axis slot 2 repeats slot 1. Each of the four axis handlers touches only the controls
            ' that carry its own number.
            If CheckAxis2.Checked Then TxtXaxis2.Enabled = True : BtnAxisAdd2.Enabled = True : BtnAxisCancel2.Enabled = True Else TxtXaxis2.Enabled = False : TxtXaxis2.Text = "" : BtnAxisAdd2.Enabled = False : BtnAxisCancel2.Enabled = False
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis2_CheckedChanged event")
        End Try
    End Sub
	
    Private Sub CheckAxis3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckAxis3.CheckedChanged
        Try
            If CheckAxis3.Checked Then TxtXaxis3.Enabled = True : BtnAxisAdd3.Enabled = True : BtnAxisCancel3.Enabled = True Else TxtXaxis3.Enabled = False : TxtXaxis3.Text = "" : BtnAxisAdd3.Enabled = False : BtnAxisCancel3.Enabled = False
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis3_CheckedChanged event")
        End Try
    End Sub
	
    Private Sub CheckAxis4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckAxis4.CheckedChanged
        Try
            If CheckAxis4.Checked Then TxtXaxis4.Enabled = True : BtnAxisAdd4.Enabled = True : BtnAxisCancel4.Enabled = True Else TxtXaxis4.Enabled = False : TxtXaxis4.Text = "" : BtnAxisAdd4.Enabled = False : BtnAxisCancel4.Enabled = False
        Catch ex As Exception
            Log.Error(ex, "Error in CheckAxis4_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckPivotMarkers1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckPivotMarkers1.CheckedChanged
        Try
            ' The pivot marker format combo box follows its checkbox. As in the marker handlers
            ' above, its text is reset only when the box is unchecked.
            If CheckPivotMarkers1.Checked Then CbxPivotMarkersFormat1.Enabled = True Else CbxPivotMarkersFormat1.Enabled = False : CbxPivotMarkersFormat1.ResetText()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotMarkers1_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckPivotMarkers2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckPivotMarkers2.CheckedChanged
        Try
            If CheckPivotMarkers2.Checked Then CbxPivotMarkersFormat2.Enabled = True Else CbxPivotMarkersFormat2.Enabled = False : CbxPivotMarkersFormat2.ResetText()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotMarkers2_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckPivotMarkers3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckPivotMarkers3.CheckedChanged
        Try
            If CheckPivotMarkers3.Checked Then CbxPivotMarkersFormat3.Enabled = True Else CbxPivotMarkersFormat3.Enabled = False : CbxPivotMarkersFormat3.ResetText()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotMarkers3_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckPivotMarkers4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckPivotMarkers4.CheckedChanged
        Try
            If CheckPivotMarkers4.Checked Then CbxPivotMarkersFormat4.Enabled = True Else CbxPivotMarkersFormat4.Enabled = False : CbxPivotMarkersFormat4.ResetText()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotMarkers4_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckPivotMarkers5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckPivotMarkers5.CheckedChanged
        Try
            If CheckPivotMarkers5.Checked Then CbxPivotMarkersFormat5.Enabled = True Else CbxPivotMarkersFormat5.Enabled = False : CbxPivotMarkersFormat5.ResetText()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotMarkers5_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckPivotMarkers6_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckPivotMarkers6.CheckedChanged
        Try
            If CheckPivotMarkers6.Checked Then CbxPivotMarkersFormat6.Enabled = True Else CbxPivotMarkersFormat6.Enabled = False : CbxPivotMarkersFormat6.ResetText()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotMarkers6_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckPivotLine2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckPivotLine2.CheckedChanged
        Try
            If CheckPivotLine2.Checked Then CbxDataPivotName2.Enabled = True : CbxDataPivotFormat2.Enabled = True : CheckPivotMarkers2.Enabled = True Else CbxDataPivotName2.Enabled = False : CbxDataPivotName2.SelectedIndex = -1 : CbxDataPivotName2.Text = "" : CbxDataPivotFormat2.Enabled = False : CbxDataPivotFormat2.SelectedIndex = -1 : CbxDataPivotFormat2.Text = "" : CheckPivotMarkers2.Checked = False : CheckPivotMarkers2.Enabled = False : CbxPivotMarkersFormat2.Enabled = False : CbxPivotMarkersFormat2.ResetText()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotLine2_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckPivotLine3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckPivotLine3.CheckedChanged
        Try
            If CheckPivotLine3.Checked Then CbxDataPivotName3.Enabled = True : CbxDataPivotFormat3.Enabled = True : CheckPivotMarkers3.Enabled = True Else CbxDataPivotName3.Enabled = False : CbxDataPivotName3.SelectedIndex = -1 : CbxDataPivotName3.Text = "" : CbxDataPivotFormat3.Enabled = False : CbxDataPivotFormat3.SelectedIndex = -1 : CbxDataPivotFormat3.Text = "" : CheckPivotMarkers3.Checked = False : CheckPivotMarkers3.Enabled = False : CbxPivotMarkersFormat3.Enabled = False : CbxPivotMarkersFormat3.ResetText()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotLine3_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckPivotLine4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckPivotLine4.CheckedChanged
        Try
            If CheckPivotLine4.Checked Then CbxDataPivotName4.Enabled = True : CbxDataPivotFormat4.Enabled = True : CheckPivotMarkers4.Enabled = True Else CbxDataPivotName4.Enabled = False : CbxDataPivotName4.SelectedIndex = -1 : CbxDataPivotName4.Text = "" : CbxDataPivotFormat4.Enabled = False : CbxDataPivotFormat4.SelectedIndex = -1 : CbxDataPivotFormat4.Text = "" : CheckPivotMarkers4.Checked = False : CheckPivotMarkers4.Enabled = False : CbxPivotMarkersFormat4.Enabled = False : CbxPivotMarkersFormat4.ResetText()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotLine4_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckPivotLine5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckPivotLine5.CheckedChanged
        Try
            If CheckPivotLine5.Checked Then CbxDataPivotName5.Enabled = True : CbxDataPivotFormat5.Enabled = True : CheckPivotMarkers5.Enabled = True Else CbxDataPivotName5.Enabled = False : CbxDataPivotName5.SelectedIndex = -1 : CbxDataPivotName5.Text = "" : CbxDataPivotFormat5.Enabled = False : CbxDataPivotFormat5.SelectedIndex = -1 : CbxDataPivotFormat5.Text = "" : CheckPivotMarkers5.Checked = False : CheckPivotMarkers5.Enabled = False : CbxPivotMarkersFormat5.Enabled = False : CbxPivotMarkersFormat5.ResetText()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotLine5_CheckedChanged event")
        End Try
    End Sub

    Private Sub CheckPivotLine6_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckPivotLine6.CheckedChanged
        Try
            If CheckPivotLine6.Checked Then CbxDataPivotName6.Enabled = True : CbxDataPivotFormat6.Enabled = True : CheckPivotMarkers6.Enabled = True Else CbxDataPivotName6.Enabled = False : CbxDataPivotName6.SelectedIndex = -1 : CbxDataPivotName6.Text = "" : CbxDataPivotFormat6.Enabled = False : CbxDataPivotFormat6.SelectedIndex = -1 : CbxDataPivotFormat6.Text = "" : CheckPivotMarkers6.Checked = False : CheckPivotMarkers6.Enabled = False : CbxPivotMarkersFormat6.Enabled = False : CbxPivotMarkersFormat6.ResetText()
        Catch ex As Exception
            Log.Error(ex, "Error in CheckPivotLine6_CheckedChanged event")
        End Try
    End Sub
	
	
	Private Sub CbxFormatLine11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatLine11.KeyPress
		' Marking every key press as handled discards typed characters, Backspace included, so
		' characters cannot be typed into the line format box.
		e.Handled = True
	End Sub
	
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
		' Handlers exist for every pair of first digit 1 to 6 and second digit 1 to 4. A new combo
		' box of this kind needs its own handler to block typing.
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
	
	
	'#############################################################################
	'####################### Sub Frm_ControlStep FORMAT MARKERS ####################
	'#############################################################################
	
	Private Sub CbxFormatMarkers11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxFormatMarkers11.KeyPress
		' The marker format combo boxes get the same treatment: every typed character is dropped
		' before it reaches the box.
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
	
	Private Sub CbxDataPivotFormat1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbxDataPivotFormat1.KeyPress
		' The pivot format boxes also refuse typing. For slots 2 to 6, their text is cleared by
		' the pivot-line handlers above when that line is switched off.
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
	
	
	''' <summary>
	''' Validates one user-entered address. textbox holds the reference text, and combobox picks the
	''' rules. "DEST" needs exactly one cell. "X" skips the text-cell and format checks and accepts
	''' an empty address. Any other value needs cells holding no text, all in one row or one column,
	''' and the combobox itself must not be empty. Every address must also be a single area. Returns
	''' True when nothing fails.
	''' </summary>
	Private Function DataCheck(textbox As String, combobox As String) As Boolean
        ' Works against the host Excel instance. The unqualified Range call below resolves
        ' addresses against the active sheet unless the text names a sheet.
        Dim tstapp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
        Dim WB As Excel.Range = Nothing
        ' WSBOX holds one cell at a time in the loop. WSBOX1 holds the whole Cells collection and
        ' is only used to read its count.
        Dim WSBOX As Excel.Range = Nothing
        Dim WSBOX1 As Excel.Range = Nothing
        ' WorksheetFunction gives access to Excel's IsText, which is used below to test each cell
        ' value.
        Dim TEXTfunc As Excel.WorksheetFunction = tstapp.WorksheetFunction
        Dim Area As Excel.Areas = Nothing
        Dim Columns As Excel.Range = Nothing
        Dim Rows As Excel.Range = Nothing

        ' RetVal stays True unless the Catch runs. Validation failures leave through their own
        ' Return False instead.
        Dim RetVal As Boolean = True
        Try


            ' An empty address with DEST fails with its own message, before any Excel object is
            ' requested.
            If textbox = "" And combobox = "DEST" Then
                MsgBox(MsgTextDEST, vbInformation + vbOKOnly, MsgBoxTITLE)
                VELBENO_COM.Release(WSBOX1)
                VELBENO_COM.Release(Rows)
                VELBENO_COM.Release(Columns)
                VELBENO_COM.Release(Area)
                VELBENO_COM.Release(WB)
                VELBENO_COM.Release(TEXTfunc)
                ' Chk is set on each validation failure before returning. This function sets it
                ' only to True and never back to False.
                Chk = True
                Return False
            ElseIf textbox = "" And combobox <> "X" Then
                MsgBox(MsgTextBoxEmpty, vbInformation + vbOKOnly, MsgBoxTITLE)
                VELBENO_COM.Release(WSBOX1)
                VELBENO_COM.Release(Rows)
                VELBENO_COM.Release(Columns)
                VELBENO_COM.Release(Area)
                VELBENO_COM.Release(WB)
                VELBENO_COM.Release(TEXTfunc)
                Chk = True
                Return False
            ElseIf textbox <> "" Then
                ' Application.Range parses the text, for example "B2" or "A1:A10". If Excel throws
                ' while resolving it, control goes to the Catch, which returns False without
                ' showing a message or setting Chk.
                WB = tstapp.Range(textbox)
                ' TypeName reports the runtime type name, and anything not reported as "Range" is
                ' rejected.
                If TypeName(WB) <> "Range" Then
                    MsgBox(MsgRangeCheck, vbInformation + vbOKOnly, MsgBoxTITLE)
                    VELBENO_COM.Release(WSBOX1)
                    VELBENO_COM.Release(Rows)
                    VELBENO_COM.Release(Columns)
                    VELBENO_COM.Release(Area)
                    VELBENO_COM.Release(WB)
                    VELBENO_COM.Release(TEXTfunc)
                    Chk = True
                    Return False
                End If
            End If

            ' The text-cell check applies to every mode except DEST and X. WB is set by this
            ' point, because an empty address for these modes has already returned above.
            If combobox <> "DEST" And combobox <> "X" Then
                WSBOX1 = WB.Cells
                Dim CELLcount As Integer
                CELLcount = WSBOX1.Count
                ' Cells(i) walks the range by linear index from 1 to Count, so A1:B2 gives A1, B1,
                ' A2, B2. The first text value, such as "x" in A2, stops the loop with
                ' MsgTextCheck. Blank and numeric cells pass.
                For i As Integer = 1 To CELLcount
                    WSBOX = WB.Cells(i)
                    If TEXTfunc.IsText(WSBOX.Value) Then
                        MsgBox(MsgTextCheck, vbInformation + vbOKOnly, MsgBoxTITLE)
                        VELBENO_COM.Release(WSBOX)
                        VELBENO_COM.Release(WSBOX1)
                        VELBENO_COM.Release(Rows)
                        VELBENO_COM.Release(Columns)
                        VELBENO_COM.Release(Area)
                        VELBENO_COM.Release(WB)
                        VELBENO_COM.Release(TEXTfunc)
                        Chk = True
                        Return False
                    Else
                        ' Each cell wrapper is released as soon as it has been tested, so only one
                        ' per-cell object is held at a time.
                        VELBENO_COM.Release(WSBOX)
                    End If
                Next
            End If

            ' This check runs for every mode that has an address, DEST and X included. A reference
            ' with comma-separated blocks, such as "A1:A3,C1:C3", has two areas and is rejected.
            If textbox <> "" Then
                Area = WB.Areas
                Dim CellAreaCount As Integer
                CellAreaCount = Area.Count
                If CellAreaCount > 1 Then
                    MsgBox(MsgTextBoxArea, vbInformation + vbOKOnly, MsgBoxTITLE)
                    VELBENO_COM.Release(WSBOX1)
                    VELBENO_COM.Release(Rows)
                    VELBENO_COM.Release(Columns)
                    VELBENO_COM.Release(Area)
                    VELBENO_COM.Release(WB)
                    VELBENO_COM.Release(TEXTfunc)
                    Chk = True
                    Return False
                End If
            End If

            If textbox <> "" Then
                If combobox = "DEST" Then
                    Columns = WB.Columns
                    Rows = WB.Rows
                    ' DEST needs a single cell. B2 passes, while B2:C2 has 2 columns and B2:B3 has
                    ' 2 rows, and either one fails because Or is used.
                    If Columns.Count > 1 Or Rows.Count > 1 Then
                        MsgBox(MsgTextBoxColRow, vbInformation + vbOKOnly, MsgBoxTITLE)
                        VELBENO_COM.Release(WSBOX1)
                        VELBENO_COM.Release(Rows)
                        VELBENO_COM.Release(Columns)
                        VELBENO_COM.Release(Area)
                        VELBENO_COM.Release(WB)
                        VELBENO_COM.Release(TEXTfunc)
                        Chk = True
                        Return False
                    End If
                Else
                    Columns = WB.Columns
                    Rows = WB.Rows
                    ' Other modes need one row or one column, so only both counts above 1 fail.
                    ' A1:A10 (10 rows, 1 column) and A1:J1 pass, while A1:B10 fails.
                    If Columns.Count > 1 And Rows.Count > 1 Then
                        MsgBox(MsgTextBoxColRow, vbInformation + vbOKOnly, MsgBoxTITLE)
                        VELBENO_COM.Release(WSBOX1)
                        VELBENO_COM.Release(Rows)
                        VELBENO_COM.Release(Columns)
                        VELBENO_COM.Release(Area)
                        VELBENO_COM.Release(WB)
                        VELBENO_COM.Release(TEXTfunc)
                        Chk = True
                        Return False
                    End If
                End If
            End If
            ' The format check comes last, so MsgFormatCheck appears only for an address that
            ' passed everything else. An empty combobox with an empty address has already failed
            ' with the empty-box message.
            If combobox <> "DEST" AndAlso combobox = "" Then
                MsgBox(MsgFormatCheck, vbInformation + vbOKOnly, MsgBoxTITLE)
                VELBENO_COM.Release(WSBOX1)
                VELBENO_COM.Release(Rows)
                VELBENO_COM.Release(Columns)
                VELBENO_COM.Release(Area)
                VELBENO_COM.Release(WB)
                VELBENO_COM.Release(TEXTfunc)
                Chk = True
                Return False
            End If

        Catch ex As Exception
            ' Covers exceptions thrown by Range, Cells, Areas or value access. It logs the error
            ' and returns False but leaves Chk unchanged, so Chk alone does not signal this
            ' failure.
            Log.Error(ex, "Error during creation of column chart - after create button")
            RetVal = False
        Finally
            ' Finally runs on every exit, including the early Returns inside Try and the Catch
            ' path. Every COM wrapper obtained in this function is therefore passed to Release
            ' whatever the outcome.
            VELBENO_COM.Release(WSBOX1)
            VELBENO_COM.Release(Rows)
            VELBENO_COM.Release(Columns)
            VELBENO_COM.Release(Area)
            VELBENO_COM.Release(WB)
            VELBENO_COM.Release(TEXTfunc)
        End Try
        ' Reached only when no check returned early. The result is True after all checks pass or
        ' when none applied (X with an empty address), and False after an exception.
        Return RetVal
    End Function
End Class
