Partial Public Class FrmTableCreatorWIZ

    ' Wizard state that Sub New (FrmTableCreatorWIZ.ConstructorAndLayoutControls.vb) sets and the step, drag and
    ' create routines read; the same fields as in the chart wizards.
    Private draggedIndex As Integer
    Private mouseDownPoint As System.Drawing.Point
    Private ptStart As System.Drawing.Point
    Private ptRest As System.Drawing.Point
    Private ptNextBtnStart As System.Drawing.Point
    Private BtnBackColorDisabled As System.Drawing.Color
    Private BtnBackColorEnabledMain As System.Drawing.Color
    Private BtnBackColorEnabledOver As System.Drawing.Color
    Private BtnBackColorEnabledDown As System.Drawing.Color
    Private LabelFontDisabled As System.Drawing.Font
    Private LabelFontActive As System.Drawing.Font

End Class
