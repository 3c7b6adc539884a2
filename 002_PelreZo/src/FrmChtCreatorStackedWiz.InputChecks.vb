' Validates the inputs of a chart wizard form before a chart is built, and keeps its controls
' consistent while the user edits them. Checkbox handlers switch the label inputs for layers 3 to
' 6 on or off, KeyPress handlers block typing into the format comboboxes, and LayerCheck shows the
' label settings panel only while a layer is on. DataCheck, PivotCheck and MarkerCheck each stop
' at the first broken rule, show a localized message box, set the shared Chk flag to True and
' return False. Nothing here resets Chk, so once set it stays True for later checks until other
' code clears it.
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports NLog

Partial Public Class FrmChtCreatorStackedWiz
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Shared logger; the handlers and checks below catch their exceptions and send them here
	''' instead of letting them reach the UI.
	''' </summary>
	Private Shared ReadOnly Log As Logger = NLog.LogManager.GetCurrentClassLogger()
	''' <summary>
	''' Set to True by every check below that rejects input with a message box. It is Shared, so all
	''' instances of the form see and change the same value.
	''' </summary>
	Private Shared Chk As Boolean

#Region "CheckLabel"

	''' <summary>
	''' Ties the layer 3 label textbox and its add and cancel buttons to the checkbox. Unchecking
	''' also clears the text, so the box is empty when it is checked again.
	''' </summary>
	Private Sub CheckLayerLabel3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayerLabel3.CheckedChanged
		Try

			If CheckLayerLabel3.Checked Then
				TxtLayerLabel3.Enabled = True
				BtnLayerLabelAdd3.Enabled = True
				BtnLayerLabelCancel3.Enabled = True

			Else
				TxtLayerLabel3.Enabled = False
				TxtLayerLabel3.Text = ""
				BtnLayerLabelAdd3.Enabled = False
				BtnLayerLabelCancel3.Enabled = False

			End If

		Catch ex As Exception
			Log.Error(ex, "Error in CheckLayerLabel3_CheckedChanged event")
		End Try
	End Sub

	''' <summary>
	''' Same pairing as layer 3, applied to the layer 4 label controls.
	''' </summary>
	Private Sub CheckLayerLabel4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayerLabel4.CheckedChanged
		Try

			If CheckLayerLabel4.Checked Then
				TxtLayerLabel4.Enabled = True
				BtnLayerLabelAdd4.Enabled = True
				BtnLayerLabelCancel4.Enabled = True

			Else
				TxtLayerLabel4.Enabled = False
				TxtLayerLabel4.Text = ""
				BtnLayerLabelAdd4.Enabled = False
				BtnLayerLabelCancel4.Enabled = False

			End If

		Catch ex As Exception
			Log.Error(ex, "Error in CheckLayerLabel4_CheckedChanged event")
		End Try
	End Sub

	''' <summary>
	''' Same pairing as layer 3, applied to the layer 5 label controls.
	''' </summary>
	Private Sub CheckLayerLabel5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayerLabel5.CheckedChanged
		Try

			If CheckLayerLabel5.Checked Then
				TxtLayerLabel5.Enabled = True
				BtnLayerLabelAdd5.Enabled = True
				BtnLayerLabelCancel5.Enabled = True

			Else
				TxtLayerLabel5.Enabled = False
				TxtLayerLabel5.Text = ""
				BtnLayerLabelAdd5.Enabled = False
				BtnLayerLabelCancel5.Enabled = False

			End If

		Catch ex As Exception
			Log.Error(ex, "Error in CheckLayerLabel5_CheckedChanged event")
		End Try
	End Sub

	''' <summary>
	''' Same pairing as layer 3, applied to the layer 6 label controls.
	''' </summary>
	Private Sub CheckLayerLabel6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckLayerLabel6.CheckedChanged
		Try

			If CheckLayerLabel6.Checked Then
				TxtLayerLabel6.Enabled = True
				BtnLayerLabelAdd6.Enabled = True
				BtnLayerLabelCancel6.Enabled = True

			Else
				TxtLayerLabel6.Enabled = False
				TxtLayerLabel6.Text = ""
				BtnLayerLabelAdd6.Enabled = False
				BtnLayerLabelCancel6.Enabled = False

			End If

		Catch ex As Exception
			Log.Error(ex, "Error in CheckLayerLabel6_CheckedChanged event")
		End Try
	End Sub

#End Region

#Region "Disable KeyPress"

	''' <summary>
	''' Marking every typed character as handled discards it, so the combobox text can only come
	''' from picking a list item. Arrow keys and mouse selection do not go through KeyPress and
	''' still work.
	''' </summary>
	Private Sub CbxFormatLayer11_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer11.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer12_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer12.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer13_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer13.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer14_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer14.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer21_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer21.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer22_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer22.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer23_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer23.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer24_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer24.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer31_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer31.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer32_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer32.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer33_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer33.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer34_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer34.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer41_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer41.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer42_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer42.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer43_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer43.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer44_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer44.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer51_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer51.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer52_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer52.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer53_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer53.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer54_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer54.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer61_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer61.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer62_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer62.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer63_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer63.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxFormatLayer64_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxFormatLayer64.KeyPress
		e.Handled = True
	End Sub

