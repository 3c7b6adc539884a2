Partial Class FrmChtCreatorStackedWiz
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnLayerLabelAdd2 As Button
    Friend WithEvents TxtLayerLabel2 As TextBox
    Friend WithEvents BtnLayerLabelCancel2 As Button
    Friend WithEvents Label25 As Label
    Friend WithEvents CheckLayerLabel3 As CheckBox
    Friend WithEvents TxtLayerLabel3 As TextBox
    Friend WithEvents BtnLayerLabelAdd3 As Button
    Friend WithEvents BtnLayerLabelCancel3 As Button
    Friend WithEvents CheckLayerLabel4 As CheckBox
    Friend WithEvents TxtLayerLabel4 As TextBox
    Friend WithEvents BtnLayerLabelAdd4 As Button
    Friend WithEvents BtnLayerLabelCancel4 As Button
    Friend WithEvents CheckLayerLabel5 As CheckBox
    Friend WithEvents TxtLayerLabel5 As TextBox
    Friend WithEvents BtnLayerLabelAdd5 As Button
    Friend WithEvents BtnLayerLabelCancel5 As Button
    Friend WithEvents CheckLayerLabel6 As CheckBox
    Friend WithEvents TxtLayerLabel6 As TextBox
    Friend WithEvents BtnLayerLabelAdd6 As Button
    Friend WithEvents BtnLayerLabelCancel6 As Button
    Friend WithEvents PanelStep4 As Panel
    Friend WithEvents RadioTopLineMarkerRight As RadioButton
    Friend WithEvents RadioTopLineMarkerLeft As RadioButton
    Friend WithEvents PanelSettingsTopLine As Panel
    Friend WithEvents PanelSettingsLabel As Panel
    Friend WithEvents Label44 As Label
    Friend WithEvents RadioLayerLabelsRight As RadioButton
    Friend WithEvents RadioLayerLabelsLeft As RadioButton
    Friend WithEvents Panel6 As Panel
    Friend WithEvents PanelSettingsTotals As Panel
    Friend WithEvents CheckTotalValues As CheckBox
    Friend WithEvents CheckTopLineMarker As CheckBox
    Friend WithEvents CheckTopLine As CheckBox
    Friend WithEvents LblStep4 As Label
    Friend WithEvents CheckTopLineLabel As CheckBox
    Friend WithEvents PanelTop1 As Panel
    Friend WithEvents PanelTop2 As Panel
End Class
