Partial Class FrmChtVariancesRelative
    Inherits System.Windows.Forms.Form

    Friend WithEvents CbxMarkerStyle2 As ComboBox
    Friend WithEvents CbxMarkerStyle3 As ComboBox
    Friend WithEvents BtnMarkerColor3 As Button
    Friend WithEvents CbxMarkerPattern3 As ComboBox
    Friend WithEvents CbxMarkerStyle4 As ComboBox
    Friend WithEvents BtnMarkerColor4 As Button
    Friend WithEvents CbxMarkerPattern4 As ComboBox
    Friend WithEvents LblMarker As Label
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents ImageListLinePattern As ImageList
    Friend WithEvents ImageListLineStyle As ImageList
    Friend WithEvents ImageListMarkerPatterns As ImageList
    Friend WithEvents ImageListMarkerStyles As ImageList
    Friend WithEvents BtnMarkerColor2 As Button
    Friend WithEvents CbxMarkerPattern2 As ComboBox
    Friend WithEvents CbxMarkerStyle1 As ComboBox
    Friend WithEvents BtnMarkerColor1 As Button
    Friend WithEvents CbxMarkerPattern1 As ComboBox
    Friend WithEvents CbxLineStyle1 As ComboBox
    Friend WithEvents CbxLinePattern1 As ComboBox
    Friend WithEvents LblNegative As Label
    Friend WithEvents LblPositive As Label
    Friend WithEvents BtnFillNegative As Button
    Friend WithEvents BtnFillPositive As Button
    Friend WithEvents PbScenario3 As PictureBox
    Friend WithEvents PbScenario2 As PictureBox
    Friend WithEvents PbScenario1 As PictureBox
    Friend WithEvents PbScenario4 As PictureBox
    Friend WithEvents LblAxis As Label
    Friend WithEvents UpDownAxis1 As NumericUpDown
    Friend WithEvents CbxAxisLineStyle1 As ComboBox
    Friend WithEvents BtnAxisColor1 As Button
    Friend WithEvents CbxAxisLinePattern1 As ComboBox
    Friend WithEvents UpDownAxis2 As NumericUpDown
End Class
