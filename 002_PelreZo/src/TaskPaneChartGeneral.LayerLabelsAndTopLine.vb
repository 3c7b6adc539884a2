' Forwards clicks on the chart task pane's stacked-layer label and top-line buttons to two shared
' routines in VELBENO_ChartsMisc.VELBENO_Labels, passing a fixed uppercase command string that
' picks the action. Six label buttons feed StackedLayerLabelsShowHideLeftRight and eight top-line
' buttons feed StackedTopLineShowHideLeftRight. Each handler writes a BEG entry, makes its call
' inside a Try, logs any exception, then writes an END entry. The handlers keep no state, so
' clicks can come in any order. Two Paint handlers draw a light gray border around the panels that
' group these buttons.
Option Strict On
Option Explicit On

Imports System
Imports System.Drawing
Imports System.Windows.Forms

Imports ObroVik.XL

Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Win32
Imports PelreZo.TaskpaneEnums
Imports PelreZo.TaskApp.Common.UI

Partial Public Class TaskPaneChartGeneral
  Inherits ObroVik.XL.ADXExcelTaskPane

#Region "   Labels and TopLine"
  ''' <summary>
  ''' The command string is the only thing that differs between the six label handlers, so adding a
  ''' button means adding a handler with a new string that the shared routine must also recognise.
  ''' </summary>
  Private Sub BtnLayerLabelShow_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelShow.Click
    ' The BEG entry carries the handler name and a fixed integer, and pairs with the END entry
    ' written at the end of the handler.
    Log.InfoExtended("BEG", "BtnLayerLabelShow_Click", 2597)
    Try
      ' The string must match exactly what the shared routine expects, because this handler does
      ' no checking of its own.
      Call VELBENO_ChartsMisc.VELBENO_Labels.StackedLayerLabelsShowHideLeftRight("SHOW")
    Catch ex As Exception
      ' Any exception is caught and logged here, so a failure in the chart routine does not leave
      ' this click handler.
      Log.Error(ex, "Error in BtnLayerLabelShow_Click event")
    End Try
    ' This call comes after the Try block, so the END entry is written whether the chart call
    ' succeeded or failed.
    Log.InfoExtended("END", "BtnLayerLabelShow_Click", 2603)
  End Sub
  ''' <summary>
  ''' Mirrors the Show handler and differs only in the command string passed on.
  ''' </summary>
  Private Sub BtnLayerLabelHide_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelHide.Click
    Log.InfoExtended("BEG", "BtnLayerLabelHide_Click", 2606)
    Try
      Call VELBENO_ChartsMisc.VELBENO_Labels.StackedLayerLabelsShowHideLeftRight("HIDE")
    Catch ex As Exception
      Log.Error(ex, "Error in BtnLayerLabelHide_Click event")
    End Try
    Log.InfoExtended("END", "BtnLayerLabelHide_Click", 2612)
  End Sub
  ''' <summary>
  ''' The LEFT and RIGHT handlers go to the same routine as Show and Hide, and differ only in the
  ''' command they send.
  ''' </summary>
  Private Sub BtnLayerLabelLeft_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelLeft.Click
    Log.InfoExtended("BEG", "BtnLayerLabelLeft_Click", 2615)
    Try
      Call VELBENO_ChartsMisc.VELBENO_Labels.StackedLayerLabelsShowHideLeftRight("LEFT")
    Catch ex As Exception
      Log.Error(ex, "Error in BtnLayerLabelLeft_Click event")
    End Try
    Log.InfoExtended("END", "BtnLayerLabelLeft_Click", 2621)
  End Sub
  Private Sub BtnLayerLabelRight_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelRight.Click
    Log.InfoExtended("BEG", "BtnLayerLabelRight_Click", 2624)
    Try
      Call VELBENO_ChartsMisc.VELBENO_Labels.StackedLayerLabelsShowHideLeftRight("RIGHT")
    Catch ex As Exception
      Log.Error(ex, "Error in BtnLayerLabelRight_Click event")
    End Try
    Log.InfoExtended("END", "BtnLayerLabelRight_Click", 2630)
  End Sub
  ''' <summary>
  ''' UP and DOWN also go to StackedLayerLabelsShowHideLeftRight, so that routine handles six
  ''' different commands.
  ''' </summary>
  Private Sub BtnLayerLabelUp_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelUp.Click
    Log.InfoExtended("BEG", "BtnLayerLabelUp_Click", 2633)
    Try
      Call VELBENO_ChartsMisc.VELBENO_Labels.StackedLayerLabelsShowHideLeftRight("UP")
    Catch ex As Exception
      Log.Error(ex, "Error in BtnLayerLabelUp_Click event")
    End Try
    Log.InfoExtended("END", "BtnLayerLabelUp_Click", 2639)
  End Sub
  Private Sub BtnLayerLabelDown_Click(sender As Object, e As EventArgs) Handles BtnLayerLabelDown.Click
    Log.InfoExtended("BEG", "BtnLayerLabelDown_Click", 2642)
    Try
      Call VELBENO_ChartsMisc.VELBENO_Labels.StackedLayerLabelsShowHideLeftRight("DOWN")
    Catch ex As Exception
      Log.Error(ex, "Error in BtnLayerLabelDown_Click event")
    End Try
    Log.InfoExtended("END", "BtnLayerLabelDown_Click", 2648)
  End Sub
  ''' <summary>
  ''' The top-line handlers call a second routine, and their commands use a part prefix (LINE,
  ''' MARKER_LEFT, MARKER_RIGHT, LABEL) followed by a SHOW or HIDE suffix.
  ''' </summary>
  Private Sub BtnTopLineShow_Click(sender As Object, e As EventArgs) Handles BtnTopLineShow.Click
    Log.InfoExtended("BEG", "BtnTopLineShow_Click", 2655)
    Try
      ' LINE_SHOW is the command for the line part of the top line.
      Call VELBENO_ChartsMisc.VELBENO_Labels.StackedTopLineShowHideLeftRight("LINE_SHOW")
    Catch ex As Exception
      Log.Error(ex, "Error in BtnTopLineShow_Click event")
    End Try
    Log.InfoExtended("END", "BtnTopLineShow_Click", 2661)
  End Sub
  Private Sub BtnTopLineHide_Click(sender As Object, e As EventArgs) Handles BtnTopLineHide.Click
    Log.InfoExtended("BEG", "BtnTopLineHide_Click", 2664)
    Try
      Call VELBENO_ChartsMisc.VELBENO_Labels.StackedTopLineShowHideLeftRight("LINE_HIDE")
    Catch ex As Exception
      Log.Error(ex, "Error in BtnTopLineHide_Click event")
    End Try
    Log.InfoExtended("END", "BtnTopLineHide_Click", 2670)
  End Sub
  ''' <summary>
  ''' Each marker side has its own show and hide command, so the left and right markers are toggled
  ''' on their own.
  ''' </summary>
  Private Sub BtnTopLineMarkerLeftShow_Click(sender As Object, e As EventArgs) Handles BtnTopLineMarkerLeftShow.Click
    Log.InfoExtended("BEG", "BtnTopLineMarkerLeftShow_Click", 2673)
    Try
      Call VELBENO_ChartsMisc.VELBENO_Labels.StackedTopLineShowHideLeftRight("MARKER_LEFT_SHOW")
    Catch ex As Exception
      Log.Error(ex, "Error in BtnTopLineMarkerLeftShow_Click event")
    End Try
    Log.InfoExtended("END", "BtnTopLineMarkerLeftShow_Click", 2679)
  End Sub
  Private Sub BtnTopLineMarkerLeftHide_Click(sender As Object, e As EventArgs) Handles BtnTopLineMarkerLeftHide.Click
    Log.InfoExtended("BEG", "BtnTopLineMarkerLeftHide_Click", 2682)
    Try
      Call VELBENO_ChartsMisc.VELBENO_Labels.StackedTopLineShowHideLeftRight("MARKER_LEFT_HIDE")
    Catch ex As Exception
      Log.Error(ex, "Error in BtnTopLineMarkerLeftHide_Click event")
    End Try
    Log.InfoExtended("END", "BtnTopLineMarkerLeftHide_Click", 2688)
  End Sub
  Private Sub BtnTopLineMarkerRightShow_Click(sender As Object, e As EventArgs) Handles BtnTopLineMarkerRightShow.Click
    Log.InfoExtended("BEG", "BtnTopLineMarkerRightShow_Click", 2691)
    Try
      Call VELBENO_ChartsMisc.VELBENO_Labels.StackedTopLineShowHideLeftRight("MARKER_RIGHT_SHOW")
    Catch ex As Exception
      Log.Error(ex, "Error in BtnTopLineMarkerRightShow_Click event")
    End Try
    Log.InfoExtended("END", "BtnTopLineMarkerRightShow_Click", 2697)
  End Sub
  Private Sub BtnTopLineMarkerRightHide_Click(sender As Object, e As EventArgs) Handles BtnTopLineMarkerRightHide.Click
    Log.InfoExtended("BEG", "BtnTopLineMarkerRightHide_Click", 2700)
    Try
      Call VELBENO_ChartsMisc.VELBENO_Labels.StackedTopLineShowHideLeftRight("MARKER_RIGHT_HIDE")
    Catch ex As Exception
      Log.Error(ex, "Error in BtnTopLineMarkerRightHide_Click event")
    End Try
    Log.InfoExtended("END", "BtnTopLineMarkerRightHide_Click", 2706)
  End Sub
  ''' <summary>
  ''' The label part of the top line uses the LABEL_ prefix and follows the same SHOW or HIDE
  ''' pattern.
  ''' </summary>
  Private Sub BtnTopLineLabelShow_Click(sender As Object, e As EventArgs) Handles BtnTopLineLabelShow.Click
    Log.InfoExtended("BEG", "BtnTopLineLabelShow_Click", 2709)
    Try
      Call VELBENO_ChartsMisc.VELBENO_Labels.StackedTopLineShowHideLeftRight("LABEL_SHOW")
    Catch ex As Exception
      Log.Error(ex, "Error in BtnTopLineLabelShow_Click event")
    End Try
    Log.InfoExtended("END", "BtnTopLineLabelShow_Click", 2715)
  End Sub
  Private Sub BtnTopLineLabelHide_Click(sender As Object, e As EventArgs) Handles BtnTopLineLabelHide.Click
    Log.InfoExtended("BEG", "BtnTopLineLabelHide_Click", 2718)
    Try
      Call VELBENO_ChartsMisc.VELBENO_Labels.StackedTopLineShowHideLeftRight("LABEL_HIDE")
    Catch ex As Exception
      Log.Error(ex, "Error in BtnTopLineLabelHide_Click event")
    End Try
    Log.InfoExtended("END", "BtnTopLineLabelHide_Click", 2724)
  End Sub
  ''' <summary>
  ''' Draws a one-pixel border around the label button panel each time it repaints; the Using block
  ''' disposes the pen after each paint.
  ''' </summary>
  Private Sub PanelStackedLayerLabels_Paint(sender As Object, e As PaintEventArgs) Handles PanelStackedLayerLabels.Paint
    Try
      Using pen As New Pen(Color.LightGray, 1)
        ' One is taken off the width and height because DrawRectangle with a 1-pixel pen covers
        ' width plus one pixels. For example, a 200-pixel-wide panel gets width 199, so the
        ' outline spans x 0 to 199 and its right edge stays visible.
        Dim rect As System.Drawing.Rectangle = New System.Drawing.Rectangle(0, 0, Me.PanelStackedLayerLabels.Width - 1, Me.PanelStackedLayerLabels.Height - 1)
        e.Graphics.DrawRectangle(pen, rect)
      End Using
    Catch ex As Exception
      ' Errors during painting are logged and not rethrown, so a drawing fault does not escape the
      ' Paint event.
      Log.Error(ex, "Error in PanelStackedLayerLabels_Paint event")
    End Try
  End Sub
  ''' <summary>
  ''' Draws the same border as the label panel, applied to the top-line panel.
  ''' </summary>
  Private Sub PanelStackedTopLine_Paint(sender As Object, e As PaintEventArgs) Handles PanelStackedTopLine.Paint
    Try
      Using pen As New Pen(Color.LightGray, 1)
        ' Uses the same minus-one sizing as the label panel so the right and bottom edges stay
        ' inside the panel.
        Dim rect As System.Drawing.Rectangle = New System.Drawing.Rectangle(0, 0, Me.PanelStackedTopLine.Width - 1, Me.PanelStackedTopLine.Height - 1)
        e.Graphics.DrawRectangle(pen, rect)
      End Using
    Catch ex As Exception
      Log.Error(ex, "Error in PanelStackedTopLine_Paint event")
    End Try
  End Sub
#End Region

End Class
