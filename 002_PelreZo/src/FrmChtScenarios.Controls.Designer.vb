Partial Class FrmChtScenarios
    Inherits System.Windows.Forms.Form

    Friend WithEvents ImageListPatternScenarios As System.Windows.Forms.ImageList
    Friend WithEvents PanelLoading As System.Windows.Forms.Panel
    Friend WithEvents UpDownLineScenarios As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbxMarkerStyleScenarios As System.Windows.Forms.ComboBox
    Friend WithEvents UpDownMarkerScenarios As System.Windows.Forms.NumericUpDown
    Friend WithEvents BtnMarkerColorScenarios As System.Windows.Forms.Button
    Friend WithEvents CbxMarkerPatternScenarios As System.Windows.Forms.ComboBox
    Friend WithEvents CbxLineStyleScenarios As System.Windows.Forms.ComboBox
    Friend WithEvents CbxLinePatternScenarios As System.Windows.Forms.ComboBox
    Friend WithEvents LblMarkerScenarios As System.Windows.Forms.Label
    Friend WithEvents ImageListLineStyleScenarios As System.Windows.Forms.ImageList
    Friend WithEvents PbChartLineScenarios As System.Windows.Forms.PictureBox
    Friend WithEvents PbChartColumnScenarios As System.Windows.Forms.PictureBox
    Friend WithEvents ImageListLinePatternScenarios As System.Windows.Forms.ImageList
    Friend WithEvents BtnLineColorScenarios As System.Windows.Forms.Button
    Friend WithEvents LblLineScenarios As System.Windows.Forms.Label
    Friend WithEvents ImageListMarkerStyleScenarios As System.Windows.Forms.ImageList
    Friend WithEvents BtnFillColorScenarios As System.Windows.Forms.Button
    Friend WithEvents CbxFillPatternScenarios As System.Windows.Forms.ComboBox
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents LblFillScenarios As System.Windows.Forms.Label
    Friend WithEvents BtnUndo As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents LblTitle As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LblColumns As System.Windows.Forms.GroupBox
    Friend WithEvents LblLines As System.Windows.Forms.GroupBox
    Friend WithEvents CbxScenarios As System.Windows.Forms.ComboBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents LblScenario As System.Windows.Forms.Label
    Friend WithEvents lblBorder As System.Windows.Forms.Label
    Friend WithEvents BtnColumnLineColorScenarios As Button
    Friend WithEvents CbxColumnLinePatternScenarios As ComboBox
    Friend WithEvents CbxColumnLineStyleScenarios As ComboBox
    Friend WithEvents UpDownColumnLineScenarios As NumericUpDown
End Class
