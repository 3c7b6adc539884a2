Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Microsoft.Office.Core
Imports ObroVik.MSO
Imports ObroVik.XL
Imports Microsoft.Office.Interop.Excel

Partial Public Class AddinModule

	Inherits ADXAddinModule

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart3()
		Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(AddinModule))
        Me.AdxRBtnShiftRight.Caption = "Shift decimal to the right"
        Me.AdxRBtnShiftRight.Enabled = False
        Me.AdxRBtnShiftRight.Glyph = My.Resources.Resources.DecimalShiftRight_16px
        Me.AdxRBtnShiftRight.Id = "adxRibbonButton_c82ec802e9b9459dab7c4f87108bb586"
        Me.AdxRBtnShiftRight.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnShiftRight.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuSepNumberFormats.Caption = "Number formats"
        Me.AdxRMenuSepNumberFormats.Id = "adxRibbonMenuSeparator_691882f0b5494afeb0fb9bcaa32f84bf"
        Me.AdxRMenuSepNumberFormats.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNFormGeneral.Caption = "General cycle"
        Me.AdxRBtnNFormGeneral.Enabled = False
        Me.AdxRBtnNFormGeneral.Glyph = My.Resources.Resources.FormatGeneral_16px
        Me.AdxRBtnNFormGeneral.Id = "adxRibbonButton_70700e28eb984ee5a38300f48fe13a50"
        Me.AdxRBtnNFormGeneral.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNFormGeneral.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNFormCurrency.Caption = "Currency cycle"
        Me.AdxRBtnNFormCurrency.Enabled = False
        Me.AdxRBtnNFormCurrency.Glyph = My.Resources.Resources.FormatCurrency_16px
        Me.AdxRBtnNFormCurrency.Id = "adxRibbonButton_3159cf0463984aa8906bfa798fad09ee"
        Me.AdxRBtnNFormCurrency.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNFormCurrency.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNFormPercentage.Caption = "Percentage cycle"
        Me.AdxRBtnNFormPercentage.Enabled = False
        Me.AdxRBtnNFormPercentage.Glyph = My.Resources.Resources.FormatPercent_16px
        Me.AdxRBtnNFormPercentage.Id = "adxRibbonButton_82af3e0842d64dd29a43d45a5bf08bc8"
        Me.AdxRBtnNFormPercentage.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNFormPercentage.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNFormMultiple.Caption = "Multiple cycle"
        Me.AdxRBtnNFormMultiple.Enabled = False
        Me.AdxRBtnNFormMultiple.Glyph = My.Resources.Resources.FormatMultiple_16px
        Me.AdxRBtnNFormMultiple.Id = "adxRibbonButton_6ede507bbc33474cb6da9bba47d450ca"
        Me.AdxRBtnNFormMultiple.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNFormMultiple.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNFormDate.Caption = "Date cycle"
        Me.AdxRBtnNFormDate.Enabled = False
        Me.AdxRBtnNFormDate.Glyph = My.Resources.Resources.FormatDate_16px
        Me.AdxRBtnNFormDate.Id = "adxRibbonButton_f42e3206e3f84072b58de5e3d57fe9d5"
        Me.AdxRBtnNFormDate.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNFormDate.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNFormRatio.Caption = "Ratio cycle"
        Me.AdxRBtnNFormRatio.Enabled = False
        Me.AdxRBtnNFormRatio.Glyph = My.Resources.Resources.FormatRatio_16px
        Me.AdxRBtnNFormRatio.Id = "adxRibbonButton_61bcd593099a48e19c42ae8ff55bfdaa"
        Me.AdxRBtnNFormRatio.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNFormRatio.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNFormCustom.Caption = "Custom cycle"
        Me.AdxRBtnNFormCustom.Enabled = False
        Me.AdxRBtnNFormCustom.Id = "adxRibbonButton_e37bd78b813d4495a3d24d2cc3c67bdb"
        Me.AdxRBtnNFormCustom.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNFormCustom.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuFootnotes.Caption = "Footnotes"
        Me.AdxRMenuFootnotes.Controls.Add(Me.AdxRBtnFootnotesInsert)
        Me.AdxRMenuFootnotes.Controls.Add(Me.AdxRBtnFootnotesDelete)
        Me.AdxRMenuFootnotes.Controls.Add(Me.AdxRBtnFootnotesShow)
        Me.AdxRMenuFootnotes.Controls.Add(Me.AdxRBtnFootnotesHide)
        Me.AdxRMenuFootnotes.Enabled = False
        Me.AdxRMenuFootnotes.Glyph = My.Resources.Resources.Footnotes_16px
        Me.AdxRMenuFootnotes.Id = "adxRibbonMenu_64b67b01309d45e294bfd2c9204a8235"
        Me.AdxRMenuFootnotes.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuFootnotes.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFootnotesInsert.Caption = "Insert cycle"
        Me.AdxRBtnFootnotesInsert.Enabled = False
        Me.AdxRBtnFootnotesInsert.Glyph = My.Resources.Resources.Footnote_insert_16px
        Me.AdxRBtnFootnotesInsert.Id = "adxRibbonButton_47da241e0a18424698b83b7c1acd5f51"
        Me.AdxRBtnFootnotesInsert.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFootnotesInsert.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFootnotesDelete.Caption = "Delete"
        Me.AdxRBtnFootnotesDelete.Enabled = False
        Me.AdxRBtnFootnotesDelete.Glyph = My.Resources.Resources.Footnote_delete_16px
        Me.AdxRBtnFootnotesDelete.Id = "adxRibbonButton_c68b99f7cbfe4446b5b180ac221f2060"
        Me.AdxRBtnFootnotesDelete.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFootnotesDelete.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFootnotesShow.Caption = "Show"
        Me.AdxRBtnFootnotesShow.Enabled = False
        Me.AdxRBtnFootnotesShow.Glyph = My.Resources.Resources.Footnote_show_16px
        Me.AdxRBtnFootnotesShow.Id = "adxRibbonButton_f32a4d32a7ab406391c1ddae7111e8c0"
        Me.AdxRBtnFootnotesShow.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFootnotesShow.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFootnotesHide.Caption = "Hide"
        Me.AdxRBtnFootnotesHide.Enabled = False
        Me.AdxRBtnFootnotesHide.Glyph = My.Resources.Resources.Footnote_hide_16px
        Me.AdxRBtnFootnotesHide.Id = "adxRibbonButton_3b43513ac40243d29063d5670be93048"
        Me.AdxRBtnFootnotesHide.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFootnotesHide.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRGroupProductivity.Caption = "Productivity"
        Me.AdxRGroupProductivity.Controls.Add(Me.AdxRMenuView)
        Me.AdxRGroupProductivity.Controls.Add(Me.AdxRMenuFastFill)
        Me.AdxRGroupProductivity.Controls.Add(Me.AdxRMenuFormulas)
        Me.AdxRGroupProductivity.Controls.Add(Me.AdxRMenuNotes)
        Me.AdxRGroupProductivity.Controls.Add(Me.AdxRMenuPageSetup)
        Me.AdxRGroupProductivity.Id = "adxRibbonGroup_cafe88ed6488429abd8ff42dfdcfe16c"
        Me.AdxRGroupProductivity.ImageTransparentColor = System.Drawing.Color.Empty
        Me.AdxRGroupProductivity.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuView.Caption = "View"
        Me.AdxRMenuView.Controls.Add(Me.AdxRBtnViewZoomIn)
        Me.AdxRMenuView.Controls.Add(Me.AdxRBtnViewZoomOut)
        Me.AdxRMenuView.Controls.Add(Me.AdxRBtnViewGridlines)
        Me.AdxRMenuView.Controls.Add(Me.AdxRBtnViewMaximizeView)
        Me.AdxRMenuView.Controls.Add(Me.AdxRBtnViewResetView)
        Me.AdxRMenuView.Controls.Add(Me.AdxRBtnViewFreezeCycle)
        Me.AdxRMenuView.Controls.Add(Me.AdxRBtnViewSplitCycle)
        Me.AdxRMenuView.Enabled = False
        Me.AdxRMenuView.Glyph = My.Resources.Resources.View_16px
        Me.AdxRMenuView.Id = "adxRibbonMenu_252b5d970a794fb8a719e375cdd29eba"
        Me.AdxRMenuView.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuView.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnViewZoomIn.Caption = "Zoom In"
        Me.AdxRBtnViewZoomIn.Enabled = False
        Me.AdxRBtnViewZoomIn.Glyph = My.Resources.Resources.Zoom_in_16px
        Me.AdxRBtnViewZoomIn.Id = "adxRibbonButton_89eff3e3abcf40e2b4cacc49f101b95d"
        Me.AdxRBtnViewZoomIn.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnViewZoomIn.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnViewZoomOut.Caption = "Zoom Out"
        Me.AdxRBtnViewZoomOut.Enabled = False
        Me.AdxRBtnViewZoomOut.Glyph = My.Resources.Resources.Zoom_out_16px
        Me.AdxRBtnViewZoomOut.Id = "adxRibbonButton_7e0624595f9c4ef9bc04747721fb478c"
        Me.AdxRBtnViewZoomOut.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnViewZoomOut.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnViewGridlines.Caption = "Gridlines"
        Me.AdxRBtnViewGridlines.Enabled = False
        Me.AdxRBtnViewGridlines.Glyph = My.Resources.Resources.Gridlines_16px
        Me.AdxRBtnViewGridlines.Id = "adxRibbonButton_a57ae9fbc73e4bdb8649a873369be51d"
        Me.AdxRBtnViewGridlines.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnViewGridlines.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnViewMaximizeView.Caption = "Maximize view"
        Me.AdxRBtnViewMaximizeView.Enabled = False
        Me.AdxRBtnViewMaximizeView.Glyph = My.Resources.Resources.Maximize_view_16px
        Me.AdxRBtnViewMaximizeView.Id = "adxRibbonButton_575f01ffe5d44e72b9bba3175e147fbd"
        Me.AdxRBtnViewMaximizeView.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnViewMaximizeView.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnViewResetView.Caption = "Reset view"
        Me.AdxRBtnViewResetView.Enabled = False
        Me.AdxRBtnViewResetView.Glyph = My.Resources.Resources.ResetView
        Me.AdxRBtnViewResetView.Id = "adxRibbonButton_2bd86419abb44ce8bd7f599062726bff"
        Me.AdxRBtnViewResetView.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnViewResetView.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnViewFreezeCycle.Caption = "Freeze/Unfreeze"
        Me.AdxRBtnViewFreezeCycle.Enabled = False
        Me.AdxRBtnViewFreezeCycle.Glyph = My.Resources.Resources.FreezePanes_16px
        Me.AdxRBtnViewFreezeCycle.Id = "adxRibbonButton_3549fce32bf040ffb758282c49bd09ee"
        Me.AdxRBtnViewFreezeCycle.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnViewFreezeCycle.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnViewSplitCycle.Caption = "Split/Unsplit"
        Me.AdxRBtnViewSplitCycle.Enabled = False
        Me.AdxRBtnViewSplitCycle.Glyph = My.Resources.Resources.Split_16px
        Me.AdxRBtnViewSplitCycle.Id = "adxRibbonButton_f231d84f1586404fa58c579a084dabef"
        Me.AdxRBtnViewSplitCycle.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnViewSplitCycle.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuFastFill.Caption = "Fast fill"
        Me.AdxRMenuFastFill.Controls.Add(Me.AdxRBtnFastFillRight)
        Me.AdxRMenuFastFill.Controls.Add(Me.AdxRBtnFastFillDown)
        Me.AdxRMenuFastFill.Enabled = False
        Me.AdxRMenuFastFill.Glyph = My.Resources.Resources.FastFill_16px
        Me.AdxRMenuFastFill.Id = "adxRibbonMenu_30b6ad3dace5428d94a4cf6ae3912444"
        Me.AdxRMenuFastFill.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuFastFill.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFastFillRight.Caption = "Fast fill right"
        Me.AdxRBtnFastFillRight.Enabled = False
        Me.AdxRBtnFastFillRight.Glyph = My.Resources.Resources.FastFillRight_16px
        Me.AdxRBtnFastFillRight.Id = "adxRibbonButton_dc5940b83baa4f3991a2b23269e47f67"
        Me.AdxRBtnFastFillRight.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFastFillRight.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFastFillDown.Caption = "Fast fill down"
        Me.AdxRBtnFastFillDown.Enabled = False
        Me.AdxRBtnFastFillDown.Glyph = My.Resources.Resources.FastFillDown_16px
        Me.AdxRBtnFastFillDown.Id = "adxRibbonButton_1c10442137e4437395202db6d9bf8566"
        Me.AdxRBtnFastFillDown.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFastFillDown.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuFormulas.Caption = "Formulas"
        Me.AdxRMenuFormulas.Controls.Add(Me.AdxRMenuFormulasAudit)
        Me.AdxRMenuFormulas.Controls.Add(Me.AdxRBtnFormulasWrapError)
        Me.AdxRMenuFormulas.Controls.Add(Me.AdxRBtnFormulasAnchor)
        Me.AdxRMenuFormulas.Controls.Add(Me.AdxRBtnFormulasCommentCell)
        Me.AdxRMenuFormulas.Controls.Add(Me.AdxRBtnFormulasCleanCell)
        Me.AdxRMenuFormulas.Controls.Add(Me.AdxRBtnFormulasFlipSign)
        Me.AdxRMenuFormulas.Controls.Add(Me.AdxRBtnFormulasUnapplyNames)
        Me.AdxRMenuFormulas.Enabled = False
        Me.AdxRMenuFormulas.Glyph = My.Resources.Resources.Formula_16px
        Me.AdxRMenuFormulas.Id = "adxRibbonMenu_b7bff0561f4e47a092122c3a7ab3ba46"
        Me.AdxRMenuFormulas.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuFormulas.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuFormulasAudit.Caption = "Audit"
        Me.AdxRMenuFormulasAudit.Controls.Add(Me.AdxRBtnFormulasAuditShowPrecedents)
        Me.AdxRMenuFormulasAudit.Controls.Add(Me.AdxRBtnFormulasAuditShowDependents)
        Me.AdxRMenuFormulasAudit.Controls.Add(Me.AdxRBtnFormulasAuditClearArrows)
        Me.AdxRMenuFormulasAudit.Enabled = False
        Me.AdxRMenuFormulasAudit.Glyph = My.Resources.Resources.FormulasAudit_16px
        Me.AdxRMenuFormulasAudit.Id = "adxRibbonMenu_6bc545fbc0f74cdd91757c80a59ab063"
        Me.AdxRMenuFormulasAudit.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuFormulasAudit.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFormulasAuditShowPrecedents.Caption = "Show all precedents"
        Me.AdxRBtnFormulasAuditShowPrecedents.Enabled = False
        Me.AdxRBtnFormulasAuditShowPrecedents.Glyph = My.Resources.Resources.FormulasPrecedents_16px
        Me.AdxRBtnFormulasAuditShowPrecedents.Id = "adxRibbonButton_ee32637c300d433895bc9e95e4626c12"
        Me.AdxRBtnFormulasAuditShowPrecedents.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFormulasAuditShowPrecedents.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFormulasAuditShowDependents.Caption = "Show all dependents"
        Me.AdxRBtnFormulasAuditShowDependents.Enabled = False
        Me.AdxRBtnFormulasAuditShowDependents.Glyph = My.Resources.Resources.FormulasDependents_16px
        Me.AdxRBtnFormulasAuditShowDependents.Id = "adxRibbonButton_d37c936ced564c97bcba9e0338833254"
        Me.AdxRBtnFormulasAuditShowDependents.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFormulasAuditShowDependents.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFormulasAuditClearArrows.Caption = "Clear arrows"
        Me.AdxRBtnFormulasAuditClearArrows.Enabled = False
        Me.AdxRBtnFormulasAuditClearArrows.Glyph = My.Resources.Resources.FormulasClearArrows_16px
        Me.AdxRBtnFormulasAuditClearArrows.Id = "adxRibbonButton_40c028ddab6d4e55a085988f9c8b292d"
        Me.AdxRBtnFormulasAuditClearArrows.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFormulasAuditClearArrows.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFormulasWrapError.Caption = "If error wrap"
        Me.AdxRBtnFormulasWrapError.Enabled = False
        Me.AdxRBtnFormulasWrapError.Glyph = My.Resources.Resources.FormulasIfError_16px
        Me.AdxRBtnFormulasWrapError.Id = "adxRibbonButton_e28ccc9c9c604ffdb1642d66d3be4ed1"
        Me.AdxRBtnFormulasWrapError.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFormulasWrapError.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFormulasAnchor.Caption = "Anchor formulas"
        Me.AdxRBtnFormulasAnchor.Enabled = False
        Me.AdxRBtnFormulasAnchor.Glyph = My.Resources.Resources.FormulasAnchor_16px
        Me.AdxRBtnFormulasAnchor.Id = "adxRibbonButton_7988dcc96eaf4d6099c5e6a57983d6e3"
        Me.AdxRBtnFormulasAnchor.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFormulasAnchor.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFormulasCommentCell.Caption = "Comment out"
        Me.AdxRBtnFormulasCommentCell.Enabled = False
        Me.AdxRBtnFormulasCommentCell.Glyph = My.Resources.Resources.FormulasCommentOut_16px
        Me.AdxRBtnFormulasCommentCell.Id = "adxRibbonButton_a8dad2f5e7e44341ba0d4b26b15f2985"
        Me.AdxRBtnFormulasCommentCell.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFormulasCommentCell.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFormulasCleanCell.Caption = "Remove unnecessary spaces"
        Me.AdxRBtnFormulasCleanCell.Enabled = False
        Me.AdxRBtnFormulasCleanCell.Glyph = My.Resources.Resources.FormulasRemoveSpaces_16px
        Me.AdxRBtnFormulasCleanCell.Id = "adxRibbonButton_9c60666cf4f54b19bcfaf18c092dbd2b"
        Me.AdxRBtnFormulasCleanCell.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFormulasCleanCell.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFormulasFlipSign.Caption = "Flip sign"
        Me.AdxRBtnFormulasFlipSign.Enabled = False
        Me.AdxRBtnFormulasFlipSign.Glyph = My.Resources.Resources.FormulasFlipSign_16px
        Me.AdxRBtnFormulasFlipSign.Id = "adxRibbonButton_b513efcd920e4aa397156833e60cb688"
        Me.AdxRBtnFormulasFlipSign.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFormulasFlipSign.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnFormulasUnapplyNames.Caption = "Replace named ranges"
        Me.AdxRBtnFormulasUnapplyNames.Enabled = False
        Me.AdxRBtnFormulasUnapplyNames.Glyph = My.Resources.Resources.FormulasNamedRange_16px
        Me.AdxRBtnFormulasUnapplyNames.Id = "adxRibbonButton_a7aa946c684a4a8ba767b89b85c5e304"
        Me.AdxRBtnFormulasUnapplyNames.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFormulasUnapplyNames.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuNotes.Caption = "Notes"
        Me.AdxRMenuNotes.Controls.Add(Me.AdxRBtnNotesAdd)
        Me.AdxRMenuNotes.Controls.Add(Me.AdxRBtnNotesApplyFormatting)
        Me.AdxRMenuNotes.Controls.Add(Me.AdxRBtnNotesDelete)
        Me.AdxRMenuNotes.Controls.Add(Me.AdxRBtnNotesDeleteEmpty)
        Me.AdxRMenuNotes.Controls.Add(Me.AdxRMenuNotesVisibility)
        Me.AdxRMenuNotes.Enabled = False
        Me.AdxRMenuNotes.Glyph = My.Resources.Resources.Comment_16px
        Me.AdxRMenuNotes.Id = "adxRibbonMenu_48284d2cfd584293bfc6642c0a1e8e24"
        Me.AdxRMenuNotes.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuNotes.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNotesAdd.Caption = "Add note"
        Me.AdxRBtnNotesAdd.Enabled = False
        Me.AdxRBtnNotesAdd.Glyph = My.Resources.Resources.Comment_add_16px
        Me.AdxRBtnNotesAdd.Id = "adxRibbonButton_d1759e6f4d2a4ee08512fd1691488c6b"
        Me.AdxRBtnNotesAdd.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNotesAdd.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNotesApplyFormatting.Caption = "Format notes"
        Me.AdxRBtnNotesApplyFormatting.Enabled = False
        Me.AdxRBtnNotesApplyFormatting.Glyph = My.Resources.Resources.Comment_format_16px
        Me.AdxRBtnNotesApplyFormatting.Id = "adxRibbonButton_a4c37745cd314058b953eee9f552ed44"
        Me.AdxRBtnNotesApplyFormatting.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNotesApplyFormatting.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNotesDelete.Caption = "Delete notes"
        Me.AdxRBtnNotesDelete.Enabled = False
        Me.AdxRBtnNotesDelete.Glyph = My.Resources.Resources.Comment_delete_16px
        Me.AdxRBtnNotesDelete.Id = "adxRibbonButton_92036bd158f74fbcbcec154234130f1d"
        Me.AdxRBtnNotesDelete.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNotesDelete.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNotesDeleteEmpty.Caption = "Delete empty notes"
        Me.AdxRBtnNotesDeleteEmpty.Enabled = False
        Me.AdxRBtnNotesDeleteEmpty.Glyph = My.Resources.Resources.Comment_delete_empty_16px
        Me.AdxRBtnNotesDeleteEmpty.Id = "adxRibbonButton_959f89e92b5346f09774886e290a8a83"
        Me.AdxRBtnNotesDeleteEmpty.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNotesDeleteEmpty.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuNotesVisibility.Caption = "Visibility"
        Me.AdxRMenuNotesVisibility.Controls.Add(Me.AdxRBtnNotesVisibilityShowAll)
        Me.AdxRMenuNotesVisibility.Controls.Add(Me.AdxRBtnNotesVisibilityShowSel)
        Me.AdxRMenuNotesVisibility.Controls.Add(Me.AdxRBtnNotesVisibilityHideAll)
        Me.AdxRMenuNotesVisibility.Controls.Add(Me.AdxRBtnNotesVisibilityHideSel)
        Me.AdxRMenuNotesVisibility.Enabled = False
        Me.AdxRMenuNotesVisibility.Glyph = My.Resources.Resources.comment_visibility_16px
        Me.AdxRMenuNotesVisibility.Id = "adxRibbonMenu_373a080d7be049bcb2bc0eff5bfa2f2b"
        Me.AdxRMenuNotesVisibility.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuNotesVisibility.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNotesVisibilityShowAll.Caption = "Show notes on all sheets"
        Me.AdxRBtnNotesVisibilityShowAll.Enabled = False
        Me.AdxRBtnNotesVisibilityShowAll.Id = "adxRibbonButton_163ff622b1514a6b86fb4a6fb64605f6"
        Me.AdxRBtnNotesVisibilityShowAll.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNotesVisibilityShowAll.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNotesVisibilityShowSel.Caption = "Show notes on selected sheets"
        Me.AdxRBtnNotesVisibilityShowSel.Enabled = False
        Me.AdxRBtnNotesVisibilityShowSel.Id = "adxRibbonButton_4753e326dc8f4e2a9e633b4999ce5411"
        Me.AdxRBtnNotesVisibilityShowSel.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNotesVisibilityShowSel.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNotesVisibilityHideAll.Caption = "Hide notes on all sheets"
        Me.AdxRBtnNotesVisibilityHideAll.Enabled = False
        Me.AdxRBtnNotesVisibilityHideAll.Id = "adxRibbonButton_1380c9728c864dfe94b84633eaddfdc3"
        Me.AdxRBtnNotesVisibilityHideAll.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNotesVisibilityHideAll.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnNotesVisibilityHideSel.Caption = "Hide notes on selected sheets"
        Me.AdxRBtnNotesVisibilityHideSel.Enabled = False
        Me.AdxRBtnNotesVisibilityHideSel.Id = "adxRibbonButton_3ac67b6e30e743e59564d51e718b4f44"
        Me.AdxRBtnNotesVisibilityHideSel.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnNotesVisibilityHideSel.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuPageSetup.Caption = "Printing"
        Me.AdxRMenuPageSetup.Controls.Add(Me.AdxRBtnPageSetupPrintAreaActive)
        Me.AdxRMenuPageSetup.Controls.Add(Me.AdxRBtnPageSetupPrintAreaAll)
        Me.AdxRMenuPageSetup.Controls.Add(Me.AdxRBtnPageSetupPrintAreaDelete)
        Me.AdxRMenuPageSetup.Controls.Add(Me.AdxRBtnPageSetupPageBreaksCycle)
        Me.AdxRMenuPageSetup.Enabled = False
        Me.AdxRMenuPageSetup.Glyph = My.Resources.Resources.Document_16px
        Me.AdxRMenuPageSetup.Id = "adxRibbonMenu_bccb11b02ab0461d80a81b7a066778b8"
        Me.AdxRMenuPageSetup.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuPageSetup.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnPageSetupPrintAreaActive.Caption = "Set print area (active sheet)"
        Me.AdxRBtnPageSetupPrintAreaActive.Enabled = False
        Me.AdxRBtnPageSetupPrintAreaActive.Glyph = My.Resources.Resources.Print_area_active_16px
        Me.AdxRBtnPageSetupPrintAreaActive.Id = "adxRibbonButton_0e2661e39f0f49f88e736f80528ec49a"
        Me.AdxRBtnPageSetupPrintAreaActive.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnPageSetupPrintAreaActive.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnPageSetupPrintAreaAll.Caption = "Set print area (selected sheets)"
        Me.AdxRBtnPageSetupPrintAreaAll.Enabled = False
        Me.AdxRBtnPageSetupPrintAreaAll.Glyph = My.Resources.Resources.Print_area_all_16px
        Me.AdxRBtnPageSetupPrintAreaAll.Id = "adxRibbonButton_2e50dcdaa07b479887d867a723a032b8"
        Me.AdxRBtnPageSetupPrintAreaAll.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnPageSetupPrintAreaAll.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnPageSetupPrintAreaDelete.Caption = "Remove print area"
        Me.AdxRBtnPageSetupPrintAreaDelete.Enabled = False
        Me.AdxRBtnPageSetupPrintAreaDelete.Glyph = My.Resources.Resources.Printarea_remove_16px
        Me.AdxRBtnPageSetupPrintAreaDelete.Id = "adxRibbonButton_1f3de2372fed4478a09d2bb6f7fa7456"
        Me.AdxRBtnPageSetupPrintAreaDelete.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnPageSetupPrintAreaDelete.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnPageSetupPageBreaksCycle.Caption = "Show/Hide page breaks"
        Me.AdxRBtnPageSetupPageBreaksCycle.Enabled = False
        Me.AdxRBtnPageSetupPageBreaksCycle.Glyph = My.Resources.Resources.Pagebreaks_16px
        Me.AdxRBtnPageSetupPageBreaksCycle.Id = "adxRibbonButton_9dc6812c6d9947009ada39f07e4e0297"
        Me.AdxRBtnPageSetupPageBreaksCycle.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnPageSetupPageBreaksCycle.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRGroupCharts.Caption = "Charts"
        Me.AdxRGroupCharts.Controls.Add(Me.AdxRMenuChartsTimeline)
        Me.AdxRGroupCharts.Controls.Add(Me.AdxRMenuChartsStructure)
        Me.AdxRGroupCharts.Controls.Add(Me.AdxRMenuScale)
        Me.AdxRGroupCharts.Controls.Add(Me.AdxRMenuSize)
        Me.AdxRGroupCharts.Controls.Add(Me.AdxRMenuSelectCharts)
        Me.AdxRGroupCharts.Controls.Add(Me.AdxRBtnChangeSource)
        Me.AdxRGroupCharts.Controls.Add(Me.AdxRBtnFormat)
        Me.AdxRGroupCharts.Controls.Add(Me.AdxRBtnLabels)
        Me.AdxRGroupCharts.Controls.Add(Me.AdxRMenuVarLine)
        Me.AdxRGroupCharts.Id = "adxRibbonGroup_4adb6f36f10849c1bf982f2de682cf2d"
        Me.AdxRGroupCharts.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRGroupCharts.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuChartsTimeline.Caption = "Timeline"
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRMenuSepChartsTimelineStandard)
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRBtnChartsTimelineColumn)
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRBtnChartsTimelineLine)
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRBtnChartsTimelineStep)
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRBtnChartsTimelineWaterfall)
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRMenuSepChartsTimelineVariance)
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRBtnChartsTimelineVarAbs)
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRBtnChartsTimelineVarRel)
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRBtnChartsTimelineVarWat)
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRBtnChartsTimelineVarAreaZero)
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRBtnChartsTimelineVarAreaNonZero)
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRMenuSepChartsTimelineOthers)
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRBtnChartsTimelineFootball)
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRBtnChartsTimelineStacked)
        Me.AdxRMenuChartsTimeline.Controls.Add(Me.AdxRBtnChartsTimelineStacked100)
        Me.AdxRMenuChartsTimeline.Enabled = False
        Me.AdxRMenuChartsTimeline.Glyph = My.Resources.Resources.Column
        Me.AdxRMenuChartsTimeline.Id = "adxRibbonMenu_432cf1d920764d93b009f65a400cf172"
        Me.AdxRMenuChartsTimeline.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuChartsTimeline.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.Large
        Me.AdxRMenuChartsTimeline.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuChartsTimeline.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRMenuSepChartsTimelineStandard.Caption = "Standard charts"
        Me.AdxRMenuSepChartsTimelineStandard.Id = "adxRibbonMenuSeparator_f0abe5a6f2a44f45a66c25192304dd7f"
        Me.AdxRMenuSepChartsTimelineStandard.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineColumn.Caption = "Column"
        Me.AdxRBtnChartsTimelineColumn.Enabled = False
        Me.AdxRBtnChartsTimelineColumn.Glyph = My.Resources.Resources.Column
        Me.AdxRBtnChartsTimelineColumn.Id = "adxRibbonButton_6ac4b087ec5e40e7a02b68645cad74ff"
        Me.AdxRBtnChartsTimelineColumn.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsTimelineColumn.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineColumn.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsTimelineLine.Caption = "Line"
        Me.AdxRBtnChartsTimelineLine.Enabled = False
        Me.AdxRBtnChartsTimelineLine.Glyph = My.Resources.Resources.Line
        Me.AdxRBtnChartsTimelineLine.Id = "adxRibbonButton_703b37b68f9b4dc4ae158f30ff31ac5e"
        Me.AdxRBtnChartsTimelineLine.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsTimelineLine.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineLine.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsTimelineStep.Caption = "Step"
        Me.AdxRBtnChartsTimelineStep.Enabled = False
        Me.AdxRBtnChartsTimelineStep.Glyph = resources.GetObject("AdxRBtnChartsTimelineStep.Glyph")
        Me.AdxRBtnChartsTimelineStep.Id = "adxRibbonButton_2420d125855c487ebdd1d75f6657037c"
        Me.AdxRBtnChartsTimelineStep.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsTimelineStep.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineStep.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsTimelineWaterfall.Caption = "Waterfall"
        Me.AdxRBtnChartsTimelineWaterfall.Enabled = False
        Me.AdxRBtnChartsTimelineWaterfall.Glyph = My.Resources.Resources.Waterfall_horizontal
        Me.AdxRBtnChartsTimelineWaterfall.Id = "adxRibbonButton_206bedc074ae45508a2581a0fba1b429"
        Me.AdxRBtnChartsTimelineWaterfall.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsTimelineWaterfall.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineWaterfall.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRMenuSepChartsTimelineVariance.Caption = "Variance charts"
        Me.AdxRMenuSepChartsTimelineVariance.Id = "adxRibbonMenuSeparator_f00b5effdd714f9188a4999ccdd13970"
        Me.AdxRMenuSepChartsTimelineVariance.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineVarAbs.Caption = "Absolute"
        Me.AdxRBtnChartsTimelineVarAbs.Enabled = False
        Me.AdxRBtnChartsTimelineVarAbs.Glyph = My.Resources.Resources.Var_hor_abs
        Me.AdxRBtnChartsTimelineVarAbs.Id = "adxRibbonButton_8da9308204e94e4ebec0bf7023e3c5c2"
        Me.AdxRBtnChartsTimelineVarAbs.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsTimelineVarAbs.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineVarAbs.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsTimelineVarRel.Caption = "Relative"
        Me.AdxRBtnChartsTimelineVarRel.Enabled = False
        Me.AdxRBtnChartsTimelineVarRel.Glyph = My.Resources.Resources.Var_hor_rel
        Me.AdxRBtnChartsTimelineVarRel.Id = "adxRibbonButton_bbe2a08f93f04b77b6b2e171e697a2cd"
        Me.AdxRBtnChartsTimelineVarRel.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsTimelineVarRel.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineVarRel.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsTimelineVarWat.Caption = "Waterfall"
        Me.AdxRBtnChartsTimelineVarWat.Enabled = False
        Me.AdxRBtnChartsTimelineVarWat.Glyph = My.Resources.Resources.Waterfall_var_hor
        Me.AdxRBtnChartsTimelineVarWat.Id = "adxRibbonButton_53fdd70b67bc43e0b35c3b6ae48d2aa7"
        Me.AdxRBtnChartsTimelineVarWat.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsTimelineVarWat.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineVarWat.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsTimelineVarAreaZero.Caption = "Area (zero based)"
        Me.AdxRBtnChartsTimelineVarAreaZero.Enabled = False
        Me.AdxRBtnChartsTimelineVarAreaZero.Glyph = My.Resources.Resources.var_area
        Me.AdxRBtnChartsTimelineVarAreaZero.Id = "adxRibbonButton_13498e62e89f41ea805807c03905555b"
        Me.AdxRBtnChartsTimelineVarAreaZero.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsTimelineVarAreaZero.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineVarAreaZero.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsTimelineVarAreaNonZero.Caption = "Area (standard)"
        Me.AdxRBtnChartsTimelineVarAreaNonZero.Enabled = False
        Me.AdxRBtnChartsTimelineVarAreaNonZero.Glyph = My.Resources.Resources.var_area_nonzero
        Me.AdxRBtnChartsTimelineVarAreaNonZero.Id = "adxRibbonButton_1a70c7a3fa9c40d1b577b0585fc0aa66"
        Me.AdxRBtnChartsTimelineVarAreaNonZero.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsTimelineVarAreaNonZero.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineVarAreaNonZero.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRMenuSepChartsTimelineOthers.Caption = "Other charts"
        Me.AdxRMenuSepChartsTimelineOthers.Id = "adxRibbonMenuSeparator_ed50d7af9f834be699594eba519a75e8"
        Me.AdxRMenuSepChartsTimelineOthers.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineFootball.Caption = "Football field"
        Me.AdxRBtnChartsTimelineFootball.Enabled = False
        Me.AdxRBtnChartsTimelineFootball.Glyph = My.Resources.Resources.football_hor
        Me.AdxRBtnChartsTimelineFootball.Id = "adxRibbonButton_f0a552618e8248b89c02062b93c65c1e"
        Me.AdxRBtnChartsTimelineFootball.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsTimelineFootball.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineFootball.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsTimelineStacked.Caption = "Stacked"
        Me.AdxRBtnChartsTimelineStacked.Enabled = False
        Me.AdxRBtnChartsTimelineStacked.Glyph = My.Resources.Resources.Stacked_columnNew
        Me.AdxRBtnChartsTimelineStacked.Id = "adxRibbonButton_029ad30163424d72898e2bddee270e75"
        Me.AdxRBtnChartsTimelineStacked.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsTimelineStacked.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineStacked.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsTimelineStacked100.Caption = "Stacked 100"
        Me.AdxRBtnChartsTimelineStacked100.Enabled = False
        Me.AdxRBtnChartsTimelineStacked100.Glyph = My.Resources.Resources.Stacked_column100
        Me.AdxRBtnChartsTimelineStacked100.Id = "adxRibbonButton_0bf51edfaef3448ab91778c3e7b74089"
        Me.AdxRBtnChartsTimelineStacked100.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsTimelineStacked100.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsTimelineStacked100.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRMenuChartsStructure.Caption = "Structure"
        Me.AdxRMenuChartsStructure.Controls.Add(Me.AdxRMenuSepChartsStructureStandard)
        Me.AdxRMenuChartsStructure.Controls.Add(Me.AdxRBtnChartsStructureBar)
        Me.AdxRMenuChartsStructure.Controls.Add(Me.AdxRBtnChartsStructureWaterfall)
        Me.AdxRMenuChartsStructure.Controls.Add(Me.AdxRMenuSepChartsStructureVariance)
        Me.AdxRMenuChartsStructure.Controls.Add(Me.AdxRBtnChartsStructureVarAbs)
        Me.AdxRMenuChartsStructure.Controls.Add(Me.AdxRBtnChartsStructureVarRel)
        Me.AdxRMenuChartsStructure.Controls.Add(Me.AdxRBtnChartsStructureVarWat)
        Me.AdxRMenuChartsStructure.Controls.Add(Me.AdxRMenuSepChartsStructureOthers)
        Me.AdxRMenuChartsStructure.Controls.Add(Me.AdxRBtnChartsStructureFootball)
        Me.AdxRMenuChartsStructure.Controls.Add(Me.AdxRBtnChartsStructureTornado)
        Me.AdxRMenuChartsStructure.Controls.Add(Me.AdxRBtnChartsStructureStacked)
        Me.AdxRMenuChartsStructure.Controls.Add(Me.AdxRBtnChartsStructureStacked100)
        Me.AdxRMenuChartsStructure.Enabled = False
        Me.AdxRMenuChartsStructure.Glyph = My.Resources.Resources.Bar
        Me.AdxRMenuChartsStructure.Id = "adxRibbonMenu_eb8b4ac76fb04278b8d1f5e927813d4e"
        Me.AdxRMenuChartsStructure.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuChartsStructure.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.Large
        Me.AdxRMenuChartsStructure.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuChartsStructure.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRMenuSepChartsStructureStandard.Caption = "Standard charts"
        Me.AdxRMenuSepChartsStructureStandard.Id = "adxRibbonMenuSeparator_3a5a968e962b4addbce8923153961016"
        Me.AdxRMenuSepChartsStructureStandard.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsStructureBar.Caption = "Bar"
        Me.AdxRBtnChartsStructureBar.Enabled = False
        Me.AdxRBtnChartsStructureBar.Glyph = My.Resources.Resources.Bar
        Me.AdxRBtnChartsStructureBar.Id = "adxRibbonButton_1d992c70a36641f4b675d74580a06ca1"
        Me.AdxRBtnChartsStructureBar.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsStructureBar.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsStructureBar.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsStructureWaterfall.Caption = "Waterfall"
        Me.AdxRBtnChartsStructureWaterfall.Enabled = False
        Me.AdxRBtnChartsStructureWaterfall.Glyph = My.Resources.Resources.Waterfall_vertical
        Me.AdxRBtnChartsStructureWaterfall.Id = "adxRibbonButton_75031a8fbb10459e933252841d8bbeb5"
        Me.AdxRBtnChartsStructureWaterfall.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsStructureWaterfall.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsStructureWaterfall.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRMenuSepChartsStructureVariance.Caption = "Variance charts"
        Me.AdxRMenuSepChartsStructureVariance.Id = "adxRibbonMenuSeparator_8773715278ed4d0da2cec9dd4f7472f0"
        Me.AdxRMenuSepChartsStructureVariance.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsStructureVarAbs.Caption = "Absolute"
        Me.AdxRBtnChartsStructureVarAbs.Enabled = False
        Me.AdxRBtnChartsStructureVarAbs.Glyph = My.Resources.Resources.Var_ver_abs
        Me.AdxRBtnChartsStructureVarAbs.Id = "adxRibbonButton_ee8fbf7f1b7e49d8bb64d57bd3789423"
        Me.AdxRBtnChartsStructureVarAbs.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsStructureVarAbs.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsStructureVarAbs.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsStructureVarRel.Caption = "Relative"
        Me.AdxRBtnChartsStructureVarRel.Enabled = False
        Me.AdxRBtnChartsStructureVarRel.Glyph = My.Resources.Resources.Var_ver_rel
        Me.AdxRBtnChartsStructureVarRel.Id = "adxRibbonButton_8c4f00431cf34c72a89191f263bc2223"
        Me.AdxRBtnChartsStructureVarRel.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsStructureVarRel.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsStructureVarRel.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsStructureVarWat.Caption = "Waterfall"
        Me.AdxRBtnChartsStructureVarWat.Enabled = False
        Me.AdxRBtnChartsStructureVarWat.Glyph = My.Resources.Resources.Waterfall_var_rel
        Me.AdxRBtnChartsStructureVarWat.Id = "adxRibbonButton_5c85dd638b3948eb89fd7ab618153db7"
        Me.AdxRBtnChartsStructureVarWat.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsStructureVarWat.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsStructureVarWat.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRMenuSepChartsStructureOthers.Caption = "Other charts"
        Me.AdxRMenuSepChartsStructureOthers.Id = "adxRibbonMenuSeparator_d263a72c752c4b25899756450db9ae9a"
        Me.AdxRMenuSepChartsStructureOthers.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsStructureFootball.Caption = "Football field"
        Me.AdxRBtnChartsStructureFootball.Enabled = False
        Me.AdxRBtnChartsStructureFootball.Glyph = My.Resources.Resources.football_rel
        Me.AdxRBtnChartsStructureFootball.Id = "adxRibbonButton_dfbef6121bc248518281fd813de12303"
        Me.AdxRBtnChartsStructureFootball.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsStructureFootball.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsStructureFootball.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsStructureTornado.Caption = "Tornado"
        Me.AdxRBtnChartsStructureTornado.Enabled = False
        Me.AdxRBtnChartsStructureTornado.Glyph = My.Resources.Resources.tornado
        Me.AdxRBtnChartsStructureTornado.Id = "adxRibbonButton_61e81d8dc90f4f97972000b4d7641e9e"
        Me.AdxRBtnChartsStructureTornado.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsStructureTornado.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsStructureTornado.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsStructureStacked.Caption = "Stacked"
        Me.AdxRBtnChartsStructureStacked.Enabled = False
        Me.AdxRBtnChartsStructureStacked.Glyph = My.Resources.Resources.Stackec_bar
        Me.AdxRBtnChartsStructureStacked.Id = "adxRibbonButton_bd2fb2b7c74d45ae8e663ad29d0b0cda"
        Me.AdxRBtnChartsStructureStacked.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsStructureStacked.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsStructureStacked.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnChartsStructureStacked100.Caption = "Stacked 100"
        Me.AdxRBtnChartsStructureStacked100.Enabled = False
        Me.AdxRBtnChartsStructureStacked100.Glyph = My.Resources.Resources.Stacked_bar100
        Me.AdxRBtnChartsStructureStacked100.Id = "adxRibbonButton_d6fab6710c6e43d28cfd6f4b4b70fadd"
        Me.AdxRBtnChartsStructureStacked100.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnChartsStructureStacked100.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnChartsStructureStacked100.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRMenuScale.Caption = "Scale"
        Me.AdxRMenuScale.Controls.Add(Me.AdxRBtnScaleChange)
        Me.AdxRMenuScale.Controls.Add(Me.AdxRBtnScaleReset)
        Me.AdxRMenuScale.Controls.Add(Me.AdxRBtnScaleUnify)
        Me.AdxRMenuScale.Controls.Add(Me.AdxRMenuScaleGroupMain)
        Me.AdxRMenuScale.Enabled = False
        Me.AdxRMenuScale.Glyph = My.Resources.Resources.ScaleChange_32px
        Me.AdxRMenuScale.Id = "adxRibbonMenu_0393139000894563bf321b0fb9f9d540"
        Me.AdxRMenuScale.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuScale.ItemSize = ObroVik.MSO.ADXRibbonXItemSize.Large
        Me.AdxRMenuScale.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuScale.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnScaleChange.Caption = "Change"
        Me.AdxRBtnScaleChange.Enabled = False
        Me.AdxRBtnScaleChange.Glyph = My.Resources.Resources.ScaleChangPluse_32px
        Me.AdxRBtnScaleChange.Id = "adxRibbonButton_5bf8b26755a74670b0767f577de3adff"
        Me.AdxRBtnScaleChange.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnScaleChange.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnScaleChange.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnScaleReset.Caption = "Reset"
        Me.AdxRBtnScaleReset.Enabled = False
        Me.AdxRBtnScaleReset.Glyph = My.Resources.Resources.ScaleReset_32px
        Me.AdxRBtnScaleReset.Id = "adxRibbonButton_cbf9969d5cb44a64b5f7f0421a2d6a6e"
        Me.AdxRBtnScaleReset.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnScaleReset.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnScaleReset.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRBtnScaleUnify.Caption = "Unify"
        Me.AdxRBtnScaleUnify.Enabled = False
        Me.AdxRBtnScaleUnify.Glyph = My.Resources.Resources.ScaleUnify_32px
        Me.AdxRBtnScaleUnify.Id = "adxRibbonButton_6415c559dcd74997a3ac254f0029e5e4"
        Me.AdxRBtnScaleUnify.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnScaleUnify.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRBtnScaleUnify.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRMenuScaleGroupMain.Caption = "Scale groups"
        Me.AdxRMenuScaleGroupMain.Controls.Add(Me.AdxRMenuScaleGroup)
        Me.AdxRMenuScaleGroupMain.Controls.Add(Me.AdxRBtnRemoveScaleGroup)
        Me.AdxRMenuScaleGroupMain.Controls.Add(Me.AdxRBtnScaleGroups)
        Me.AdxRMenuScaleGroupMain.Enabled = False
        Me.AdxRMenuScaleGroupMain.Glyph = My.Resources.Resources.ScaleGroup
        Me.AdxRMenuScaleGroupMain.Id = "adxRibbonMenu_c9ed6b0eaabc4ad7ab4e3534280a8636"
        Me.AdxRMenuScaleGroupMain.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuScaleGroupMain.Ribbons = CType(524288, ObroVik.MSO.ADXRibbons)
        Me.AdxRMenuScaleGroupMain.Size = ObroVik.MSO.ADXRibbonXControlSize.Large
        Me.AdxRMenuScaleGroup.Caption = "Set scale group"
        Me.AdxRMenuScaleGroup.Controls.Add(Me.AdxRMenuScaleGroup1)
        Me.AdxRMenuScaleGroup.Controls.Add(Me.AdxRMenuScaleGroup2)
        Me.AdxRMenuScaleGroup.Controls.Add(Me.AdxRMenuScaleGroup3)
        Me.AdxRMenuScaleGroup.Controls.Add(Me.AdxRMenuScaleGroup4)
        Me.AdxRMenuScaleGroup.Controls.Add(Me.AdxRMenuScaleGroup5)
        Me.AdxRMenuScaleGroup.Controls.Add(Me.AdxRMenuScaleGroup6)
        Me.AdxRMenuScaleGroup.Controls.Add(Me.AdxRMenuScaleGroup7)
        Me.AdxRMenuScaleGroup.Controls.Add(Me.AdxRMenuScaleGroup8)
        Me.AdxRMenuScaleGroup.Controls.Add(Me.AdxRMenuScaleGroup9)
        Me.AdxRMenuScaleGroup.Enabled = False
        Me.AdxRMenuScaleGroup.Glyph = My.Resources.Resources.zScaleGroupAdd
    End Sub

End Class
