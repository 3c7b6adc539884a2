Partial Class FrmChtCreatorStepWIZ
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnLineAdd52 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd53 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel51 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel52 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel53 As System.Windows.Forms.Button
    Friend WithEvents PanelStep21_6 As System.Windows.Forms.Panel
    Friend WithEvents CheckMarkers61 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckMarkers64 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckMarkers63 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckMarkers62 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxFormatMarkers62 As System.Windows.Forms.ComboBox
    Friend WithEvents CbxFormatMarkers64 As System.Windows.Forms.ComboBox
    Friend WithEvents CbxFormatMarkers63 As System.Windows.Forms.ComboBox
    Friend WithEvents CbxFormatMarkers61 As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents CheckLine61 As System.Windows.Forms.CheckBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents CbxFormatLine61 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckLine64 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckLine63 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxFormatLine62 As System.Windows.Forms.ComboBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents CheckLine62 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxFormatLine63 As System.Windows.Forms.ComboBox
    Friend WithEvents CbxFormatLine64 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtLine61 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLine62 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLine63 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineAdd64 As System.Windows.Forms.Button
    Friend WithEvents TxtLine64 As System.Windows.Forms.TextBox
    Friend WithEvents BtnLineCancel64 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd61 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd62 As System.Windows.Forms.Button
    Friend WithEvents BtnLineAdd63 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel61 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel62 As System.Windows.Forms.Button
    Friend WithEvents BtnLineCancel63 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CheckPivotMarkers6 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxPivotMarkersFormat6 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckPivotMarkers5 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxPivotMarkersFormat5 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckPivotMarkers4 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxPivotMarkersFormat4 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckPivotMarkers3 As System.Windows.Forms.CheckBox
    Friend WithEvents CbxPivotMarkersFormat3 As System.Windows.Forms.ComboBox

End Class
