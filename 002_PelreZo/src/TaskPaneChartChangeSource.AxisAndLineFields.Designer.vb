Partial Class TaskPaneChartChangeSource
    Inherits ObroVik.XL.ADXExcelTaskPane

    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BtnAxisCancel4 As System.Windows.Forms.Button
    Friend WithEvents BtnAxisAdd1 As System.Windows.Forms.Button
    Friend WithEvents TxtXaxis4 As System.Windows.Forms.TextBox
    Friend WithEvents BtnAxisAdd3 As System.Windows.Forms.Button
    Friend WithEvents BtnAxisAdd2 As System.Windows.Forms.Button
    Friend WithEvents BtnAxisAdd4 As System.Windows.Forms.Button
    Friend WithEvents TxtXaxis1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnAxisCancel1 As System.Windows.Forms.Button
    Friend WithEvents TxtXaxis3 As System.Windows.Forms.TextBox
    Friend WithEvents BtnAxisCancel2 As System.Windows.Forms.Button
    Friend WithEvents TxtXaxis2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnAxisCancel3 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnLineCancel14 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd11 As System.Windows.Forms.Button
    Friend WithEvents TxtLine14 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineAdd13 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd12 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd14 As System.Windows.Forms.Button
    Friend WithEvents TxtLine11 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineCancel11 As System.Windows.Forms.Button
    Friend WithEvents TxtLine13 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineCancel12 As System.Windows.Forms.Button
    Friend WithEvents TxtLine12 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineCancel13 As System.Windows.Forms.Button
    Friend WithEvents PanelStandardLine1 As System.Windows.Forms.Panel
    Friend WithEvents PanelStandardLine2 As System.Windows.Forms.Panel
    Friend WithEvents PanelStandardLine3 As System.Windows.Forms.Panel
    Friend WithEvents PanelStandardLine4 As System.Windows.Forms.Panel
    Friend WithEvents PanelStandardLine5 As System.Windows.Forms.Panel
    Friend WithEvents PanelStandardLine6 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BtnLineCancel24 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel23 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd21 As System.Windows.Forms.Button
    Friend WithEvents TxtLine22 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLine24 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineCancel22 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd23 As System.Windows.Forms.Button
    Friend WithEvents TxtLine23 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineAdd22 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel21 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd24 As System.Windows.Forms.Button
    Friend WithEvents TxtLine21 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents BtnLineCancel34 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel33 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd31 As System.Windows.Forms.Button
    Friend WithEvents TxtLine32 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLine34 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineCancel32 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd33 As System.Windows.Forms.Button

End Class
