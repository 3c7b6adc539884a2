Partial Class FrmChtStacked
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelLoading As Panel
    Friend WithEvents ImageListPatternScenarios As ImageList
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents BtnFillColor8 As Button
    Friend WithEvents CbxFillPattern8 As ComboBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents BtnBorderColor8 As Button
    Friend WithEvents CbxBorderPattern8 As ComboBox
    Friend WithEvents CbxBorderStyle8 As ComboBox
    Friend WithEvents UpDownBorderWeight8 As NumericUpDown
    Friend WithEvents CheckOutline8 As CheckBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents BtnBorderColor1 As Button
    Friend WithEvents UpDownBorderWeight1 As NumericUpDown
    Friend WithEvents BtnBorderColor2 As Button
    Friend WithEvents CbxBorderStyle1 As ComboBox
    Friend WithEvents UpDownBorderWeight2 As NumericUpDown
    Friend WithEvents CbxBorderPattern1 As ComboBox
    Friend WithEvents BtnBorderColor3 As Button
    Friend WithEvents CbxBorderStyle2 As ComboBox
    Friend WithEvents UpDownBorderWeight3 As NumericUpDown
    Friend WithEvents CbxBorderPattern2 As ComboBox
    Friend WithEvents BtnBorderColor4 As Button
    Friend WithEvents CbxBorderStyle3 As ComboBox
    Friend WithEvents UpDownBorderWeight4 As NumericUpDown
    Friend WithEvents CbxBorderPattern3 As ComboBox
    Friend WithEvents CbxBorderStyle4 As ComboBox
    Friend WithEvents CbxBorderPattern4 As ComboBox
    Friend WithEvents BtnBorderColor5 As Button
    Friend WithEvents UpDownBorderWeight5 As NumericUpDown
    Friend WithEvents CbxBorderStyle5 As ComboBox
    Friend WithEvents CbxBorderPattern5 As ComboBox
End Class