#End Region

#Region "Disable KeyPress"

	''' <summary>
	''' Same typing block for the pivot format comboboxes, so PivotCheck's empty-format rule only
	''' catches the case where no item has been picked.
	''' </summary>
	Private Sub CbxDataPivotFormat1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataPivotFormat1.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxDataPivotFormat2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataPivotFormat2.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxDataPivotFormat3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataPivotFormat3.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxDataPivotFormat4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataPivotFormat4.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxDataPivotFormat5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataPivotFormat5.KeyPress
		e.Handled = True
	End Sub

	Private Sub CbxDataPivotFormat6_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CbxDataPivotFormat6.KeyPress
		e.Handled = True
	End Sub

#End Region

#Region "LayerCheck PivotCheck DataCheck FormatCheck MarkerCheck"

	''' <summary>
	''' Recomputes the label panel's visibility from the layer checkboxes of whichever data mode is
	''' selected.
	''' </summary>
	Private Sub LayerCheck() ' check one layer is on

		Dim Check As Boolean = False

		' If neither radio button is checked, Check stays False and the panel is hidden.
		If RadioStandard.Checked Then

			If CheckLayerLabel1.Checked Then Check = True
			If CheckLayerLabel2.Checked Then Check = True
			If CheckLayerLabel3.Checked Then Check = True
			If CheckLayerLabel4.Checked Then Check = True
			If CheckLayerLabel5.Checked Then Check = True
			If CheckLayerLabel6.Checked Then Check = True

		ElseIf RadioPivot.Checked Then

			If CheckPivotLayerLabel1.Checked Then Check = True
			If CheckPivotLayerLabel2.Checked Then Check = True
			If CheckPivotLayerLabel3.Checked Then Check = True
			If CheckPivotLayerLabel4.Checked Then Check = True
			If CheckPivotLayerLabel5.Checked Then Check = True
			If CheckPivotLayerLabel6.Checked Then Check = True

		End If

		' if no layer is on hide PanelSettingsLabel
		If Not Check Then
			PanelSettingsLabel.Visible = False
		Else
			PanelSettingsLabel.Visible = True
		End If

	End Sub

	''' <summary>
	''' Checks one range address (textbox) against the format choice (combobox). "DEST" demands a
	''' single cell, "X" lets the address be empty and skips the text and format rules, and any
	''' other value demands a numeric single row or column plus a non-empty format.
	''' </summary>
	Private Function DataCheck(textbox As String, combobox As String) As Boolean

		Dim xlApp As Excel.Application = CType(AddinModule.CurrentInstance.ExcelApp, Excel.Application)
		Dim rng As Excel.Range = Nothing
		Dim rngCells As Excel.Range = Nothing
		' Obtained before the Try so the Finally block can release it together with the range
		' objects.
		Dim wsFunction As Excel.WorksheetFunction = xlApp.WorksheetFunction
		Dim rngAreas As Excel.Areas = Nothing
		Dim rngColumns As Excel.Range = Nothing
		Dim rngRows As Excel.Range = Nothing
		Dim result As Boolean = True

		Try

			' An empty "DEST" address gets its own message, which is why this test comes before
			' the general empty-address test.
			If textbox = "" And combobox = "DEST" Then
				MsgBox(VELBENO_Language.MsgTextDEST, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
				VELBENO_COM.Release(rngCells)
				VELBENO_COM.Release(rngRows)
				VELBENO_COM.Release(rngColumns)
				VELBENO_COM.Release(rngAreas)
				VELBENO_COM.Release(rng)
				VELBENO_COM.Release(wsFunction)
				Chk = True
				Return False
			End If

			' Only "X" gets past an empty address. Every later step that touches rng is guarded by
			' a non-empty address or excludes "X", so rng is never used while it is Nothing.
			If textbox = "" And combobox <> "X" Then
				MsgBox(VELBENO_Language.MsgTextBoxEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
				VELBENO_COM.Release(rngCells)
				VELBENO_COM.Release(rngRows)
				VELBENO_COM.Release(rngColumns)
				VELBENO_COM.Release(rngAreas)
				VELBENO_COM.Release(rng)
				VELBENO_COM.Release(wsFunction)
				Chk = True
				Return False
			End If

			If textbox <> "" Then
				' An address Excel cannot parse raises a COM exception here. The Catch below turns
				' it into False with only a log entry, with no message box and no change to Chk.
				rng = xlApp.Range(textbox)
				If TypeName(rng) <> "Range" Then
					MsgBox(VELBENO_Language.MsgRangeCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
					VELBENO_COM.Release(rngCells)
					VELBENO_COM.Release(rngRows)
					VELBENO_COM.Release(rngColumns)
					VELBENO_COM.Release(rngAreas)
					VELBENO_COM.Release(rng)
					VELBENO_COM.Release(wsFunction)
					Chk = True
					Return False
				End If
			End If

			' Rejects any cell holding text. For example, "B2:B4" holding 1, "a", 3 fails at n =
			' 2, and cells after the first text cell are not read.
			If combobox <> "DEST" And combobox <> "X" Then
				rngCells = rng.Cells
				For n As Integer = 1 To rngCells.Count
					Dim cell As Excel.Range = CType(rng(n), Excel.Range)
					If wsFunction.IsText(cell.Value) Then
						MsgBox(VELBENO_Language.MsgTextCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
						VELBENO_COM.Release(cell)
						VELBENO_COM.Release(rngCells)
						VELBENO_COM.Release(rngRows)
						VELBENO_COM.Release(rngColumns)
						VELBENO_COM.Release(rngAreas)
						VELBENO_COM.Release(rng)
						VELBENO_COM.Release(wsFunction)
						Chk = True
						Return False
					End If
					' Each cell wrapper is released at the end of its iteration, so at most one is
					' held at a time.
					VELBENO_COM.Release(cell)
				Next
			End If

			' A multi-area address such as "A1:A3,C1:C3" has Areas.Count 2 and is rejected. This
			' must run before the row and column test, because Rows and Columns of a multi-area
			' range describe only its first area.
			If textbox <> "" Then
				rngAreas = rng.Areas
				If rngAreas.Count > 1 Then
					MsgBox(VELBENO_Language.MsgTextBoxArea, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
					VELBENO_COM.Release(rngCells)
					VELBENO_COM.Release(rngRows)
					VELBENO_COM.Release(rngColumns)
					VELBENO_COM.Release(rngAreas)
					VELBENO_COM.Release(rng)
					VELBENO_COM.Release(wsFunction)
					Chk = True
					Return False
				End If
			End If

			If textbox <> "" Then
				' The destination must be one cell. "B2" has 1 column and 1 row and passes, while
				' "B2:B3" has 2 rows and fails.
				If combobox = "DEST" Then
					rngColumns = rng.Columns
					rngRows = rng.Rows
					If rngColumns.Count > 1 Or rngRows.Count > 1 Then
						MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
						VELBENO_COM.Release(rngCells)
						VELBENO_COM.Release(rngRows)
						VELBENO_COM.Release(rngColumns)
						VELBENO_COM.Release(rngAreas)
						VELBENO_COM.Release(rng)
						VELBENO_COM.Release(wsFunction)
						Chk = True
						Return False
					End If
				Else
					' Data must lie in one row or one column. "A1:A10" (1 column, 10 rows) and a
					' single cell pass, while "A1:B10" (2 columns, 10 rows) fails.
					rngColumns = rng.Columns
					rngRows = rng.Rows
					If rngColumns.Count > 1 And rngRows.Count > 1 Then
						MsgBox(VELBENO_Language.MsgTextBoxColRow, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
						VELBENO_COM.Release(rngCells)
						VELBENO_COM.Release(rngRows)
						VELBENO_COM.Release(rngColumns)
						VELBENO_COM.Release(rngAreas)
						VELBENO_COM.Release(rng)
						VELBENO_COM.Release(wsFunction)
						Chk = True
						Return False
					End If
				End If
			End If

			' The missing-format test comes last, so for a non-empty address any range problem is
			' reported before an empty format.
			If combobox <> "DEST" AndAlso combobox = "" Then
				MsgBox(VELBENO_Language.MsgFormatCheck, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
				VELBENO_COM.Release(rngCells)
				VELBENO_COM.Release(rngRows)
				VELBENO_COM.Release(rngColumns)
				VELBENO_COM.Release(rngAreas)
				VELBENO_COM.Release(rng)
				VELBENO_COM.Release(wsFunction)
				Chk = True
				Return False
			End If

		Catch ex As Exception
			' An exception leaves Chk unchanged and shows no message; it only makes the result
			' False.
			Log.Error(ex, "Error during creation of column chart - after create button")
			result = False
		Finally
			VELBENO_COM.Release(rngCells)
			VELBENO_COM.Release(rngRows)
			VELBENO_COM.Release(rngColumns)
			VELBENO_COM.Release(rngAreas)
			VELBENO_COM.Release(rng)
			VELBENO_COM.Release(wsFunction)
		End Try

		Return result

	End Function

	''' <summary>
	''' Returns True only when pivot mode is on and every required pivot field is filled.
	''' </summary>
	Private Function PivotCheck() As Boolean

		Dim result As Boolean = True

		Try

			' Outside pivot mode the result is False with no message and no change to Chk. Callers
			' can therefore tell a skipped check from a failed one only through Chk.
			If Not RadioPivot.Checked Then result = False

			If RadioPivot.Checked Then

				' The pivot table name, the first data field and the first format are always
				' required in pivot mode; the checks run in that order and stop at the first gap.
				If CbxDataPivotName.Text = "" Then
					MsgBox(VELBENO_Language.MsgPivotTableNameEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
					result = False
					Chk = True
					Return result
				End If

				If CbxDataPivotName1.Text = "" Then
					MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
					result = False
					Chk = True
					Return result
				End If

				If CbxDataPivotFormat1.Text = "" Then
					MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
					result = False
					Chk = True
					Return result
				End If

				If CheckPivotLine2.Checked Then
					If CbxDataPivotName2.Text = "" Then
						MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
						result = False
						Chk = True
						Return result
					End If
					If CbxDataPivotFormat2.Text = "" Then
						MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
						result = False
						Chk = True
						Return result
					End If
				End If

				If CheckPivotLine3.Checked Then
					If CbxDataPivotName3.Text = "" Then
						MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
						result = False
						Chk = True
						Return result
					End If
					If CbxDataPivotFormat3.Text = "" Then
						MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
						result = False
						Chk = True
						Return result
					End If
				End If

				If CheckPivotLine4.Checked Then
					If CbxDataPivotName4.Text = "" Then
						MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
						result = False
						Chk = True
						Return result
					End If
					If CbxDataPivotFormat4.Text = "" Then
						MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
						result = False
						Chk = True
						Return result
					End If
				End If

				If CheckPivotLine5.Checked Then
					If CbxDataPivotName5.Text = "" Then
						MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
						result = False
						Chk = True
						Return result
					End If
					If CbxDataPivotFormat5.Text = "" Then
						MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
						result = False
						Chk = True
						Return result
					End If
				End If

				If CheckPivotLine6.Checked Then
					If CbxDataPivotName6.Text = "" Then
						MsgBox(VELBENO_Language.MsgPivotDataEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
						result = False
						Chk = True
						Return result
					End If
					If CbxDataPivotFormat6.Text = "" Then
						MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
						result = False
						Chk = True
						Return result
					End If
				End If

			End If

		Catch ex As Exception
			' An exception here does not change result, so the method returns whatever result held
			' before the failing line.
			Log.Error(ex, "Error in PivotCheck function")
		End Try

		Return result

	End Function ' check pivot elements

	''' <summary>
	''' Rejects an empty marker selection, reusing the pivot format message text.
	''' </summary>
	Private Function MarkerCheck(combobox As String) As Boolean

		Dim result As Boolean = True

		Try

			If combobox = "" Then
				MsgBox(VELBENO_Language.MsgPivotFormatEmpty, MsgBoxStyle.Information, VELBENO_Language.MsgBoxTITLE)
				result = False
				Chk = True
				Return result
			End If

		Catch ex As Exception
			Log.Error(ex, "Error in MarkerCheck function")
		End Try

		Return result

	End Function ' check marker selection

#End Region

End Class
