Partial Class FrmChtCreatorVarianceAreaWIZ
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtFront1 As System.Windows.Forms.TextBox
    Friend WithEvents LblChartDataFront As System.Windows.Forms.Label
    Friend WithEvents LblXlabelsFront As System.Windows.Forms.Label
    Friend WithEvents TxtXaxis1 As System.Windows.Forms.TextBox
    Friend WithEvents CbxFront4 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtXaxis4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtFront4 As System.Windows.Forms.TextBox
    Friend WithEvents CbxFront3 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtXaxis3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtFront3 As System.Windows.Forms.TextBox
    Friend WithEvents CbxFront2 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtXaxis2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtFront2 As System.Windows.Forms.TextBox
    Friend WithEvents LblScenariosFront As System.Windows.Forms.Label
    Friend WithEvents CbxFront1 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtDest As System.Windows.Forms.TextBox
    Friend WithEvents CbxBack4 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtBack1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBack4 As System.Windows.Forms.TextBox
    Friend WithEvents CbxBack3 As System.Windows.Forms.ComboBox
    Friend WithEvents CbxBack1 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtBack2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBack3 As System.Windows.Forms.TextBox
    Friend WithEvents CbxBack2 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckFront4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckFront3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckFront2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBack4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBack3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBack2 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnAxisAdd4 As System.Windows.Forms.Button
    Friend WithEvents BtnAxisCancel4 As System.Windows.Forms.Button
    Friend WithEvents BtnAxisAdd3 As System.Windows.Forms.Button
    Friend WithEvents BtnAxisCancel3 As System.Windows.Forms.Button
    Friend WithEvents BtnAxisAdd2 As System.Windows.Forms.Button
    Friend WithEvents BtnAxisCancel2 As System.Windows.Forms.Button
    Friend WithEvents BtnAxisAdd1 As System.Windows.Forms.Button
    Friend WithEvents BtnAxisCancel1 As System.Windows.Forms.Button
    Friend WithEvents BtnFrontAdd4 As System.Windows.Forms.Button
    Friend WithEvents BtnFrontCancel4 As System.Windows.Forms.Button
    Friend WithEvents BtnFrontAdd3 As System.Windows.Forms.Button
    Friend WithEvents BtnFrontCancel3 As System.Windows.Forms.Button
    Friend WithEvents BtnFrontAdd2 As System.Windows.Forms.Button
    Friend WithEvents BtnFrontCancel2 As System.Windows.Forms.Button
    Friend WithEvents BtnBackAdd4 As System.Windows.Forms.Button
    Friend WithEvents BtnBackCancel4 As System.Windows.Forms.Button
    Friend WithEvents BtnBackAdd3 As System.Windows.Forms.Button
    Friend WithEvents BtnBackCancel3 As System.Windows.Forms.Button

End Class
