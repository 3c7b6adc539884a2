' Declares the designer-side part of an Excel task pane: a class-wide logger, an integer-to-string
' dictionary, disposal of designer components, and the panels, labels and buttons of its layout.
' The controls are declared WithEvents, so handlers in any part of the class can bind to them.
Imports NLog

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TaskPaneChartGeneral
    Inherits ObroVik.XL.ADXExcelTaskPane

    ''' <summary>
    ''' Shared, so every pane instance writes through one logger named after this class.
    ''' </summary>
    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' Starts as Nothing, so code that uses it must assign it first.
    ''' </summary>
    Private SeriesDict As Dictionary(Of Integer, String)

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, and the null check covers a form
        ' with no designer components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base control still frees its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Being WithEvents, assigning a new control here moves any Handles-bound handlers to it.
    ''' </summary>
    Friend WithEvents PanelStackedLayerLabels As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Label19 As Label
    Friend WithEvents BtnLayerLabelRight As Button
    Friend WithEvents BtnLayerLabelLeft As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents PanelStackedLayerLabelsTOP As Panel
    Friend WithEvents PanelStackedLayerLabelsUpDown As Panel
    Friend WithEvents BtnLayerLabelUp As Button
    Friend WithEvents BtnLayerLabelDown As Button
    Friend WithEvents PanelStackedLayerLabelsLeftRight As Panel
    Friend WithEvents PanelStackedTopLine As Panel
    Friend WithEvents Label20 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents BtnTopLineShow As Button
    Friend WithEvents BtnTopLineHide As Button
    Friend WithEvents Label23 As Label
    Friend WithEvents BtnTopLineMarkerLeftShow As Button
    Friend WithEvents BtnTopLineMarkerLeftHide As Button
    Friend WithEvents BtnTopLineLabelShow As Button
    Friend WithEvents BtnTopLineLabelHide As Button
    Friend WithEvents PanelStackedTopLineTOP As Panel
    Friend WithEvents Label15 As Label
    Friend WithEvents BtnLayerLabelShow As Button
    Friend WithEvents BtnLayerLabelHide As Button
    Friend WithEvents BtnTopLineMarkerRightShow As Button
    Friend WithEvents BtnTopLineMarkerRightHide As Button
    Friend WithEvents Label24 As Label
End Class
