Partial Class TaskPaneChartChangeSource
    Inherits ObroVik.XL.ADXExcelTaskPane

    Friend WithEvents TxtLine33 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineAdd32 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel31 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd34 As System.Windows.Forms.Button
    Friend WithEvents TxtLine31 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BtnLineCancel44 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel43 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd41 As System.Windows.Forms.Button
    Friend WithEvents TxtLine42 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLine44 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineCancel42 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd43 As System.Windows.Forms.Button
    Friend WithEvents TxtLine43 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineAdd42 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel41 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd44 As System.Windows.Forms.Button
    Friend WithEvents TxtLine41 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents BtnLineCancel54 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel53 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd51 As System.Windows.Forms.Button
    Friend WithEvents TxtLine52 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLine54 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineCancel52 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd53 As System.Windows.Forms.Button
    Friend WithEvents TxtLine53 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineAdd52 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel51 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd54 As System.Windows.Forms.Button
    Friend WithEvents TxtLine51 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents BtnLineCancel64 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel63 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd61 As System.Windows.Forms.Button
    Friend WithEvents TxtLine62 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLine64 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineCancel62 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd63 As System.Windows.Forms.Button
    Friend WithEvents TxtLine63 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineAdd62 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel61 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd64 As System.Windows.Forms.Button
    Friend WithEvents TxtLine61 As System.Windows.Forms.TextBox
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Friend WithEvents PanelStandardLine As System.Windows.Forms.Panel
    Friend WithEvents PanelTornadoLabels As System.Windows.Forms.Panel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents BtnTornadoLabRightAdd As System.Windows.Forms.Button
    Friend WithEvents TxtTopLabelRight As System.Windows.Forms.TextBox
    Friend WithEvents BtnTornadoLabRightCancel As System.Windows.Forms.Button

End Class
