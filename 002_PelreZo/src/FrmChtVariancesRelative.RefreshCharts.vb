' Redraws the four scenario preview charts from the current settings on the form. Each chart is
' drawn straight into its picture box's existing image through DrawChart_Line, and the box is then
' refreshed so it shows the change. All four charts share the positive and negative fill colors,
' and each takes its own marker and axis settings.
Imports NLog

Partial Public Class FrmChtVariancesRelative
	Inherits Form

#Region "Private Members"
#End Region

#Region "Controls"
#End Region

#Region "Private methods"
	''' <summary>
	''' Each picture box must already hold an image, because Graphics.FromImage throws on Nothing,
	''' and that sends control to the Catch.
	''' </summary>
	Private Sub RefreshCharts()
		Try
			' Draw chart base on user selection

			'***** 1. PB1 - chart
			Using GP = Graphics.FromImage(Me.PbScenario1.Image)
				' Every chart starts at origin (0, 65), and its marker and axis settings come from
				' the controls numbered like its box.
				DrawChart_Line(GP, New Point(0, 65), BtnFillPositive.BackColor, BtnFillNegative.BackColor, CbxLinePattern1.SelectedIndex, CbxLineStyle1.SelectedIndex, BtnMarkerColor1.BackColor, CbxMarkerPattern1.SelectedIndex, CbxMarkerStyle1.SelectedIndex, BtnAxisColor1.BackColor, CbxAxisLinePattern1.SelectedIndex, CbxAxisLineStyle1.SelectedIndex)
				' Drawing into the image does not repaint the control, so without Refresh the old
				' chart stays on screen.
				Me.PbScenario1.Refresh()
			End Using

			'***** 2. PB2 - chart
			Using GP = Graphics.FromImage(Me.PbScenario2.Image)
				DrawChart_Line(GP, New Point(0, 65), BtnFillPositive.BackColor, BtnFillNegative.BackColor, CbxLinePattern1.SelectedIndex, CbxLineStyle1.SelectedIndex, BtnMarkerColor2.BackColor, CbxMarkerPattern2.SelectedIndex, CbxMarkerStyle2.SelectedIndex, BtnAxisColor2.BackColor, CbxAxisLinePattern2.SelectedIndex, CbxAxisLineStyle2.SelectedIndex)
				Me.PbScenario2.Refresh()
			End Using

			'***** 3. PB3 - chart
			Using GP = Graphics.FromImage(Me.PbScenario3.Image)
				DrawChart_Line(GP, New Point(0, 65), BtnFillPositive.BackColor, BtnFillNegative.BackColor, CbxLinePattern1.SelectedIndex, CbxLineStyle1.SelectedIndex, BtnMarkerColor3.BackColor, CbxMarkerPattern3.SelectedIndex, CbxMarkerStyle3.SelectedIndex, BtnAxisColor3.BackColor, CbxAxisLinePattern3.SelectedIndex, CbxAxisLineStyle3.SelectedIndex)
				Me.PbScenario3.Refresh()
			End Using

			'***** 4. PB4 - chart
			Using GP = Graphics.FromImage(Me.PbScenario4.Image)
				DrawChart_Line(GP, New Point(0, 65), BtnFillPositive.BackColor, BtnFillNegative.BackColor, CbxLinePattern1.SelectedIndex, CbxLineStyle1.SelectedIndex, BtnMarkerColor4.BackColor, CbxMarkerPattern4.SelectedIndex, CbxMarkerStyle4.SelectedIndex, BtnAxisColor4.BackColor, CbxAxisLinePattern4.SelectedIndex, CbxAxisLineStyle4.SelectedIndex)
				Me.PbScenario4.Refresh()
			End Using

		Catch ex As Exception
			' A failure on one chart skips the charts after it, and the exception is logged
			' instead of rethrown, so the form keeps running.
			Log.Error(ex, "Error during chart refresh on userform")
		End Try
	End Sub
#End Region
End Class
