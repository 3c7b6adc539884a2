' Declares the designer-managed side of a task pane class: its Windows Forms panels, buttons,
' labels and input controls, a shared logger, a dictionary keyed by integer, and the disposal of
' designer components. The controls are declared WithEvents, so event handlers in the partial
' class can attach through Handles clauses.
Imports System.ComponentModel
Imports ObroVik.XL
Imports NLog

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TaskPanechartDataLabels
    Inherits ADXExcelTaskPane

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these are WithEvents fields, assigning a different control to one moves its
    ''' Handles-bound handlers to the new control.
    ''' </summary>
    Friend WithEvents PanelPosition As Windows.Forms.Panel
    Friend WithEvents PanelCategoryTOPTOP As Windows.Forms.Panel
    Friend WithEvents PanelNumberFormat As Windows.Forms.Panel
    Friend WithEvents PanelNumberFormatTOP As Windows.Forms.Panel
    Friend WithEvents PanelCategory As Windows.Forms.Panel
    Friend WithEvents PanelCategoryTop As Windows.Forms.Panel
    Friend WithEvents PanelSplitter As Windows.Forms.Panel
    Friend WithEvents BtnFontBold As Windows.Forms.Button
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents PanelTopValsNumberFormat As Windows.Forms.Panel
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents CbxCustomFormatTopVals As Windows.Forms.ComboBox
    Friend WithEvents UpDownDecimalsTopVals As Windows.Forms.NumericUpDown
    Friend WithEvents BtnApplyFormatTopLabels As Windows.Forms.Button
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents TxtCustomFormatTopVals As Windows.Forms.TextBox
    Friend WithEvents PanelTopValsNumberFormatTOP As Windows.Forms.Panel
    Friend WithEvents BtnTopValuesShow As Windows.Forms.Button
    Friend WithEvents BtnTopValuesHide As Windows.Forms.Button

    ''' <summary>
    ''' Shared, so every pane instance writes through one logger named after this class.
    ''' </summary>
    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' No initializer, so it is Nothing until assigned.
    ''' </summary>
    Private SeriesDict As Dictionary(Of Integer, String)

    'Form overrides dispose to clean up the component list.
    <DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, as on the finalizer path, managed components are left alone. A
        ' Nothing container is skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, so base-class cleanup happens even when there is no components
        ' container.
        MyBase.Dispose(disposing)
    End Sub

End Class
