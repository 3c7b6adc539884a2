Partial Class FrmChtVariancesAbsolute
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImageListPatterns As ImageList
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents CbxFillPattern1 As ComboBox
    Friend WithEvents CbxFillPattern4 As ComboBox
    Friend WithEvents CbxFillPattern2 As ComboBox
    Friend WithEvents LblNegative As Label
    Friend WithEvents LblPositive As Label
    Friend WithEvents BtnFillNegative As Button
    Friend WithEvents BtnFillPositive As Button
    Friend WithEvents CbxFillPattern3 As ComboBox
    Friend WithEvents PbScenario4 As PictureBox
    Friend WithEvents PbScenario3 As PictureBox
    Friend WithEvents PbScenario2 As PictureBox
    Friend WithEvents PbScenario1 As PictureBox
    Friend WithEvents CbxLineStyle1 As ComboBox
    Friend WithEvents BtnAxisColor1 As Button
    Friend WithEvents CbxLinePattern1 As ComboBox
    Friend WithEvents CbxLineStyle2 As ComboBox
    Friend WithEvents BtnAxisColor2 As Button
    Friend WithEvents CbxLinePattern2 As ComboBox
    Friend WithEvents CbxLineStyle3 As ComboBox
    Friend WithEvents BtnAxisColor3 As Button
    Friend WithEvents CbxLinePattern3 As ComboBox
    Friend WithEvents CbxLineStyle4 As ComboBox
    Friend WithEvents BtnAxisColor4 As Button
    Friend WithEvents CbxLinePattern4 As ComboBox
    Friend WithEvents LblColumns As Label
    Friend WithEvents LblAxis As Label
    Friend WithEvents ImageListLinePattern As ImageList
    Friend WithEvents ImageListLineStyle As ImageList
    Friend WithEvents UpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents UpDown4 As NumericUpDown
    Friend WithEvents UpDown1 As NumericUpDown
    Friend WithEvents UpDown3 As NumericUpDown
    Friend WithEvents LblScenario1 As GroupBox
    Friend WithEvents LblScenario2 As GroupBox
    Friend WithEvents LblScenario3 As GroupBox
    Friend WithEvents LblScenario4 As GroupBox
    Friend WithEvents PanelLoading As Panel
    Friend WithEvents LblNeutral As Label
End Class
