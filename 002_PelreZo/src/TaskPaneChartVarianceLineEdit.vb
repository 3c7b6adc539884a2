' Designer-generated half of a partial Excel task pane class. It declares the event-wired radio
' button, panels, labels and buttons, a shared logger, a series map keyed by integer, a chart name
' string and a DPI value, and it releases the designer container before the base pane.
Imports ObroVik.XL
Imports System.Data.SQLite
Imports NLog

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TaskPaneChartVarianceLineEdit
    Inherits ObroVik.XL.ADXExcelTaskPane

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadioIncreaseGood As RadioButton
    Friend WithEvents Panel1 As Panel
    Friend WithEvents PanelMain As Panel
    Friend WithEvents PanelGeneral As Panel
    Friend WithEvents PanelGeneralTOP As Panel
    Friend WithEvents PanelLabel As Panel
    Friend WithEvents PanelLabelTOP As Panel
    Friend WithEvents PanelVariance As Panel
    Friend WithEvents PanelVarianceTOP As Panel
    Friend WithEvents PanelFormat As Panel
    Friend WithEvents PanelFormatTOP As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents BtnHighlightREL As Button
    Friend WithEvents BtnHighlightABS As Button

    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()
    ''' <summary>
    ''' Not created here, so it is Nothing until assigned.
    ''' </summary>
    Dim SeriesDict As Dictionary(Of Integer, String)
    Dim ChartNameStored As String
    Dim DPI As Single

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Runs only on explicit disposal and only when the designer created a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base pane is disposed after its child components.
        MyBase.Dispose(disposing)
    End Sub

End Class
