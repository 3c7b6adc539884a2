<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class TaskPaneChartChangeSource
    Inherits ObroVik.XL.ADXExcelTaskPane

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares the pane's designer-created controls, grouped by slot number: each slot has a text
    ''' box with add and cancel buttons, and slots 5 through 8 also have a label. WithEvents lets
    ''' handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents BtnLayerLabelCancel2 As Button
    Friend WithEvents BtnLayerLabelAdd2 As Button
    Friend WithEvents TxtLayerLabel2 As TextBox
    Friend WithEvents LblLabel8 As Label
    Friend WithEvents BtnLayerLabelCancel8 As Button
    Friend WithEvents BtnLayerLabelAdd8 As Button
    Friend WithEvents TxtLayerLabel8 As TextBox
    Friend WithEvents LblLabel7 As Label
    Friend WithEvents BtnLayerLabelCancel7 As Button
    Friend WithEvents BtnLayerLabelAdd7 As Button
    Friend WithEvents TxtLayerLabel7 As TextBox
    Friend WithEvents LblLabel5 As Label
    Friend WithEvents BtnLayerLabelCancel5 As Button
    Friend WithEvents BtnLayerLabelAdd5 As Button
    Friend WithEvents TxtLayerLabel5 As TextBox
    ''' <summary>
    ''' Like every field here, these hold Nothing until a control instance is assigned to them.
    ''' </summary>
    Friend WithEvents LblLabel6 As Label
    Friend WithEvents BtnLayerLabelCancel6 As Button
    Friend WithEvents BtnLayerLabelAdd6 As Button
    Friend WithEvents TxtLayerLabel6 As TextBox

End Class
