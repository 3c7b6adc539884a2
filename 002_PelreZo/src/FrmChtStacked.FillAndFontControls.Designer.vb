Partial Class FrmChtStacked
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnBorderColor6 As System.Windows.Forms.Button
    Friend WithEvents UpDownBorderWeight6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbxBorderStyle6 As System.Windows.Forms.ComboBox
    Friend WithEvents CbxBorderPattern6 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnBorderColor7 As System.Windows.Forms.Button
    Friend WithEvents UpDownBorderWeight7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbxBorderStyle7 As System.Windows.Forms.ComboBox
    Friend WithEvents CbxBorderPattern7 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnFillColor1 As System.Windows.Forms.Button
    Friend WithEvents CbxFillPattern1 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnFillColor2 As System.Windows.Forms.Button
    Friend WithEvents CbxFillPattern2 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnFillColor3 As System.Windows.Forms.Button
    Friend WithEvents CbxFillPattern3 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnFillColor4 As System.Windows.Forms.Button
    Friend WithEvents CbxFillPattern4 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnFillColor5 As System.Windows.Forms.Button
    Friend WithEvents CbxFillPattern5 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnFillColor6 As System.Windows.Forms.Button
    Friend WithEvents CbxFillPattern6 As System.Windows.Forms.ComboBox
    Friend WithEvents BtnFillColor7 As System.Windows.Forms.Button
    Friend WithEvents CbxFillPattern7 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnFontColor1 As System.Windows.Forms.Button
    Friend WithEvents CheckOutline1 As System.Windows.Forms.CheckBox
    Friend WithEvents BtnFontColor2 As System.Windows.Forms.Button
    Friend WithEvents CheckOutline2 As System.Windows.Forms.CheckBox
    Friend WithEvents BtnFontColor3 As System.Windows.Forms.Button
    Friend WithEvents CheckOutline3 As System.Windows.Forms.CheckBox
    Friend WithEvents BtnFontColor4 As System.Windows.Forms.Button
    Friend WithEvents CheckOutline4 As System.Windows.Forms.CheckBox
    Friend WithEvents BtnFontColor5 As System.Windows.Forms.Button
End Class
