Imports ObroVik.MSO
Imports System.Drawing

Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        CType(Me.AdxRGallerySheetsSelection, ObroVik.MSO.ADXRibbonCustomDropDown).Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnSheetsFirst.Caption = "Select first sheet"
        Me.AdxRBtnSheetsFirst.Enabled = False
        Me.AdxRBtnSheetsFirst.Glyph = My.Resources.Resources.Sheets_first_16px
        Me.AdxRBtnSheetsFirst.Id = "adxRibbonButton_9c5094e3ffe84d0dabb53895cfadbcee"
        Me.AdxRBtnSheetsFirst.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnSheetsFirst.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnSheetsLast.Caption = "Select last sheet"
        Me.AdxRBtnSheetsLast.Enabled = False
        Me.AdxRBtnSheetsLast.Glyph = My.Resources.Resources.Sheets_last_16px
        Me.AdxRBtnSheetsLast.Id = "adxRibbonButton_03f722894df54522991ecababbb781fc"
        Me.AdxRBtnSheetsLast.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnSheetsLast.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnSheetsNext.Caption = "Select next sheet"
        Me.AdxRBtnSheetsNext.Enabled = False
        Me.AdxRBtnSheetsNext.Glyph = My.Resources.Resources.Sheets_select_last_16px
        Me.AdxRBtnSheetsNext.Id = "adxRibbonButton_465b7aa1e9ac485e8edde0cf3b7b180d"
        Me.AdxRBtnSheetsNext.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnSheetsNext.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnSheetsPrevious.Caption = "Select previous sheet"
        Me.AdxRBtnSheetsPrevious.Enabled = False
        Me.AdxRBtnSheetsPrevious.Glyph = My.Resources.Resources.Sheets_select_first_16px
        Me.AdxRBtnSheetsPrevious.Id = "adxRibbonButton_546225a56b65455297e165182e535a17"
        Me.AdxRBtnSheetsPrevious.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnSheetsPrevious.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnSheetsChoose.Caption = "Select particular sheet"
        Me.AdxRBtnSheetsChoose.Enabled = False
        Me.AdxRBtnSheetsChoose.Glyph = My.Resources.Resources.Sheet_select_16px
        Me.AdxRBtnSheetsChoose.Id = "adxRibbonButton_dbb4e256ea4b4c879cf3aefd0678efc8"
        Me.AdxRBtnSheetsChoose.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnSheetsChoose.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        CType(Me.AdxRGallerySheetsMovement, ObroVik.MSO.ADXRibbonCustomDropDown).Caption = "Movement"
        Me.AdxRGallerySheetsMovement.Controls.Add(Me.AdxRBtnSheetsMoveForward)
        Me.AdxRGallerySheetsMovement.Controls.Add(Me.AdxRBtnSheetsMoveBackward)
        CType(Me.AdxRGallerySheetsMovement, ObroVik.MSO.ADXRibbonCustomDropDown).Enabled = False
        CType(Me.AdxRGallerySheetsMovement, ObroVik.MSO.ADXRibbonCustomDropDown).Glyph = My.Resources.Resources.SheetsMovement_16px
        CType(Me.AdxRGallerySheetsMovement, ObroVik.MSO.ADXRibbonCustomDropDown).Id = "adxRibbonGallery_768e2c77c6854a798f19320d2570064c"
        CType(Me.AdxRGallerySheetsMovement, ObroVik.MSO.ADXRibbonCustomDropDown).ImageTransparentColor = System.Drawing.Color.Transparent
        CType(Me.AdxRGallerySheetsMovement, ObroVik.MSO.ADXRibbonCustomDropDown).Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnSheetsMoveForward.Caption = "Move sheet forward"
        Me.AdxRBtnSheetsMoveForward.Enabled = False
        Me.AdxRBtnSheetsMoveForward.Glyph = My.Resources.Resources.Sheets_move_forward_16px
        Me.AdxRBtnSheetsMoveForward.Id = "adxRibbonButton_bd40fc5987d0407a8414186f5b85359a"
        Me.AdxRBtnSheetsMoveForward.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnSheetsMoveForward.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnSheetsMoveBackward.Caption = "Move sheet backward"
        Me.AdxRBtnSheetsMoveBackward.Enabled = False
        Me.AdxRBtnSheetsMoveBackward.Glyph = My.Resources.Resources.Sheets_move_backward_16px
        Me.AdxRBtnSheetsMoveBackward.Id = "adxRibbonButton_f3ccc6abd62f4adb912aa603aaef65f0"
        Me.AdxRBtnSheetsMoveBackward.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnSheetsMoveBackward.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        CType(Me.AdxRGallerySheetsVisibility, ObroVik.MSO.ADXRibbonCustomDropDown).Caption = "Visibility"
        Me.AdxRGallerySheetsVisibility.Controls.Add(Me.AdxRBtnSheetsUnhide)
        Me.AdxRGallerySheetsVisibility.Controls.Add(Me.AdxRBtnSheetsHide)
        Me.AdxRGallerySheetsVisibility.Controls.Add(Me.AdxRBtnSheetsHideVeryHidden)
        Me.AdxRGallerySheetsVisibility.Controls.Add(Me.AdxRBtnSheetsVeryHiddenSel)
        Me.AdxRGallerySheetsVisibility.Controls.Add(Me.AdxRBtnSheetsVeryHideHidden)
        CType(Me.AdxRGallerySheetsVisibility, ObroVik.MSO.ADXRibbonCustomDropDown).Enabled = False
        CType(Me.AdxRGallerySheetsVisibility, ObroVik.MSO.ADXRibbonCustomDropDown).Glyph = My.Resources.Resources.Sheets_visibility_16px
        CType(Me.AdxRGallerySheetsVisibility, ObroVik.MSO.ADXRibbonCustomDropDown).Id = "adxRibbonGallery_427f56992ff045499cdfc85d68fe1b9b"
        CType(Me.AdxRGallerySheetsVisibility, ObroVik.MSO.ADXRibbonCustomDropDown).ImageTransparentColor = System.Drawing.Color.Transparent
        CType(Me.AdxRGallerySheetsVisibility, ObroVik.MSO.ADXRibbonCustomDropDown).Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnSheetsUnhide.Caption = "Show all sheets"
        Me.AdxRBtnSheetsUnhide.Enabled = False
        Me.AdxRBtnSheetsUnhide.Glyph = My.Resources.Resources.Sheets_visibility_16px
        Me.AdxRBtnSheetsUnhide.Id = "adxRibbonButton_904e9d428b52425fbf3e2ae041f01408"
        Me.AdxRBtnSheetsUnhide.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnSheetsUnhide.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnSheetsHide.Caption = "Hide selected sheets"
        Me.AdxRBtnSheetsHide.Enabled = False
        Me.AdxRBtnSheetsHide.Glyph = My.Resources.Resources.Sheets_hide_16px
        Me.AdxRBtnSheetsHide.Id = "adxRibbonButton_57015e60af9e4509b70a12b1c5a14be1"
        Me.AdxRBtnSheetsHide.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnSheetsHide.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnSheetsHideVeryHidden.Caption = "Hide very hidden sheets"
        Me.AdxRBtnSheetsHideVeryHidden.Enabled = False
        Me.AdxRBtnSheetsHideVeryHidden.Glyph = My.Resources.Resources.Sheets_Hide_very_hidden_16px
        Me.AdxRBtnSheetsHideVeryHidden.Id = "adxRibbonButton_4c2886bdb4e942468fcc2a5dba2160e3"
        Me.AdxRBtnSheetsHideVeryHidden.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnSheetsHideVeryHidden.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnSheetsVeryHiddenSel.Caption = "Very hide selected sheets"
        Me.AdxRBtnSheetsVeryHiddenSel.Enabled = False
        Me.AdxRBtnSheetsVeryHiddenSel.Glyph = My.Resources.Resources.Sheet__Very_hide_selected_16px
        Me.AdxRBtnSheetsVeryHiddenSel.Id = "adxRibbonButton_c9a8fbb5ce0542caa0da723e926efc28"
        Me.AdxRBtnSheetsVeryHiddenSel.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnSheetsVeryHiddenSel.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnSheetsVeryHideHidden.Caption = "Very hide hidden sheets"
        Me.AdxRBtnSheetsVeryHideHidden.Enabled = False
        Me.AdxRBtnSheetsVeryHideHidden.Glyph = My.Resources.Resources.Sheets_Very_hide_hidden_16px
        Me.AdxRBtnSheetsVeryHideHidden.Id = "adxRibbonButton_5bcee95a52ca4e97a4b8eb4a28368b72"
        Me.AdxRBtnSheetsVeryHideHidden.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnSheetsVeryHideHidden.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRMenuRows.Caption = "Rows"
        Me.AdxRMenuRows.Controls.Add(Me.AdxRGalleryRowInsert)
        Me.AdxRMenuRows.Controls.Add(Me.AdxRGalleryRowGrouping)
        Me.AdxRMenuRows.Controls.Add(Me.AdxRGalleryRowVisibility)
        Me.AdxRMenuRows.Controls.Add(Me.AdxRBtnRowHeightCycle)
        Me.AdxRMenuRows.Controls.Add(Me.AdxRBtnRowAutofit)
        Me.AdxRMenuRows.Enabled = False
        Me.AdxRMenuRows.Glyph = My.Resources.Resources.Rows_16px
        Me.AdxRMenuRows.Id = "adxRibbonMenu_965f3edb010746a5aa3611b5ab059b53"
        Me.AdxRMenuRows.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuRows.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        CType(Me.AdxRGalleryRowInsert, ObroVik.MSO.ADXRibbonCustomDropDown).Caption = "Add / Remove"
        Me.AdxRGalleryRowInsert.Controls.Add(Me.AdxRBtnRowInsert)
        Me.AdxRGalleryRowInsert.Controls.Add(Me.AdxRBtnRowDelete)
        Me.AdxRGalleryRowInsert.Controls.Add(Me.AdxRBtnRowDeleteBlank)
        CType(Me.AdxRGalleryRowInsert, ObroVik.MSO.ADXRibbonCustomDropDown).Enabled = False
        CType(Me.AdxRGalleryRowInsert, ObroVik.MSO.ADXRibbonCustomDropDown).Glyph = My.Resources.Resources.RowCol_add_16px
        CType(Me.AdxRGalleryRowInsert, ObroVik.MSO.ADXRibbonCustomDropDown).Id = "adxRibbonGallery_3328c34afcde4d2a9b8eaae880385e4e"
        CType(Me.AdxRGalleryRowInsert, ObroVik.MSO.ADXRibbonCustomDropDown).ImageTransparentColor = System.Drawing.Color.Transparent
        CType(Me.AdxRGalleryRowInsert, ObroVik.MSO.ADXRibbonCustomDropDown).Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowInsert.Caption = "Insert row"
        Me.AdxRBtnRowInsert.Enabled = False
        Me.AdxRBtnRowInsert.Glyph = My.Resources.Resources.Row_add_16px
        Me.AdxRBtnRowInsert.Id = "adxRibbonButton_f27816313088416aa968f56643084e1b"
        Me.AdxRBtnRowInsert.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowInsert.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowDelete.Caption = "Delete row"
        Me.AdxRBtnRowDelete.Enabled = False
        Me.AdxRBtnRowDelete.Glyph = My.Resources.Resources.Row_delete_16px
        Me.AdxRBtnRowDelete.Id = "adxRibbonButton_0f848a9e2aac48cebfefe9d8d1ada99c"
        Me.AdxRBtnRowDelete.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowDelete.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowDeleteBlank.Caption = "Delete blank rows"
        Me.AdxRBtnRowDeleteBlank.Enabled = False
        Me.AdxRBtnRowDeleteBlank.Glyph = My.Resources.Resources.Row_deleteblank_16px
        Me.AdxRBtnRowDeleteBlank.Id = "adxRibbonButton_b1d22e2088e14fd798473bab38576a51"
        Me.AdxRBtnRowDeleteBlank.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowDeleteBlank.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        CType(Me.AdxRGalleryRowGrouping, ObroVik.MSO.ADXRibbonCustomDropDown).Caption = "Grouping"
        Me.AdxRGalleryRowGrouping.Controls.Add(Me.AdxRBtnRowGroup)
        Me.AdxRGalleryRowGrouping.Controls.Add(Me.AdxRBtnRowUngroup)
        Me.AdxRGalleryRowGrouping.Controls.Add(Me.AdxRBtnRowExpand)
        Me.AdxRGalleryRowGrouping.Controls.Add(Me.AdxRBtnRowCollapse)
        CType(Me.AdxRGalleryRowGrouping, ObroVik.MSO.ADXRibbonCustomDropDown).Enabled = False
        CType(Me.AdxRGalleryRowGrouping, ObroVik.MSO.ADXRibbonCustomDropDown).Glyph = My.Resources.Resources.Group_rows_16px
        CType(Me.AdxRGalleryRowGrouping, ObroVik.MSO.ADXRibbonCustomDropDown).Id = "adxRibbonGallery_ad5cb46861b14264b1ea3ad95c1d50fb"
        CType(Me.AdxRGalleryRowGrouping, ObroVik.MSO.ADXRibbonCustomDropDown).ImageTransparentColor = System.Drawing.Color.Transparent
        CType(Me.AdxRGalleryRowGrouping, ObroVik.MSO.ADXRibbonCustomDropDown).Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowGroup.Caption = "Group rows"
        Me.AdxRBtnRowGroup.Enabled = False
        Me.AdxRBtnRowGroup.Glyph = My.Resources.Resources.Group_rows_16px
        Me.AdxRBtnRowGroup.Id = "adxRibbonButton_51b172a5e6a94ee89599a53524fa61cd"
        Me.AdxRBtnRowGroup.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowGroup.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowUngroup.Caption = "Ungroup rows"
        Me.AdxRBtnRowUngroup.Enabled = False
        Me.AdxRBtnRowUngroup.Glyph = My.Resources.Resources.Ungrouprows_16px
        Me.AdxRBtnRowUngroup.Id = "adxRibbonButton_140c6b5b68c14c4782644cd09d224063"
        Me.AdxRBtnRowUngroup.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowUngroup.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowExpand.Caption = "Expand rows"
        Me.AdxRBtnRowExpand.Enabled = False
        Me.AdxRBtnRowExpand.Glyph = My.Resources.Resources.Expand_16px
        Me.AdxRBtnRowExpand.Id = "adxRibbonButton_1c5fde443001458e92303e93dde53acb"
        Me.AdxRBtnRowExpand.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowExpand.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowCollapse.Caption = "Collapse rows"
        Me.AdxRBtnRowCollapse.Enabled = False
        Me.AdxRBtnRowCollapse.Glyph = My.Resources.Resources.Collapse_16px
        Me.AdxRBtnRowCollapse.Id = "adxRibbonButton_0100800a67b74c1da2328164f934d3ef"
        Me.AdxRBtnRowCollapse.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowCollapse.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        CType(Me.AdxRGalleryRowVisibility, ObroVik.MSO.ADXRibbonCustomDropDown).Caption = "Visibility"
        Me.AdxRGalleryRowVisibility.Controls.Add(Me.AdxRBtnRowHide)
        Me.AdxRGalleryRowVisibility.Controls.Add(Me.AdxRBtnRowUnhide)
        Me.AdxRGalleryRowVisibility.Controls.Add(Me.AdxRBtnRowReplaceHiddenWithGroupedAll)
        Me.AdxRGalleryRowVisibility.Controls.Add(Me.AdxRBtnRowReplaceHiddenWithGroupedSel)
        Me.AdxRGalleryRowVisibility.Controls.Add(Me.AdxRBtnRowReplaceGroupedWithHiddenAll)
        Me.AdxRGalleryRowVisibility.Controls.Add(Me.AdxRBtnRowReplaceGroupedWithHiddenSel)
        CType(Me.AdxRGalleryRowVisibility, ObroVik.MSO.ADXRibbonCustomDropDown).Enabled = False
        CType(Me.AdxRGalleryRowVisibility, ObroVik.MSO.ADXRibbonCustomDropDown).Glyph = My.Resources.Resources.Row_visibility_16px
        CType(Me.AdxRGalleryRowVisibility, ObroVik.MSO.ADXRibbonCustomDropDown).Id = "adxRibbonGallery_8e008722d8b448a7b1051e4f3809a0b6"
        CType(Me.AdxRGalleryRowVisibility, ObroVik.MSO.ADXRibbonCustomDropDown).ImageTransparentColor = System.Drawing.Color.Transparent
        CType(Me.AdxRGalleryRowVisibility, ObroVik.MSO.ADXRibbonCustomDropDown).Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowHide.Caption = "Hide row"
        Me.AdxRBtnRowHide.Enabled = False
        Me.AdxRBtnRowHide.Glyph = My.Resources.Resources.Row_hide_16px
        Me.AdxRBtnRowHide.Id = "adxRibbonButton_44edb9f95c0a47a694e8b5e4f4186a0f"
        Me.AdxRBtnRowHide.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowHide.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowUnhide.Caption = "Unhide row"
        Me.AdxRBtnRowUnhide.Enabled = False
        Me.AdxRBtnRowUnhide.Glyph = My.Resources.Resources.Row_visibility_16px
        Me.AdxRBtnRowUnhide.Id = "adxRibbonButton_10c2448f00f442bd8d99fa4b94fe380c"
        Me.AdxRBtnRowUnhide.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowUnhide.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowReplaceHiddenWithGroupedAll.Caption = "Replace hidden rows with grouped (all)"
        Me.AdxRBtnRowReplaceHiddenWithGroupedAll.Enabled = False
        Me.AdxRBtnRowReplaceHiddenWithGroupedAll.Id = "adxRibbonButton_018a3f867a004ac5b1e315464f749f4d"
        Me.AdxRBtnRowReplaceHiddenWithGroupedAll.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowReplaceHiddenWithGroupedAll.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowReplaceHiddenWithGroupedSel.Caption = "Replace hidden rows with grouped (selected)"
        Me.AdxRBtnRowReplaceHiddenWithGroupedSel.Enabled = False
        Me.AdxRBtnRowReplaceHiddenWithGroupedSel.Id = "adxRibbonButton_bc412f5aca434a13a904e5d3ac6cdf5b"
        Me.AdxRBtnRowReplaceHiddenWithGroupedSel.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowReplaceHiddenWithGroupedSel.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowReplaceGroupedWithHiddenAll.Caption = "Replace grouped rows with hidden (all)"
        Me.AdxRBtnRowReplaceGroupedWithHiddenAll.Enabled = False
        Me.AdxRBtnRowReplaceGroupedWithHiddenAll.Id = "adxRibbonButton_fed8ea1d574e405d95a65b559904ad0b"
        Me.AdxRBtnRowReplaceGroupedWithHiddenAll.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowReplaceGroupedWithHiddenAll.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowReplaceGroupedWithHiddenSel.Caption = "Replace grouped rows with hidden (selected)"
        Me.AdxRBtnRowReplaceGroupedWithHiddenSel.Enabled = False
        Me.AdxRBtnRowReplaceGroupedWithHiddenSel.Id = "adxRibbonButton_9ad08e228b6145e289c22dbea378ca41"
        Me.AdxRBtnRowReplaceGroupedWithHiddenSel.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowReplaceGroupedWithHiddenSel.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowHeightCycle.Caption = "Row height cycle"
        Me.AdxRBtnRowHeightCycle.Enabled = False
        Me.AdxRBtnRowHeightCycle.Glyph = My.Resources.Resources.Row_height_cycle_16px
        Me.AdxRBtnRowHeightCycle.Id = "adxRibbonButton_6c56920d387a46d3808823c358024581"
        Me.AdxRBtnRowHeightCycle.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowHeightCycle.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRowAutofit.Caption = "Autofit rows"
        Me.AdxRBtnRowAutofit.Enabled = False
        Me.AdxRBtnRowAutofit.Glyph = My.Resources.Resources.Rows_autofit_16px
        Me.AdxRBtnRowAutofit.Id = "adxRibbonButton_4daa70b529774c55a5120f513aa4e850"
        Me.AdxRBtnRowAutofit.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRowAutofit.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRMenuColumns.Caption = "Columns"
        Me.AdxRMenuColumns.Controls.Add(Me.AdxRGalleryColumnInsert)
        Me.AdxRMenuColumns.Controls.Add(Me.AdxRGalleryColumnGrouping)
        Me.AdxRMenuColumns.Controls.Add(Me.AdxRGalleryHiding)
        Me.AdxRMenuColumns.Controls.Add(Me.AdxRBtnColumnWidthCycle)
        Me.AdxRMenuColumns.Controls.Add(Me.AdxRBtnColumnAutofit)
        Me.AdxRMenuColumns.Enabled = False
        Me.AdxRMenuColumns.Glyph = My.Resources.Resources.Columns_16px
        Me.AdxRMenuColumns.Id = "adxRibbonMenu_dffc6970b72541c8980151d88f650804"
        Me.AdxRMenuColumns.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuColumns.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        CType(Me.AdxRGalleryColumnInsert, ObroVik.MSO.ADXRibbonCustomDropDown).Caption = "Add / Remove"
        Me.AdxRGalleryColumnInsert.Controls.Add(Me.AdxRBtnColumnInsert)
        Me.AdxRGalleryColumnInsert.Controls.Add(Me.AdxRBtnColumnDelete)
        Me.AdxRGalleryColumnInsert.Controls.Add(Me.AdxRBtnColumnDeleteBlank)
        CType(Me.AdxRGalleryColumnInsert, ObroVik.MSO.ADXRibbonCustomDropDown).Enabled = False
        CType(Me.AdxRGalleryColumnInsert, ObroVik.MSO.ADXRibbonCustomDropDown).Glyph = My.Resources.Resources.RowCol_add_16px
        CType(Me.AdxRGalleryColumnInsert, ObroVik.MSO.ADXRibbonCustomDropDown).Id = "adxRibbonGallery_03d433138baf453b89862c324fe6e775"
        CType(Me.AdxRGalleryColumnInsert, ObroVik.MSO.ADXRibbonCustomDropDown).ImageTransparentColor = System.Drawing.Color.Transparent
        CType(Me.AdxRGalleryColumnInsert, ObroVik.MSO.ADXRibbonCustomDropDown).Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnColumnInsert.Caption = "Insert column"
        Me.AdxRBtnColumnInsert.Enabled = False
        Me.AdxRBtnColumnInsert.Glyph = My.Resources.Resources.Column_insert_16px
        Me.AdxRBtnColumnInsert.Id = "adxRibbonButton_2ac4bbf61a764bd1a1c5c937dc1c0bf8"
        Me.AdxRBtnColumnInsert.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnColumnInsert.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnColumnDelete.Caption = "Delete column"
        Me.AdxRBtnColumnDelete.Enabled = False
        Me.AdxRBtnColumnDelete.Glyph = My.Resources.Resources.Column_delete_16px
        Me.AdxRBtnColumnDelete.Id = "adxRibbonButton_9611a0ee67e94ccd9f5ab725e532219a"
        Me.AdxRBtnColumnDelete.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnColumnDelete.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnColumnDeleteBlank.Caption = "Delete blank columns"
        Me.AdxRBtnColumnDeleteBlank.Enabled = False
        Me.AdxRBtnColumnDeleteBlank.Glyph = My.Resources.Resources.Column_deleteblank_16px
        Me.AdxRBtnColumnDeleteBlank.Id = "adxRibbonButton_f7ebb62d386e4ccbbd420c8cd8730ae9"
        Me.AdxRBtnColumnDeleteBlank.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnColumnDeleteBlank.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        CType(Me.AdxRGalleryColumnGrouping, ObroVik.MSO.ADXRibbonCustomDropDown).Caption = "Grouping"
        Me.AdxRGalleryColumnGrouping.Controls.Add(Me.AdxRBtnColumnGroup)
        Me.AdxRGalleryColumnGrouping.Controls.Add(Me.AdxRBtnColumnUngroup)
        Me.AdxRGalleryColumnGrouping.Controls.Add(Me.AdxRBtnColumnExpand)
        Me.AdxRGalleryColumnGrouping.Controls.Add(Me.AdxRBtnColumnCollapse)
        CType(Me.AdxRGalleryColumnGrouping, ObroVik.MSO.ADXRibbonCustomDropDown).Enabled = False
        CType(Me.AdxRGalleryColumnGrouping, ObroVik.MSO.ADXRibbonCustomDropDown).Glyph = My.Resources.Resources.Group_columns_16px
        CType(Me.AdxRGalleryColumnGrouping, ObroVik.MSO.ADXRibbonCustomDropDown).Id = "adxRibbonGallery_445323c765f348838ad907061aedc1e7"
        CType(Me.AdxRGalleryColumnGrouping, ObroVik.MSO.ADXRibbonCustomDropDown).ImageTransparentColor = System.Drawing.Color.Transparent
        CType(Me.AdxRGalleryColumnGrouping, ObroVik.MSO.ADXRibbonCustomDropDown).Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnColumnGroup.Caption = "Group columns"
        Me.AdxRBtnColumnGroup.Enabled = False
        Me.AdxRBtnColumnGroup.Glyph = My.Resources.Resources.Group_columns_16px
        Me.AdxRBtnColumnGroup.Id = "adxRibbonButton_a665137644ea44e78deb1b56c75fb699"
        Me.AdxRBtnColumnGroup.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnColumnGroup.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnColumnUngroup.Caption = "Ungroup columns"
        Me.AdxRBtnColumnUngroup.Enabled = False
        Me.AdxRBtnColumnUngroup.Glyph = My.Resources.Resources.Ungroupcolumns_16px
        Me.AdxRBtnColumnUngroup.Id = "adxRibbonButton_be777da3515d450684c737e3b355f083"
        Me.AdxRBtnColumnUngroup.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnColumnUngroup.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnColumnExpand.Caption = "Expand columns"
        Me.AdxRBtnColumnExpand.Enabled = False
        Me.AdxRBtnColumnExpand.Glyph = My.Resources.Resources.Expand_16px
        Me.AdxRBtnColumnExpand.Id = "adxRibbonButton_219b4aba04714d50baf3f7407699f2b3"
        Me.AdxRBtnColumnExpand.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnColumnExpand.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnColumnCollapse.Caption = "Collapse columns"
        Me.AdxRBtnColumnCollapse.Enabled = False
        Me.AdxRBtnColumnCollapse.Glyph = My.Resources.Resources.Collapse_16px
        Me.AdxRBtnColumnCollapse.Id = "adxRibbonButton_ff5815e2fc984b9a87eac57661bf512b"
        Me.AdxRBtnColumnCollapse.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnColumnCollapse.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        CType(Me.AdxRGalleryHiding, ObroVik.MSO.ADXRibbonCustomDropDown).Caption = "Visibility"
        Me.AdxRGalleryHiding.Controls.Add(Me.AdxRBtnColumnHide)
        Me.AdxRGalleryHiding.Controls.Add(Me.AdxRBtnColumnUnhide)
        Me.AdxRGalleryHiding.Controls.Add(Me.AdxRtnColumnReplaceHiddenWithGroupedAll)
        Me.AdxRGalleryHiding.Controls.Add(Me.AdxRBtnColumnRepalceHiddenWithGroupedSel)
        Me.AdxRGalleryHiding.Controls.Add(Me.AdxRBtnColumnReplaceGroupedWithHiddenAll)
        Me.AdxRGalleryHiding.Controls.Add(Me.AdxRBtnColumnReplaceGroupedWithHiddenSel)
        CType(Me.AdxRGalleryHiding, ObroVik.MSO.ADXRibbonCustomDropDown).Enabled = False
        CType(Me.AdxRGalleryHiding, ObroVik.MSO.ADXRibbonCustomDropDown).Glyph = My.Resources.Resources.Column_visibility_16px
        CType(Me.AdxRGalleryHiding, ObroVik.MSO.ADXRibbonCustomDropDown).Id = "adxRibbonGallery_692910ae06c1421398d2e98c2893f558"
        CType(Me.AdxRGalleryHiding, ObroVik.MSO.ADXRibbonCustomDropDown).ImageTransparentColor = System.Drawing.Color.Transparent
        CType(Me.AdxRGalleryHiding, ObroVik.MSO.ADXRibbonCustomDropDown).Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnColumnHide.Caption = "Hide Column"
        Me.AdxRBtnColumnHide.Enabled = False
        Me.AdxRBtnColumnHide.Glyph = My.Resources.Resources.Column_hide_16px
        Me.AdxRBtnColumnHide.Id = "adxRibbonButton_86004cd6941d4570950cbdcef1e4b306"
        Me.AdxRBtnColumnHide.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnColumnHide.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnColumnUnhide.Caption = "Unhide column"
        Me.AdxRBtnColumnUnhide.Enabled = False
        Me.AdxRBtnColumnUnhide.Glyph = My.Resources.Resources.Column_visibility_16px
        Me.AdxRBtnColumnUnhide.Id = "adxRibbonButton_acb3c921e07d46959aa6df9c50aefc37"
        Me.AdxRBtnColumnUnhide.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnColumnUnhide.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRtnColumnReplaceHiddenWithGroupedAll.Caption = "Replace hidden columns with grouped (all)"
        Me.AdxRtnColumnReplaceHiddenWithGroupedAll.Enabled = False
        Me.AdxRtnColumnReplaceHiddenWithGroupedAll.Id = "adxRibbonButton_1fc71867096546fabf369b3d68295f1e"
        Me.AdxRtnColumnReplaceHiddenWithGroupedAll.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRtnColumnReplaceHiddenWithGroupedAll.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnColumnRepalceHiddenWithGroupedSel.Caption = "Replace hidden columns with grouped (selected)"
        Me.AdxRBtnColumnRepalceHiddenWithGroupedSel.Enabled = False
        Me.AdxRBtnColumnRepalceHiddenWithGroupedSel.Id = "adxRibbonButton_f33aa3bbde0c494d8c40aaccf4c87d27"
        Me.AdxRBtnColumnRepalceHiddenWithGroupedSel.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnColumnRepalceHiddenWithGroupedSel.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnColumnReplaceGroupedWithHiddenAll.Caption = "Replace grouped columns with hidden (all)"
        Me.AdxRBtnColumnReplaceGroupedWithHiddenAll.Enabled = False
        Me.AdxRBtnColumnReplaceGroupedWithHiddenAll.Id = "adxRibbonButton_5c899c506f5b4daabe07fff8f8722f1d"
        Me.AdxRBtnColumnReplaceGroupedWithHiddenAll.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnColumnReplaceGroupedWithHiddenAll.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnColumnReplaceGroupedWithHiddenSel.Caption = "Replace grouped columns with hidden (selected)"
        Me.AdxRBtnColumnReplaceGroupedWithHiddenSel.Enabled = False
        Me.AdxRBtnColumnReplaceGroupedWithHiddenSel.Id = "adxRibbonButton_2bf4ae3eba704fb390c67f5cffa12148"
        Me.AdxRBtnColumnReplaceGroupedWithHiddenSel.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnColumnReplaceGroupedWithHiddenSel.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnColumnWidthCycle.Caption = "Column width cycle"
        Me.AdxRBtnColumnWidthCycle.Enabled = False
        Me.AdxRBtnColumnWidthCycle.Glyph = My.Resources.Resources.Column_width_cycle_16px
        Me.AdxRBtnColumnWidthCycle.Id = "adxRibbonButton_4405c6e1c0094ba8816f55c48b77937e"
        Me.AdxRBtnColumnWidthCycle.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnColumnWidthCycle.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnColumnAutofit.Caption = "Autofit columns"
        Me.AdxRBtnColumnAutofit.Enabled = False
        Me.AdxRBtnColumnAutofit.Glyph = My.Resources.Resources.Column_autofit_16px
        Me.AdxRBtnColumnAutofit.Id = "adxRibbonButton_5bf5a5ceeaec4d42b91bb0f5a6845e55"
        Me.AdxRBtnColumnAutofit.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnColumnAutofit.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRGroupFormat.Caption = "Formatting"
        Me.AdxRGroupFormat.Controls.Add(Me.AdxRMenuFillCycles)
        Me.AdxRGroupFormat.Controls.Add(Me.AdxRMenuFontCycles)
        Me.AdxRGroupFormat.Controls.Add(Me.AdxRMenuBorder)
        Me.AdxRGroupFormat.Controls.Add(Me.AdxRMenuAlignment)
        Me.AdxRGroupFormat.Controls.Add(Me.AdxRMenuNumbers)
        Me.AdxRGroupFormat.Controls.Add(Me.AdxRMenuFootnotes)
        Me.AdxRGroupFormat.Id = "adxRibbonGroup_a38db34bd11046eca5ceb035f300b75b"
        Me.AdxRGroupFormat.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRGroupFormat.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRMenuFillCycles.Caption = "Fills"
        Me.AdxRMenuFillCycles.Controls.Add(Me.AdxRBtnFillColorCycle)
        Me.AdxRMenuFillCycles.Controls.Add(Me.AdxRBtnFillNone)
        Me.AdxRMenuFillCycles.Controls.Add(Me.AdxRBtnFillAlternateColumns)
        Me.AdxRMenuFillCycles.Controls.Add(Me.AdxRBtnFillAlternateRows)
        Me.AdxRMenuFillCycles.Enabled = False
        Me.AdxRMenuFillCycles.Glyph = My.Resources.Resources.Fill_16px
        Me.AdxRMenuFillCycles.Id = "adxRibbonMenu_4a27cf256d0049928737c53c6ceccdf6"
        Me.AdxRMenuFillCycles.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuFillCycles.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnFillColorCycle.Caption = "Fill color cycle"
        Me.AdxRBtnFillColorCycle.Enabled = False
        Me.AdxRBtnFillColorCycle.Glyph = My.Resources.Resources.Fill_cycle_16px
        Me.AdxRBtnFillColorCycle.Id = "adxRibbonButton_54bcb2d572a74593b45387859de9acc1"
        Me.AdxRBtnFillColorCycle.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFillColorCycle.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnFillNone.Caption = "Remove fill"
        Me.AdxRBtnFillNone.Enabled = False
        Me.AdxRBtnFillNone.Glyph = My.Resources.Resources.Fill_remove_16px
        Me.AdxRBtnFillNone.Id = "adxRibbonButton_d142d6d687cd41a781690b273ea468b3"
        Me.AdxRBtnFillNone.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFillNone.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnFillAlternateColumns.Caption = "Fill alternate columns"
        Me.AdxRBtnFillAlternateColumns.Enabled = False
        Me.AdxRBtnFillAlternateColumns.Glyph = My.Resources.Resources.Fill_alternate_columns_16px
        Me.AdxRBtnFillAlternateColumns.Id = "adxRibbonButton_713429e3fa224b35bc66e338ead37ccc"
        Me.AdxRBtnFillAlternateColumns.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFillAlternateColumns.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnFillAlternateRows.Caption = "Fill alternate rows"
        Me.AdxRBtnFillAlternateRows.Enabled = False
        Me.AdxRBtnFillAlternateRows.Glyph = My.Resources.Resources.Fill_alternate_rows_16px
        Me.AdxRBtnFillAlternateRows.Id = "adxRibbonButton_8ac884044f814960ae6d8f2e289b694b"
        Me.AdxRBtnFillAlternateRows.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFillAlternateRows.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRMenuFontCycles.Caption = "Fonts"
        Me.AdxRMenuFontCycles.Controls.Add(Me.AdxRBtnFontColorCycle)
        Me.AdxRMenuFontCycles.Controls.Add(Me.AdxRBtnFontColorDefault)
        Me.AdxRMenuFontCycles.Controls.Add(Me.AdxRBtnFontStyleCycle)
        Me.AdxRMenuFontCycles.Controls.Add(Me.AdxRBtnFontSizeCycle)
        Me.AdxRMenuFontCycles.Controls.Add(Me.AdxRBtnFontSizeIncrease)
        Me.AdxRMenuFontCycles.Controls.Add(Me.AdxRBtnFontSizeDecrease)
        Me.AdxRMenuFontCycles.Controls.Add(Me.AdxRBtnFontUnderlineCycle)
        Me.AdxRMenuFontCycles.Controls.Add(Me.AdxRBtnFontCaseStyleCycle)
        Me.AdxRMenuFontCycles.Controls.Add(Me.AdxRBtnFontWrapText)
        Me.AdxRMenuFontCycles.Enabled = False
        Me.AdxRMenuFontCycles.Glyph = My.Resources.Resources.Font_16px
        Me.AdxRMenuFontCycles.Id = "adxRibbonMenu_8fe5006af55f4f419f14e8f45c12d014"
        Me.AdxRMenuFontCycles.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuFontCycles.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnFontColorCycle.Caption = "Font color cycle"
        Me.AdxRBtnFontColorCycle.Enabled = False
        Me.AdxRBtnFontColorCycle.Glyph = My.Resources.Resources.FontColorCycle_16px
        Me.AdxRBtnFontColorCycle.Id = "adxRibbonButton_2bf094d07db0436185321dc50a806281"
        Me.AdxRBtnFontColorCycle.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFontColorCycle.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnFontColorDefault.Caption = "Default color"
        Me.AdxRBtnFontColorDefault.Enabled = False
        Me.AdxRBtnFontColorDefault.Glyph = My.Resources.Resources.FontColorDefault_16px
        Me.AdxRBtnFontColorDefault.Id = "adxRibbonButton_9c2a0a59095f4b4dac0f57fd9b8cf51d"
        Me.AdxRBtnFontColorDefault.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFontColorDefault.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnFontStyleCycle.Caption = "Style cycle"
        Me.AdxRBtnFontStyleCycle.Enabled = False
        Me.AdxRBtnFontStyleCycle.Glyph = My.Resources.Resources.FontStyleCycle_16px
        Me.AdxRBtnFontStyleCycle.Id = "adxRibbonButton_1ecb35ff72d54c3bab1b4b59d80d1c4b"
        Me.AdxRBtnFontStyleCycle.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFontStyleCycle.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnFontSizeCycle.Caption = "Size cycle"
        Me.AdxRBtnFontSizeCycle.Enabled = False
        Me.AdxRBtnFontSizeCycle.Glyph = My.Resources.Resources.FontSizecycle_16px
        Me.AdxRBtnFontSizeCycle.Id = "adxRibbonButton_f6d5ee19f3ef4dce961d79c4115fd167"
        Me.AdxRBtnFontSizeCycle.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFontSizeCycle.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnFontSizeIncrease.Caption = "Increase size"
        Me.AdxRBtnFontSizeIncrease.Enabled = False
        Me.AdxRBtnFontSizeIncrease.Glyph = My.Resources.Resources.FontIncrease_16px
        Me.AdxRBtnFontSizeIncrease.Id = "adxRibbonButton_c28af20595504b6aafbe12622a982aa6"
        Me.AdxRBtnFontSizeIncrease.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFontSizeIncrease.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnFontSizeDecrease.Caption = "Decrease size"
        Me.AdxRBtnFontSizeDecrease.Enabled = False
        Me.AdxRBtnFontSizeDecrease.Glyph = My.Resources.Resources.FontDecrease_16px
        Me.AdxRBtnFontSizeDecrease.Id = "adxRibbonButton_eff8367b99844ec3a71d861a346a9a44"
        Me.AdxRBtnFontSizeDecrease.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFontSizeDecrease.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnFontUnderlineCycle.Caption = "Underline cycle"
        Me.AdxRBtnFontUnderlineCycle.Enabled = False
        Me.AdxRBtnFontUnderlineCycle.Glyph = My.Resources.Resources.FontUnderline_16px
        Me.AdxRBtnFontUnderlineCycle.Id = "adxRibbonButton_004f4a69769246169e258d6a22d6c57a"
        Me.AdxRBtnFontUnderlineCycle.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFontUnderlineCycle.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnFontCaseStyleCycle.Caption = "Case style cycle"
        Me.AdxRBtnFontCaseStyleCycle.Enabled = False
        Me.AdxRBtnFontCaseStyleCycle.Glyph = My.Resources.Resources.FontCaseCycle_16px
        Me.AdxRBtnFontCaseStyleCycle.Id = "adxRibbonButton_77565e6601ed4113a7a9021c647bcd92"
        Me.AdxRBtnFontCaseStyleCycle.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFontCaseStyleCycle.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnFontWrapText.Caption = "Wrap text"
        Me.AdxRBtnFontWrapText.Enabled = False
        Me.AdxRBtnFontWrapText.Glyph = My.Resources.Resources.FontWrap_16px
        Me.AdxRBtnFontWrapText.Id = "adxRibbonButton_08d29af3bec64e0c8ef56625c0588838"
        Me.AdxRBtnFontWrapText.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnFontWrapText.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRMenuBorder.Caption = "Borders"
        Me.AdxRMenuBorder.Controls.Add(Me.AdxRBtnBorderTop)
        Me.AdxRMenuBorder.Controls.Add(Me.AdxRBtnBorderBottom)
        Me.AdxRMenuBorder.Controls.Add(Me.AdxRBtnBorderLeft)
        Me.AdxRMenuBorder.Controls.Add(Me.AdxRBtnBorderRight)
        Me.AdxRMenuBorder.Controls.Add(Me.AdxRBtnBorderAround)
        Me.AdxRMenuBorder.Controls.Add(Me.AdxRBtnBorderClear)
        Me.AdxRMenuBorder.Controls.Add(Me.AdxRBtnBorderColor)
        Me.AdxRMenuBorder.Controls.Add(Me.AdxRBtnBorderColorDef)
        Me.AdxRMenuBorder.Enabled = False
        Me.AdxRMenuBorder.Glyph = My.Resources.Resources.Border_16px
        Me.AdxRMenuBorder.Id = "adxRibbonMenu_b7f6226fed4c4b2fa4dea3556cd5443e"
        Me.AdxRMenuBorder.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuBorder.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnBorderTop.Caption = "Top cycle"
        Me.AdxRBtnBorderTop.Enabled = False
        Me.AdxRBtnBorderTop.Glyph = My.Resources.Resources.Border_top_16px
        Me.AdxRBtnBorderTop.Id = "adxRibbonButton_044e1a99409146128fae8792d3543a4c"
        Me.AdxRBtnBorderTop.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnBorderTop.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnBorderBottom.Caption = "Bottom cycle"
        Me.AdxRBtnBorderBottom.Enabled = False
        Me.AdxRBtnBorderBottom.Glyph = My.Resources.Resources.Border_bottom_16px
        Me.AdxRBtnBorderBottom.Id = "adxRibbonButton_aa008af2a6ba4d78bb4b5385eea5b039"
        Me.AdxRBtnBorderBottom.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnBorderBottom.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnBorderLeft.Caption = "Left cycle"
        Me.AdxRBtnBorderLeft.Enabled = False
        Me.AdxRBtnBorderLeft.Glyph = My.Resources.Resources.Border_left_16px
        Me.AdxRBtnBorderLeft.Id = "adxRibbonButton_b7cf562ce0354a91ae13ab8f038d0ccc"
        Me.AdxRBtnBorderLeft.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnBorderLeft.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnBorderRight.Caption = "Right cycle"
        Me.AdxRBtnBorderRight.Enabled = False
        Me.AdxRBtnBorderRight.Glyph = My.Resources.Resources.Border_right_16px
        Me.AdxRBtnBorderRight.Id = "adxRibbonButton_7e082ea708cb45dca9d4fd97e2f9ff84"
        Me.AdxRBtnBorderRight.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnBorderRight.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnBorderAround.Caption = "Around cycle"
        Me.AdxRBtnBorderAround.Enabled = False
        Me.AdxRBtnBorderAround.Glyph = My.Resources.Resources.Border_around_16px
        Me.AdxRBtnBorderAround.Id = "adxRibbonButton_db24d1900542498c9bf74878ab154cb0"
        Me.AdxRBtnBorderAround.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnBorderAround.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnBorderClear.Caption = "Clear borders"
        Me.AdxRBtnBorderClear.Enabled = False
        Me.AdxRBtnBorderClear.Glyph = My.Resources.Resources.Border_clear_16px
        Me.AdxRBtnBorderClear.Id = "adxRibbonButton_fee094795637417aaa970d5d50724335"
        Me.AdxRBtnBorderClear.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnBorderClear.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnBorderColor.Caption = "Color cycle"
        Me.AdxRBtnBorderColor.Enabled = False
        Me.AdxRBtnBorderColor.Glyph = My.Resources.Resources.Border_color_16px
        Me.AdxRBtnBorderColor.Id = "adxRibbonButton_d3fb6af01abe49f39c7c150597dc325e"
        Me.AdxRBtnBorderColor.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnBorderColor.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnBorderColorDef.Caption = "Default color"
        Me.AdxRBtnBorderColorDef.Enabled = False
        Me.AdxRBtnBorderColorDef.Glyph = My.Resources.Resources.Border_default_16px
        Me.AdxRBtnBorderColorDef.Id = "adxRibbonButton_d696988afcf74610bf98fc5268b8cf27"
        Me.AdxRBtnBorderColorDef.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnBorderColorDef.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRMenuAlignment.Caption = "Alignments"
        Me.AdxRMenuAlignment.Controls.Add(Me.AdxRMenuSepAlignments)
        Me.AdxRMenuAlignment.Controls.Add(Me.AdxRBtnAlignmentHorizontal)
        Me.AdxRMenuAlignment.Controls.Add(Me.AdxRBtnAlignmentVertical)
        Me.AdxRMenuAlignment.Controls.Add(Me.AdxRBtnAlignmentCenter)
        Me.AdxRMenuAlignment.Controls.Add(Me.AdxRMenuSepIndentation)
        Me.AdxRMenuAlignment.Controls.Add(Me.AdxRBtnIndentationLeft)
        Me.AdxRMenuAlignment.Controls.Add(Me.AdxRBtnIndentationRight)
        Me.AdxRMenuAlignment.Enabled = False
        Me.AdxRMenuAlignment.Glyph = My.Resources.Resources.Align_16px
        Me.AdxRMenuAlignment.Id = "adxRibbonMenu_9c57331a0bdf4f87b40d3477fc1bb38f"
        Me.AdxRMenuAlignment.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuAlignment.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRMenuSepAlignments.Caption = "Alignments"
        Me.AdxRMenuSepAlignments.Id = "adxRibbonMenuSeparator_1e00709030d343e19d824f44a9be83a4"
        Me.AdxRMenuSepAlignments.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnAlignmentHorizontal.Caption = "Horizontal cycle"
        Me.AdxRBtnAlignmentHorizontal.Enabled = False
        Me.AdxRBtnAlignmentHorizontal.Glyph = My.Resources.Resources.Align_horizontal_16px
        Me.AdxRBtnAlignmentHorizontal.Id = "adxRibbonButton_769bd0d1cbe242ec9ce16acc63afbe48"
        Me.AdxRBtnAlignmentHorizontal.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnAlignmentHorizontal.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnAlignmentVertical.Caption = "Vertical cycle"
        Me.AdxRBtnAlignmentVertical.Enabled = False
        Me.AdxRBtnAlignmentVertical.Glyph = My.Resources.Resources.Align_vertical_16px
        Me.AdxRBtnAlignmentVertical.Id = "adxRibbonButton_021f5029028444ba8153211ecfd8162c"
        Me.AdxRBtnAlignmentVertical.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnAlignmentVertical.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnAlignmentCenter.Caption = "Center alignment"
        Me.AdxRBtnAlignmentCenter.Enabled = False
        Me.AdxRBtnAlignmentCenter.Glyph = My.Resources.Resources.Align_center_16px
        Me.AdxRBtnAlignmentCenter.Id = "adxRibbonButton_fbf43af1248c43d399cf1793fe76d4f8"
        Me.AdxRBtnAlignmentCenter.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnAlignmentCenter.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRMenuSepIndentation.Caption = "Indentations"
        Me.AdxRMenuSepIndentation.Id = "adxRibbonMenuSeparator_4d055a8c7f8648839b397e0551d6d682"
        Me.AdxRMenuSepIndentation.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnIndentationLeft.Caption = "Indent left"
        Me.AdxRBtnIndentationLeft.Enabled = False
        Me.AdxRBtnIndentationLeft.Glyph = My.Resources.Resources.Indent_left_16px
        Me.AdxRBtnIndentationLeft.Id = "adxRibbonButton_7dfca6a8bcae40f08fa2529b25141dde"
        Me.AdxRBtnIndentationLeft.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnIndentationLeft.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnIndentationRight.Caption = "Indent right"
        Me.AdxRBtnIndentationRight.Enabled = False
        Me.AdxRBtnIndentationRight.Glyph = My.Resources.Resources.Indent_right_16px
        Me.AdxRBtnIndentationRight.Id = "adxRibbonButton_a01f1ce4649d4645af85f88f3bfe1ec9"
        Me.AdxRBtnIndentationRight.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnIndentationRight.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRMenuNumbers.Caption = "Numbers"
        Me.AdxRMenuNumbers.Controls.Add(Me.AdxRMenuSepDecimals)
        Me.AdxRMenuNumbers.Controls.Add(Me.AdxRBtnDecimalsAdd)
        Me.AdxRMenuNumbers.Controls.Add(Me.AdxRBtnRemove)
        Me.AdxRMenuNumbers.Controls.Add(Me.AdxRBtnShiftLeft)
        Me.AdxRMenuNumbers.Controls.Add(Me.AdxRBtnShiftRight)
        Me.AdxRMenuNumbers.Controls.Add(Me.AdxRMenuSepNumberFormats)
        Me.AdxRMenuNumbers.Controls.Add(Me.AdxRBtnNFormGeneral)
        Me.AdxRMenuNumbers.Controls.Add(Me.AdxRBtnNFormCurrency)
        Me.AdxRMenuNumbers.Controls.Add(Me.AdxRBtnNFormPercentage)
        Me.AdxRMenuNumbers.Controls.Add(Me.AdxRBtnNFormMultiple)
        Me.AdxRMenuNumbers.Controls.Add(Me.AdxRBtnNFormDate)
        Me.AdxRMenuNumbers.Controls.Add(Me.AdxRBtnNFormRatio)
        Me.AdxRMenuNumbers.Controls.Add(Me.AdxRBtnNFormCustom)
        Me.AdxRMenuNumbers.Enabled = False
        Me.AdxRMenuNumbers.Glyph = My.Resources.Resources.FormatGeneral_16px
        Me.AdxRMenuNumbers.Id = "adxRibbonMenu_d4d0e8c7b59b4e859612efc9e900530c"
        Me.AdxRMenuNumbers.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRMenuNumbers.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRMenuSepDecimals.Caption = "Decimals"
        Me.AdxRMenuSepDecimals.Id = "adxRibbonMenuSeparator_a6b8ed400251476e81d2ba1f8aa2aaed"
        Me.AdxRMenuSepDecimals.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnDecimalsAdd.Caption = "Add decimal point"
        Me.AdxRBtnDecimalsAdd.Enabled = False
        Me.AdxRBtnDecimalsAdd.Glyph = My.Resources.Resources.DecimalIncrease_16px
        Me.AdxRBtnDecimalsAdd.Id = "adxRibbonButton_ca8bb30bdad74c699e5c6cac8359a3d3"
        Me.AdxRBtnDecimalsAdd.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnDecimalsAdd.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnRemove.Caption = "Remove decimal point"
        Me.AdxRBtnRemove.Enabled = False
        Me.AdxRBtnRemove.Glyph = My.Resources.Resources.DecimalDecrease_16px
        Me.AdxRBtnRemove.Id = "adxRibbonButton_034742a297cd4f58a2823f4a88b73cc9"
        Me.AdxRBtnRemove.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnRemove.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
        Me.AdxRBtnShiftLeft.Caption = "Shift decimal to the left"
        Me.AdxRBtnShiftLeft.Enabled = False
        Me.AdxRBtnShiftLeft.Glyph = My.Resources.Resources.DecimalShiftLeft_16px
        Me.AdxRBtnShiftLeft.Id = "adxRibbonButton_e6f55e65f0664000b0a6c6626099c85d"
        Me.AdxRBtnShiftLeft.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.AdxRBtnShiftLeft.Ribbons = ObroVik.MSO.ADXRibbons.msrExcelWorkbook
    End Sub

End Class
