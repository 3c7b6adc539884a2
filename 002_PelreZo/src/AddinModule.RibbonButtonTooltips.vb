Imports System.Data.SQLite
Imports System.Net.Configuration
Imports ObroVik.MSO
Imports ObroVik.XL
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Imports PelreZo.CustomLib
Imports PelreZo.AppLib
Imports PelreZo.Constants
Imports PelreZo.Enums
Imports PelreZo.ExcelLib
Imports PelreZo.UDFLib

Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

#Region "Ribbon Button Methods"

    ''' <summary>
    ''' Sets the hover help of every ribbon control in three passes. First each numbered button gets
    ''' a "shortcut disabled" title. Then every button whose shortcut is both enabled and non-empty
    ''' gets its shortcut title. Last, every control gets its long description. The order matters
    ''' because the second pass only writes to buttons that qualify, so every other button must
    ''' already hold the disabled text when that pass runs. Each button is tied to one number N,
    ''' which picks My.Settings.AdxShortcutEnabledN, My.Settings.AdxShortcutN and
    ''' VELBENO_Language.ButtonTipN. The same N must be used in the second and third passes, or a button
    ''' would show one command's shortcut next to another command's description.
    ''' </summary>
    Public Sub RibbonButtonTooltipLoad()
        ' One Try covers all three passes, so an exception on any line skips every line after it.
        ' If the second pass fails, the buttons after that point keep the disabled text, and no
        ' control gets a SuperTip from this call. Controls set before the failing line keep their
        ' new values, so the ribbon can end up partly updated.
        Try
            ' Every numbered button is reset here before any shortcut is applied. Without this
            ' pass, a button whose shortcut was switched off or cleared since an earlier run would
            ' keep its old shortcut text, because the second pass never writes to a button that
            ' fails its test. Any button added to the second pass must also be added to this list
            ' for the same reason.
            Me.AdxRBtnSheetsFirst.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnSheetsLast is number 2 in the later passes, so AdxShortcutEnabled2,
            ' AdxShortcut2 and ButtonTip2 belong to it. Each reset line reads
            ' VELBENO_Language.ShortcutDisabledText again, and every numbered button gets that
            ' same value. Changing that one text changes the title of every button the second pass
            ' leaves alone.
            Me.AdxRBtnSheetsLast.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The sheet buttons take numbers 1 to 12 in the order of this list: First 1, Last 2,
            ' Next 3, Previous 4, Choose 5, MoveForward 6, MoveBackward 7, Unhide 8, Hide 9,
            ' HideVeryHidden 10, VeryHiddenSel 11 and VeryHideHidden 12. The second and third
            ' passes use that same mapping.
            Me.AdxRBtnSheetsNext.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnSheetsPrevious.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnSheetsChoose.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnSheetsMoveForward.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnSheetsMoveBackward.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnSheetsUnhide.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnSheetsHide.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnSheetsHideVeryHidden.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnSheetsVeryHiddenSel.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnSheetsVeryHideHidden is number 12, the last sheet button. The row group that
            ' follows starts at 13, so the numbers run on between groups with no gap.
            Me.AdxRBtnSheetsVeryHideHidden.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The three passes list the buttons in the same order: sheets, rows, columns, fill,
            ' font, borders and so on. A button sits at the same position in each pass, which
            ' makes a missing or doubled line easy to spot when the lists are compared.
            Me.AdxRBtnRowInsert.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnRowDelete.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnRowDeleteBlank.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnRowGroup.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnRowUngroup.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnRowExpand.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnRowCollapse.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnRowHide.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnRowUnhide.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The four row replace buttons take 22 to 25: HiddenWithGroupedAll 22,
            ' HiddenWithGroupedSel 23, GroupedWithHiddenAll 24 and GroupedWithHiddenSel 25. The
            ' column versions further down take 37 to 40 in the same order, so a row number plus
            ' 15 gives the matching column number.
            Me.AdxRBtnRowReplaceHiddenWithGroupedAll.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnRowReplaceHiddenWithGroupedSel.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnRowReplaceGroupedWithHiddenAll.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnRowReplaceGroupedWithHiddenSel.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnRowHeightCycle is number 26 and AdxRBtnRowAutofit is 27. Their column
            ' counterparts, WidthCycle and Autofit, are 41 and 42, which again is the row number
            ' plus 15.
            Me.AdxRBtnRowHeightCycle.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnRowAutofit.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnColumnInsert is number 28, the first column button. Worked example of the
            ' plus 15 rule: RowInsert is 13 and 13 + 15 = 28; RowUnhide is 21 and ColumnUnhide is
            ' 36.
            Me.AdxRBtnColumnInsert.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnColumnDelete.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnColumnDeleteBlank.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnColumnGroup.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnColumnUngroup.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnColumnExpand.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnColumnCollapse.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnColumnHide.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnColumnUnhide is number 36. The two lines after the next comment are numbers
            ' 37 and 38.
            Me.AdxRBtnColumnUnhide.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRtnColumnReplaceHiddenWithGroupedAll and AdxRBtnColumnRepalceHiddenWithGroupedSel
            ' are used with exactly these spellings in all three passes. A search built from the
            ' pattern of the neighbouring names will not find them.
            Me.AdxRtnColumnReplaceHiddenWithGroupedAll.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnColumnRepalceHiddenWithGroupedSel.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnColumnReplaceGroupedWithHiddenAll.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnColumnReplaceGroupedWithHiddenSel.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnColumnWidthCycle is number 41. It is reset here like the others, so if
            ' AdxShortcutEnabled41 is False, its title after this call is the disabled text,
            ' whatever was shown before.
            Me.AdxRBtnColumnWidthCycle.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnColumnAutofit.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The fill group starts here with number 43. From this point on, each group's range is
            ' given in a comment in the second pass, and the order here matches those ranges line
            ' for line.
            Me.AdxRBtnFillColorCycle.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFillNone.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFillAlternateColumns.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFillAlternateRows.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnFontColorCycle is number 47, the first font button. AdxRBtnFontWrapText, nine
            ' lines down, is 55.
            Me.AdxRBtnFontColorCycle.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFontColorDefault.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFontStyleCycle.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFontSizeCycle.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFontSizeIncrease.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFontSizeDecrease.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFontUnderlineCycle.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFontCaseStyleCycle.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFontWrapText.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnBorderTop is number 56. The eight border lines run to AdxRBtnBorderColorDef
            ' at 63.
            Me.AdxRBtnBorderTop.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnBorderBottom.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnBorderLeft.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnBorderRight.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnBorderAround.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnBorderClear.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnBorderColor.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnBorderColorDef.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The three alignment buttons are 64, 65 and 66. The two indentation buttons after
            ' them are 67 and 68.
            Me.AdxRBtnAlignmentHorizontal.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnAlignmentVertical.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnAlignmentCenter.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnIndentationLeft.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnIndentationRight.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnDecimalsAdd is 69, AdxRBtnRemove is 70, and the two shift buttons are 71 and
            ' 72.
            Me.AdxRBtnDecimalsAdd.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnRemove.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnShiftLeft.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnShiftRight.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The seven number format buttons run from General at 73 to Custom at 79, in the order
            ' listed here.
            Me.AdxRBtnNFormGeneral.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnNFormCurrency.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnNFormPercentage.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnNFormMultiple.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnNFormDate.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnNFormRatio.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnNFormCustom.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The footnote buttons are 80 to 83: Insert, Delete, Show and Hide.
            Me.AdxRBtnFootnotesInsert.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFootnotesDelete.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFootnotesShow.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFootnotesHide.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnViewZoomIn is 84. The view group ends with AdxRBtnViewSplitCycle at 90. The
            ' two fast fill lines that follow are 91 and 92.
            Me.AdxRBtnViewZoomIn.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnViewZoomOut.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnViewGridlines.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnViewMaximizeView.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnViewResetView.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnViewFreezeCycle.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnViewSplitCycle.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFastFillRight.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFastFillDown.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The formula group runs from AdxRBtnFormulasAuditShowPrecedents at 93 to
            ' AdxRBtnFormulasUnapplyNames at 101. That is nine buttons, so 93 + 8 = 101.
            Me.AdxRBtnFormulasAuditShowPrecedents.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFormulasAuditShowDependents.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFormulasAuditClearArrows.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFormulasWrapError.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFormulasAnchor.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFormulasCommentCell.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFormulasCleanCell.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFormulasFlipSign.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnFormulasUnapplyNames.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The eight note buttons take 102 to 109. The four visibility buttons are the last
            ' four, 106 to 109.
            Me.AdxRBtnNotesAdd.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnNotesApplyFormatting.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnNotesDelete.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnNotesDeleteEmpty.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnNotesVisibilityShowAll.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnNotesVisibilityShowSel.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnNotesVisibilityHideAll.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnNotesVisibilityHideSel.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The page setup buttons are 110 to 113. The timeline chart block after them starts at
            ' 114.
            Me.AdxRBtnPageSetupPrintAreaActive.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnPageSetupPrintAreaAll.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnPageSetupPrintAreaDelete.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnPageSetupPageBreaksCycle.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The reset list is not sorted by setting number. The stacked chart buttons and
            ' AdxRBtnPPTLinksRemove appear in ribbon order here, as they do in the two passes
            ' below.
            Me.AdxRBtnChartsTimelineColumn.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnChartsTimelineLine is 115. The unstacked timeline buttons count up by one
            ' from Column at 114 to Football at 123.
            Me.AdxRBtnChartsTimelineLine.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsTimelineStep.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsTimelineWaterfall.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsTimelineVarAbs.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsTimelineVarRel.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsTimelineVarWat.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsTimelineVarAreaZero.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsTimelineVarAreaNonZero.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsTimelineFootball.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnChartsTimelineStacked is 178 and the next line, Stacked100, is 179. Their
            ' position in this list follows the ribbon, not the number.
            Me.AdxRBtnChartsTimelineStacked.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsTimelineStacked100.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnChartsStructureBar is 124, so the structure block starts right after the
            ' timeline block's last sequential number, 123.
            Me.AdxRBtnChartsStructureBar.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsStructureWaterfall.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsStructureVarAbs.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsStructureVarRel.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsStructureVarWat.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsStructureFootball.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsStructureTornado.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnChartsStructureStacked is 180 and Stacked100 is 181. They sit after Tornado
            ' at 130, like the stacked timeline pair.
            Me.AdxRBtnChartsStructureStacked.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChartsStructureStacked100.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The scale block starts with AdxRBtnScaleChange at 131, then Reset at 132 and Unify
            ' at 133. The nine relative and fixed pairs follow.
            Me.AdxRBtnScaleChange.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleReset.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleUnify.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnScaleRelative1 is 134. Using the pair rule, Relative3 is 132 + 6 = 138 and
            ' Fixed3 is 133 + 6 = 139.
            Me.AdxRBtnScaleRelative1.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleFixed1.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleRelative2.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleFixed2.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleRelative3.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleFixed3.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleRelative4.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleFixed4.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleRelative5.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleFixed5.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleRelative6.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleFixed6.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleRelative7.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleFixed7.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleRelative8.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleFixed8.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleRelative9.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleFixed9.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnRemoveScaleGroup is 152 and AdxRBtnScaleGroups is 153. These two come after
            ' the last pair, Fixed9 at 151.
            Me.AdxRBtnRemoveScaleGroup.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnScaleGroups.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnSelectChartsAll is 154 and AdxRBtnChangeSource is 155.
            Me.AdxRBtnSelectChartsAll.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnChangeSource.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The size buttons run from CopyToRange at 156 to ResizeCustom at 162, in the order
            ' listed.
            Me.AdxRBtnSizeCopyToRange.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnSizeCheck.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnSizeResize.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnSizeResizeDef.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnSizeAlignLeft.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnSizeAlignTop.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnSizeResizeCustom.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnFormat is 163, then Labels 164, VarLineAdd 165, VarLineEdit 166 and Table
            ' 167.
            Me.AdxRBtnFormat.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnLabels.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnVarLineAdd.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnVarLineEdit.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnTable.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The export buttons are 168 and 169. AdxRBtnPPTcopy and AdxRBtnPPTlink are 170 and
            ' 171.
            Me.AdxRBtnExportPDF.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnExportImage.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnPPTcopy.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnPPTlink.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnPPTLinksRemove is 182, the highest number in use. It is reset here like any
            ' other numbered button, so a disabled setting 182 leaves the disabled text on it.
            Me.AdxRBtnPPTLinksRemove.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' The comment buttons start at 172 with AdxRBtnCommentAdd and end at 176 with
            ' AdxRBtnCommentAlignTop. AdxRBtnLibrary, after them, is 177.
            Me.AdxRBtnCommentAdd.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnCommentNumberAdd.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnCommentMarkingAdd.ScreenTip = VELBENO_Language.ShortcutDisabledText
            Me.AdxRBtnCommentAlignLeft.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnCommentAlignTop is 176. Counting the lines of this reset list gives 182, one
            ' for each number from 1 to 182.
            Me.AdxRBtnCommentAlignTop.ScreenTip = VELBENO_Language.ShortcutDisabledText
            ' AdxRBtnLibrary is the last numbered button. AdxRBtnActiveStyle,
            ' AdxRBtnOthersSettings, AdxRBtnOthersLicense and AdxRCheckAutoScale are not in this
            ' list; they get fixed titles below instead.
            Me.AdxRBtnLibrary.ScreenTip = VELBENO_Language.ShortcutDisabledText
            '
            'Add shortcuts to existing screentips
            '
            ''Others            
            Me.AdxRBtnActiveStyle.ScreenTip = VELBENO_Language.ShortcutTextActiveStyle
            ' Like the line above, these titles come straight from VELBENO_Language on every run. No
            ' AdxShortcutEnabledN or AdxShortcutN setting is read for these four controls, so what
            ' the user configured has no effect on them in this method.
            Me.AdxRBtnOthersSettings.ScreenTip = VELBENO_Language.ShortcutTextSettings
            ' Each of these titles is assigned once per call. No shortcut text is added to them,
            ' so what they show depends only on the current VELBENO_Language values.
            Me.AdxRBtnOthersLicense.ScreenTip = VELBENO_Language.ShortcutTextLicense
            ' AdxRCheckAutoScale is set through the same ScreenTip and SuperTip properties as the
            ' buttons, and it gets ButtonTipSpecial4 in the third pass.
            Me.AdxRCheckAutoScale.ScreenTip = VELBENO_Language.ShortcutTextAutoScale
            '
            ''Regular buttons
            If My.Settings.AdxShortcutEnabled1 = True And My.Settings.AdxShortcut1 <> "" Then
                ' Reached only when setting 1 is enabled and holds text. VB's <> on strings treats
                ' Nothing as "", so a shortcut that is Nothing is skipped just like an empty one,
                ' and the button keeps its disabled title. No separator is added between
                ' ShortcutText and the key text, so any space or colon must be part of
                ' ShortcutText. For example, if ShortcutText were "Shortcut: " and AdxShortcut1
                ' held "Ctrl+Alt+1", the title would read "Shortcut: Ctrl+Alt+1".
                Me.AdxRBtnSheetsFirst.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut1
            End If

            ' The same two-part test repeats for every N. Enabled alone is not enough, and a
            ' stored key text alone is not enough either; both must hold, or the title from the
            ' first pass stays. And evaluates both operands, so AdxShortcutN is read even when the
            ' shortcut is disabled. With two plain setting reads the result matches a
            ' short-circuit test.
            If My.Settings.AdxShortcutEnabled2 = True And My.Settings.AdxShortcut2 <> "" Then
                ' Worked cases for number 2. If Enabled2 is True and AdxShortcut2 is "", the test
                ' fails and SheetsLast keeps the disabled text. If Enabled2 is False and
                ' AdxShortcut2 holds text, the test also fails. Only when both are set is the
                ' ScreenTip written a second time in this call. The second write replaces the
                ' first.
                Me.AdxRBtnSheetsLast.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut2
            End If

            ' A shortcut that holds only a space passes the test, because " " <> "" is True.
            ' SheetsNext would then show ShortcutText followed by that space. The stored key text
            ' is shown as it is; nothing here checks it.
            If My.Settings.AdxShortcutEnabled3 = True And My.Settings.AdxShortcut3 <> "" Then
                Me.AdxRBtnSheetsNext.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut3
            End If

            If My.Settings.AdxShortcutEnabled4 = True And My.Settings.AdxShortcut4 <> "" Then
                Me.AdxRBtnSheetsPrevious.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut4
            End If

            If My.Settings.AdxShortcutEnabled5 = True And My.Settings.AdxShortcut5 <> "" Then
                ' Nothing here compares the stored key texts with each other. If AdxShortcut5 and
                ' another AdxShortcutN hold the same text and both are enabled, both buttons show
                ' the same shortcut in their titles.
                Me.AdxRBtnSheetsChoose.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut5
            End If

            If My.Settings.AdxShortcutEnabled6 = True And My.Settings.AdxShortcut6 <> "" Then
                Me.AdxRBtnSheetsMoveForward.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut6
            End If

            If My.Settings.AdxShortcutEnabled7 = True And My.Settings.AdxShortcut7 <> "" Then
                Me.AdxRBtnSheetsMoveBackward.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut7
            End If

            If My.Settings.AdxShortcutEnabled8 = True And My.Settings.AdxShortcut8 <> "" Then
                ' Number 8, AdxRBtnSheetsUnhide. Because ShortcutText is joined with &, a
                ' ShortcutText of Nothing adds nothing, and the title would be only the stored key
                ' text.
                Me.AdxRBtnSheetsUnhide.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut8
            End If

            If My.Settings.AdxShortcutEnabled9 = True And My.Settings.AdxShortcut9 <> "" Then
                Me.AdxRBtnSheetsHide.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut9
            End If

            If My.Settings.AdxShortcutEnabled10 = True And My.Settings.AdxShortcut10 <> "" Then
                ' Number 10 is read directly from its own pair of properties. No loop or lookup
                ' connects the number to the button, so moving a line to another button is the
                ' only thing that changes the mapping.
                Me.AdxRBtnSheetsHideVeryHidden.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut10
            End If

            If My.Settings.AdxShortcutEnabled11 = True And My.Settings.AdxShortcut11 <> "" Then
                Me.AdxRBtnSheetsVeryHiddenSel.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut11
            End If

            If My.Settings.AdxShortcutEnabled12 = True And My.Settings.AdxShortcut12 <> "" Then
                ' Number 12 closes the sheet group of the second pass. Reading each setting here
                ' takes its value at call time, so calling this method again after settings change
                ' brings the titles up to date.
                Me.AdxRBtnSheetsVeryHideHidden.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut12
            End If

            If My.Settings.AdxShortcutEnabled13 = True And My.Settings.AdxShortcut13 <> "" Then
                ' Row buttons use numbers 13 to 27, in the same order as the reset list.
                Me.AdxRBtnRowInsert.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut13
            End If

            If My.Settings.AdxShortcutEnabled14 = True And My.Settings.AdxShortcut14 <> "" Then
                ' Number 14, AdxRBtnRowDelete. When Enabled14 is True and AdxShortcut14 has text,
                ' the title becomes ShortcutText plus that text, replacing the reset value.
                Me.AdxRBtnRowDelete.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut14
            End If

            If My.Settings.AdxShortcutEnabled15 = True And My.Settings.AdxShortcut15 <> "" Then
                Me.AdxRBtnRowDeleteBlank.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut15
            End If

            If My.Settings.AdxShortcutEnabled16 = True And My.Settings.AdxShortcut16 <> "" Then
                Me.AdxRBtnRowGroup.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut16
            End If

            If My.Settings.AdxShortcutEnabled17 = True And My.Settings.AdxShortcut17 <> "" Then
                Me.AdxRBtnRowUngroup.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut17
            End If

            If My.Settings.AdxShortcutEnabled18 = True And My.Settings.AdxShortcut18 <> "" Then
                Me.AdxRBtnRowExpand.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut18
            End If

            If My.Settings.AdxShortcutEnabled19 = True And My.Settings.AdxShortcut19 <> "" Then
                Me.AdxRBtnRowCollapse.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut19
            End If

            If My.Settings.AdxShortcutEnabled20 = True And My.Settings.AdxShortcut20 <> "" Then
                Me.AdxRBtnRowHide.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut20
            End If

            If My.Settings.AdxShortcutEnabled21 = True And My.Settings.AdxShortcut21 <> "" Then
                Me.AdxRBtnRowUnhide.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut21
            End If

            If My.Settings.AdxShortcutEnabled22 = True And My.Settings.AdxShortcut22 <> "" Then
                ' Number 22 is the first row replace button. Its column twin, number 37, is
                ' further down under the spelling AdxRtnColumnReplaceHiddenWithGroupedAll.
                Me.AdxRBtnRowReplaceHiddenWithGroupedAll.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut22
            End If

            If My.Settings.AdxShortcutEnabled23 = True And My.Settings.AdxShortcut23 <> "" Then
                Me.AdxRBtnRowReplaceHiddenWithGroupedSel.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut23
            End If

            If My.Settings.AdxShortcutEnabled24 = True And My.Settings.AdxShortcut24 <> "" Then
                Me.AdxRBtnRowReplaceGroupedWithHiddenAll.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut24
            End If

            If My.Settings.AdxShortcutEnabled25 = True And My.Settings.AdxShortcut25 <> "" Then
                Me.AdxRBtnRowReplaceGroupedWithHiddenSel.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut25
            End If

            If My.Settings.AdxShortcutEnabled26 = True And My.Settings.AdxShortcut26 <> "" Then
                Me.AdxRBtnRowHeightCycle.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut26
            End If

            If My.Settings.AdxShortcutEnabled27 = True And My.Settings.AdxShortcut27 <> "" Then
                ' Number 27, AdxRBtnRowAutofit, is the last row button. A title written here is
                ' not touched again by the SuperTip pass, which writes only the description.
                Me.AdxRBtnRowAutofit.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut27
            End If

            If My.Settings.AdxShortcutEnabled28 = True And My.Settings.AdxShortcut28 <> "" Then
                ' Column buttons use 28 to 42, matching the row buttons one for one in layout:
                ' insert, delete, delete blank, group, ungroup, expand, collapse, hide, unhide,
                ' the four replace buttons, then the cycle and autofit buttons.
                Me.AdxRBtnColumnInsert.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut28
            End If

            If My.Settings.AdxShortcutEnabled29 = True And My.Settings.AdxShortcut29 <> "" Then
                ' Number 29, AdxRBtnColumnDelete, mirrors number 14 for rows.
                Me.AdxRBtnColumnDelete.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut29
            End If

            If My.Settings.AdxShortcutEnabled30 = True And My.Settings.AdxShortcut30 <> "" Then
                Me.AdxRBtnColumnDeleteBlank.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut30
            End If

            If My.Settings.AdxShortcutEnabled31 = True And My.Settings.AdxShortcut31 <> "" Then
                Me.AdxRBtnColumnGroup.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut31
            End If

            If My.Settings.AdxShortcutEnabled32 = True And My.Settings.AdxShortcut32 <> "" Then
                Me.AdxRBtnColumnUngroup.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut32
            End If

            If My.Settings.AdxShortcutEnabled33 = True And My.Settings.AdxShortcut33 <> "" Then
                Me.AdxRBtnColumnExpand.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut33
            End If

            If My.Settings.AdxShortcutEnabled34 = True And My.Settings.AdxShortcut34 <> "" Then
                Me.AdxRBtnColumnCollapse.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut34
            End If

            If My.Settings.AdxShortcutEnabled35 = True And My.Settings.AdxShortcut35 <> "" Then
                Me.AdxRBtnColumnHide.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut35
            End If

            If My.Settings.AdxShortcutEnabled36 = True And My.Settings.AdxShortcut36 <> "" Then
                Me.AdxRBtnColumnUnhide.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut36
            End If

            If My.Settings.AdxShortcutEnabled37 = True And My.Settings.AdxShortcut37 <> "" Then
                ' Number 37 belongs to AdxRtnColumnReplaceHiddenWithGroupedAll. The setting names
                ' keep the regular AdxShortcutEnabled37 and AdxShortcut37 pattern even though the
                ' control name differs from its neighbours.
                Me.AdxRtnColumnReplaceHiddenWithGroupedAll.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut37
            End If

            If My.Settings.AdxShortcutEnabled38 = True And My.Settings.AdxShortcut38 <> "" Then
                ' Number 38 writes to AdxRBtnColumnRepalceHiddenWithGroupedSel. The first-pass
                ' reset and ButtonTip38 in the third pass go to that same control name.
                Me.AdxRBtnColumnRepalceHiddenWithGroupedSel.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut38
            End If

            If My.Settings.AdxShortcutEnabled39 = True And My.Settings.AdxShortcut39 <> "" Then
                Me.AdxRBtnColumnReplaceGroupedWithHiddenAll.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut39
            End If

            If My.Settings.AdxShortcutEnabled40 = True And My.Settings.AdxShortcut40 <> "" Then
                Me.AdxRBtnColumnReplaceGroupedWithHiddenSel.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut40
            End If

            If My.Settings.AdxShortcutEnabled41 = True And My.Settings.AdxShortcut41 <> "" Then
                Me.AdxRBtnColumnWidthCycle.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut41
            End If

            If My.Settings.AdxShortcutEnabled42 = True And My.Settings.AdxShortcut42 <> "" Then
                ' Number 42, AdxRBtnColumnAutofit, ends the column group. Compared with number 27,
                ' the row autofit, the difference is 15, as for every row and column pair.
                Me.AdxRBtnColumnAutofit.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut42
            End If

            If My.Settings.AdxShortcutEnabled43 = True And My.Settings.AdxShortcut43 <> "" Then
                ' Fill buttons use 43 to 46.
                Me.AdxRBtnFillColorCycle.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut43
            End If

            If My.Settings.AdxShortcutEnabled44 = True And My.Settings.AdxShortcut44 <> "" Then
                Me.AdxRBtnFillNone.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut44
            End If

            If My.Settings.AdxShortcutEnabled45 = True And My.Settings.AdxShortcut45 <> "" Then
                Me.AdxRBtnFillAlternateColumns.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut45
            End If

            If My.Settings.AdxShortcutEnabled46 = True And My.Settings.AdxShortcut46 <> "" Then
                ' Number 46, AdxRBtnFillAlternateRows, is the last fill button. Number 45, just
                ' above, is the alternate columns button, so the columns button comes before the
                ' rows button here.
                Me.AdxRBtnFillAlternateRows.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut46
            End If

            If My.Settings.AdxShortcutEnabled47 = True And My.Settings.AdxShortcut47 <> "" Then
                ' Font buttons use 47 to 55.
                Me.AdxRBtnFontColorCycle.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut47
            End If

            If My.Settings.AdxShortcutEnabled48 = True And My.Settings.AdxShortcut48 <> "" Then
                Me.AdxRBtnFontColorDefault.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut48
            End If

            If My.Settings.AdxShortcutEnabled49 = True And My.Settings.AdxShortcut49 <> "" Then
                Me.AdxRBtnFontStyleCycle.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut49
            End If

            If My.Settings.AdxShortcutEnabled50 = True And My.Settings.AdxShortcut50 <> "" Then
                Me.AdxRBtnFontSizeCycle.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut50
            End If

            If My.Settings.AdxShortcutEnabled51 = True And My.Settings.AdxShortcut51 <> "" Then
                ' Number 51, AdxRBtnFontSizeIncrease, and number 52, Decrease, are checked
                ' separately. Enabling one shortcut does not affect the other button's title.
                Me.AdxRBtnFontSizeIncrease.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut51
            End If

            If My.Settings.AdxShortcutEnabled52 = True And My.Settings.AdxShortcut52 <> "" Then
                Me.AdxRBtnFontSizeDecrease.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut52
            End If

            If My.Settings.AdxShortcutEnabled53 = True And My.Settings.AdxShortcut53 <> "" Then
                Me.AdxRBtnFontUnderlineCycle.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut53
            End If

            If My.Settings.AdxShortcutEnabled54 = True And My.Settings.AdxShortcut54 <> "" Then
                Me.AdxRBtnFontCaseStyleCycle.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut54
            End If

            If My.Settings.AdxShortcutEnabled55 = True And My.Settings.AdxShortcut55 <> "" Then
                ' Number 55, AdxRBtnFontWrapText, ends the font group that started at 47. That
                ' gives nine numbers, 55 - 47 + 1.
                Me.AdxRBtnFontWrapText.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut55
            End If

            If My.Settings.AdxShortcutEnabled56 = True And My.Settings.AdxShortcut56 <> "" Then
                ' Border buttons use 56 to 63.
                Me.AdxRBtnBorderTop.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut56
            End If

            If My.Settings.AdxShortcutEnabled57 = True And My.Settings.AdxShortcut57 <> "" Then
                Me.AdxRBtnBorderBottom.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut57
            End If

            If My.Settings.AdxShortcutEnabled58 = True And My.Settings.AdxShortcut58 <> "" Then
                Me.AdxRBtnBorderLeft.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut58
            End If

            If My.Settings.AdxShortcutEnabled59 = True And My.Settings.AdxShortcut59 <> "" Then
                Me.AdxRBtnBorderRight.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut59
            End If

            If My.Settings.AdxShortcutEnabled60 = True And My.Settings.AdxShortcut60 <> "" Then
                Me.AdxRBtnBorderAround.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut60
            End If

            If My.Settings.AdxShortcutEnabled61 = True And My.Settings.AdxShortcut61 <> "" Then
                Me.AdxRBtnBorderClear.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut61
            End If

            If My.Settings.AdxShortcutEnabled62 = True And My.Settings.AdxShortcut62 <> "" Then
                Me.AdxRBtnBorderColor.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut62
            End If

            If My.Settings.AdxShortcutEnabled63 = True And My.Settings.AdxShortcut63 <> "" Then
                ' Number 63, AdxRBtnBorderColorDef, ends the border group. Its neighbour, number
                ' 62, is AdxRBtnBorderColor.
                Me.AdxRBtnBorderColorDef.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut63
            End If

            If My.Settings.AdxShortcutEnabled64 = True And My.Settings.AdxShortcut64 <> "" Then
                ' Alignment uses 64 to 66 and indentation uses 67 and 68.
                Me.AdxRBtnAlignmentHorizontal.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut64
            End If

            If My.Settings.AdxShortcutEnabled65 = True And My.Settings.AdxShortcut65 <> "" Then
                Me.AdxRBtnAlignmentVertical.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut65
            End If

            If My.Settings.AdxShortcutEnabled66 = True And My.Settings.AdxShortcut66 <> "" Then
                Me.AdxRBtnAlignmentCenter.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut66
            End If

            If My.Settings.AdxShortcutEnabled67 = True And My.Settings.AdxShortcut67 <> "" Then
                Me.AdxRBtnIndentationLeft.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut67
            End If

            If My.Settings.AdxShortcutEnabled68 = True And My.Settings.AdxShortcut68 <> "" Then
                ' Number 68, AdxRBtnIndentationRight. The indentation pair follows the three
                ' alignment numbers without a gap.
                Me.AdxRBtnIndentationRight.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut68
            End If

            If My.Settings.AdxShortcutEnabled69 = True And My.Settings.AdxShortcut69 <> "" Then
                ' Numbers 69 to 72 cover the decimals, remove and shift buttons.
                Me.AdxRBtnDecimalsAdd.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut69
            End If

            If My.Settings.AdxShortcutEnabled70 = True And My.Settings.AdxShortcut70 <> "" Then
                Me.AdxRBtnRemove.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut70
            End If

            If My.Settings.AdxShortcutEnabled71 = True And My.Settings.AdxShortcut71 <> "" Then
                Me.AdxRBtnShiftLeft.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut71
            End If

            If My.Settings.AdxShortcutEnabled72 = True And My.Settings.AdxShortcut72 <> "" Then
                ' Number 72, AdxRBtnShiftRight, is the last of the 69 to 72 block. The number
                ' format group starts at 73.
                Me.AdxRBtnShiftRight.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut72
            End If

            If My.Settings.AdxShortcutEnabled73 = True And My.Settings.AdxShortcut73 <> "" Then
                ' Number format buttons use 73 to 79.
                Me.AdxRBtnNFormGeneral.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut73
            End If

            If My.Settings.AdxShortcutEnabled74 = True And My.Settings.AdxShortcut74 <> "" Then
                Me.AdxRBtnNFormCurrency.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut74
            End If

            If My.Settings.AdxShortcutEnabled75 = True And My.Settings.AdxShortcut75 <> "" Then
                Me.AdxRBtnNFormPercentage.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut75
            End If

            If My.Settings.AdxShortcutEnabled76 = True And My.Settings.AdxShortcut76 <> "" Then
                Me.AdxRBtnNFormMultiple.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut76
            End If

            If My.Settings.AdxShortcutEnabled77 = True And My.Settings.AdxShortcut77 <> "" Then
                Me.AdxRBtnNFormDate.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut77
            End If

            If My.Settings.AdxShortcutEnabled78 = True And My.Settings.AdxShortcut78 <> "" Then
                Me.AdxRBtnNFormRatio.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut78
            End If

            If My.Settings.AdxShortcutEnabled79 = True And My.Settings.AdxShortcut79 <> "" Then
                ' Number 79, AdxRBtnNFormCustom, is the last number format button. General at 73
                ' plus six gives 79, matching the seven buttons in that group.
                Me.AdxRBtnNFormCustom.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut79
            End If

            If My.Settings.AdxShortcutEnabled80 = True And My.Settings.AdxShortcut80 <> "" Then
                ' Footnote buttons use 80 to 83.
                Me.AdxRBtnFootnotesInsert.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut80
            End If

            If My.Settings.AdxShortcutEnabled81 = True And My.Settings.AdxShortcut81 <> "" Then
                Me.AdxRBtnFootnotesDelete.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut81
            End If

            If My.Settings.AdxShortcutEnabled82 = True And My.Settings.AdxShortcut82 <> "" Then
                Me.AdxRBtnFootnotesShow.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut82
            End If

            If My.Settings.AdxShortcutEnabled83 = True And My.Settings.AdxShortcut83 <> "" Then
                ' Number 83, AdxRBtnFootnotesHide, ends the footnote group. Number 82 above is
                ' Show.
                Me.AdxRBtnFootnotesHide.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut83
            End If

            If My.Settings.AdxShortcutEnabled84 = True And My.Settings.AdxShortcut84 <> "" Then
                ' View buttons use 84 to 90 and fast fill uses 91 and 92.
                Me.AdxRBtnViewZoomIn.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut84
            End If

            If My.Settings.AdxShortcutEnabled85 = True And My.Settings.AdxShortcut85 <> "" Then
                Me.AdxRBtnViewZoomOut.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut85
            End If

            If My.Settings.AdxShortcutEnabled86 = True And My.Settings.AdxShortcut86 <> "" Then
                Me.AdxRBtnViewGridlines.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut86
            End If

            If My.Settings.AdxShortcutEnabled87 = True And My.Settings.AdxShortcut87 <> "" Then
                Me.AdxRBtnViewMaximizeView.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut87
            End If

            If My.Settings.AdxShortcutEnabled88 = True And My.Settings.AdxShortcut88 <> "" Then
                Me.AdxRBtnViewResetView.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut88
            End If

            If My.Settings.AdxShortcutEnabled89 = True And My.Settings.AdxShortcut89 <> "" Then
                Me.AdxRBtnViewFreezeCycle.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut89
            End If

            If My.Settings.AdxShortcutEnabled90 = True And My.Settings.AdxShortcut90 <> "" Then
                ' Number 90, AdxRBtnViewSplitCycle, is the last view button. Freeze at 89 and
                ' Split at 90 are separate settings.
                Me.AdxRBtnViewSplitCycle.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut90
            End If

            If My.Settings.AdxShortcutEnabled91 = True And My.Settings.AdxShortcut91 <> "" Then
                Me.AdxRBtnFastFillRight.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut91
            End If

            If My.Settings.AdxShortcutEnabled92 = True And My.Settings.AdxShortcut92 <> "" Then
                ' Number 92, AdxRBtnFastFillDown, ends the fast fill pair. The formula group
                ' begins at 93.
                Me.AdxRBtnFastFillDown.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut92
            End If

            If My.Settings.AdxShortcutEnabled93 = True And My.Settings.AdxShortcut93 <> "" Then
                ' Formula buttons use 93 to 101.
                Me.AdxRBtnFormulasAuditShowPrecedents.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut93
            End If

            If My.Settings.AdxShortcutEnabled94 = True And My.Settings.AdxShortcut94 <> "" Then
                Me.AdxRBtnFormulasAuditShowDependents.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut94
            End If

            If My.Settings.AdxShortcutEnabled95 = True And My.Settings.AdxShortcut95 <> "" Then
                Me.AdxRBtnFormulasAuditClearArrows.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut95
            End If

            If My.Settings.AdxShortcutEnabled96 = True And My.Settings.AdxShortcut96 <> "" Then
                Me.AdxRBtnFormulasWrapError.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut96
            End If

            If My.Settings.AdxShortcutEnabled97 = True And My.Settings.AdxShortcut97 <> "" Then
                Me.AdxRBtnFormulasAnchor.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut97
            End If

            If My.Settings.AdxShortcutEnabled98 = True And My.Settings.AdxShortcut98 <> "" Then
                Me.AdxRBtnFormulasCommentCell.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut98
            End If

            If My.Settings.AdxShortcutEnabled99 = True And My.Settings.AdxShortcut99 <> "" Then
                Me.AdxRBtnFormulasCleanCell.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut99
            End If

            If My.Settings.AdxShortcutEnabled100 = True And My.Settings.AdxShortcut100 <> "" Then
                Me.AdxRBtnFormulasFlipSign.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut100
            End If

            If My.Settings.AdxShortcutEnabled101 = True And My.Settings.AdxShortcut101 <> "" Then
                ' Number 101 is the first number with three digits in this sequence. The setting
                ' and tip names simply carry on, as in AdxShortcutEnabled101 and ButtonTip101.
                Me.AdxRBtnFormulasUnapplyNames.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut101
            End If

            If My.Settings.AdxShortcutEnabled102 = True And My.Settings.AdxShortcut102 <> "" Then
                ' Note buttons use 102 to 109.
                Me.AdxRBtnNotesAdd.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut102
            End If

            If My.Settings.AdxShortcutEnabled103 = True And My.Settings.AdxShortcut103 <> "" Then
                Me.AdxRBtnNotesApplyFormatting.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut103
            End If

            If My.Settings.AdxShortcutEnabled104 = True And My.Settings.AdxShortcut104 <> "" Then
                Me.AdxRBtnNotesDelete.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut104
            End If

            If My.Settings.AdxShortcutEnabled105 = True And My.Settings.AdxShortcut105 <> "" Then
                Me.AdxRBtnNotesDeleteEmpty.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut105
            End If

            If My.Settings.AdxShortcutEnabled106 = True And My.Settings.AdxShortcut106 <> "" Then
                Me.AdxRBtnNotesVisibilityShowAll.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut106
            End If

            If My.Settings.AdxShortcutEnabled107 = True And My.Settings.AdxShortcut107 <> "" Then
                Me.AdxRBtnNotesVisibilityShowSel.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut107
            End If

            If My.Settings.AdxShortcutEnabled108 = True And My.Settings.AdxShortcut108 <> "" Then
                Me.AdxRBtnNotesVisibilityHideAll.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut108
            End If

            If My.Settings.AdxShortcutEnabled109 = True And My.Settings.AdxShortcut109 <> "" Then
                ' Number 109, AdxRBtnNotesVisibilityHideSel, is the last note button. The Sel and
                ' All variants alternate: ShowAll 106, ShowSel 107, HideAll 108 and HideSel 109.
                Me.AdxRBtnNotesVisibilityHideSel.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut109
            End If

            If My.Settings.AdxShortcutEnabled110 = True And My.Settings.AdxShortcut110 <> "" Then
                ' Page setup buttons use 110 to 113.
                Me.AdxRBtnPageSetupPrintAreaActive.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut110
            End If

            If My.Settings.AdxShortcutEnabled111 = True And My.Settings.AdxShortcut111 <> "" Then
                Me.AdxRBtnPageSetupPrintAreaAll.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut111
            End If

            If My.Settings.AdxShortcutEnabled112 = True And My.Settings.AdxShortcut112 <> "" Then
                Me.AdxRBtnPageSetupPrintAreaDelete.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut112
            End If

            If My.Settings.AdxShortcutEnabled113 = True And My.Settings.AdxShortcut113 <> "" Then
                ' Number 113, AdxRBtnPageSetupPageBreaksCycle, ends the page setup group. The next
                ' test reads setting 114.
                Me.AdxRBtnPageSetupPageBreaksCycle.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut113
            End If

            If My.Settings.AdxShortcutEnabled114 = True And My.Settings.AdxShortcut114 <> "" Then
                ' Timeline chart buttons use 114 to 123, and the two stacked variants use 178 and
                ' 179 further down.
                Me.AdxRBtnChartsTimelineColumn.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut114
            End If

            If My.Settings.AdxShortcutEnabled115 = True And My.Settings.AdxShortcut115 <> "" Then
                Me.AdxRBtnChartsTimelineLine.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut115
            End If

            If My.Settings.AdxShortcutEnabled116 = True And My.Settings.AdxShortcut116 <> "" Then
                Me.AdxRBtnChartsTimelineStep.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut116
            End If

            If My.Settings.AdxShortcutEnabled117 = True And My.Settings.AdxShortcut117 <> "" Then
                Me.AdxRBtnChartsTimelineWaterfall.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut117
            End If

            If My.Settings.AdxShortcutEnabled118 = True And My.Settings.AdxShortcut118 <> "" Then
                Me.AdxRBtnChartsTimelineVarAbs.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut118
            End If

            If My.Settings.AdxShortcutEnabled119 = True And My.Settings.AdxShortcut119 <> "" Then
                Me.AdxRBtnChartsTimelineVarRel.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut119
            End If

            If My.Settings.AdxShortcutEnabled120 = True And My.Settings.AdxShortcut120 <> "" Then
                Me.AdxRBtnChartsTimelineVarWat.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut120
            End If

            If My.Settings.AdxShortcutEnabled121 = True And My.Settings.AdxShortcut121 <> "" Then
                Me.AdxRBtnChartsTimelineVarAreaZero.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut121
            End If

            If My.Settings.AdxShortcutEnabled122 = True And My.Settings.AdxShortcut122 <> "" Then
                Me.AdxRBtnChartsTimelineVarAreaNonZero.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut122
            End If

            If My.Settings.AdxShortcutEnabled123 = True And My.Settings.AdxShortcut123 <> "" Then
                ' Number 123, AdxRBtnChartsTimelineFootball, is the last sequential timeline
                ' number. The next two tests skip ahead to 178 and 179 before the list returns to
                ' 124.
                Me.AdxRBtnChartsTimelineFootball.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut123
            End If

            ' The stacked timeline buttons carry 178 and 179, although they sit between 123 and
            ' 124 in this list. Each number is part of the setting names, so values stored under
            ' AdxShortcutEnabled178 and AdxShortcut178 belong to this button. Renumbering the
            ' buttons to close the gap would hand stored shortcuts to different buttons.
            If My.Settings.AdxShortcutEnabled178 = True And My.Settings.AdxShortcut178 <> "" Then
                ' With Enabled178 True and AdxShortcut178 holding text, the stacked timeline
                ' button shows that text. Setting 124, by contrast, belongs to the structure bar
                ' button below, not to this one.
                Me.AdxRBtnChartsTimelineStacked.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut178
            End If

            If My.Settings.AdxShortcutEnabled179 = True And My.Settings.AdxShortcut179 <> "" Then
                ' Number 179 is the last of the out-of-sequence timeline pair. Like every other
                ' test, it writes only when both its settings qualify.
                Me.AdxRBtnChartsTimelineStacked100.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut179
            End If

            ' Back to the main sequence: structure chart buttons use 124 to 130.
            If My.Settings.AdxShortcutEnabled124 = True And My.Settings.AdxShortcut124 <> "" Then
                ' Number 124, AdxRBtnChartsStructureBar. The structure group runs to Tornado at
                ' 130, seven buttons in a row.
                Me.AdxRBtnChartsStructureBar.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut124
            End If

            If My.Settings.AdxShortcutEnabled125 = True And My.Settings.AdxShortcut125 <> "" Then
                Me.AdxRBtnChartsStructureWaterfall.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut125
            End If

            If My.Settings.AdxShortcutEnabled126 = True And My.Settings.AdxShortcut126 <> "" Then
                Me.AdxRBtnChartsStructureVarAbs.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut126
            End If

            If My.Settings.AdxShortcutEnabled127 = True And My.Settings.AdxShortcut127 <> "" Then
                Me.AdxRBtnChartsStructureVarRel.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut127
            End If

            If My.Settings.AdxShortcutEnabled128 = True And My.Settings.AdxShortcut128 <> "" Then
                Me.AdxRBtnChartsStructureVarWat.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut128
            End If

            If My.Settings.AdxShortcutEnabled129 = True And My.Settings.AdxShortcut129 <> "" Then
                Me.AdxRBtnChartsStructureFootball.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut129
            End If

            If My.Settings.AdxShortcutEnabled130 = True And My.Settings.AdxShortcut130 <> "" Then
                ' Number 130, AdxRBtnChartsStructureTornado, is the last sequential structure
                ' number. The stacked pair, 180 and 181, comes next.
                Me.AdxRBtnChartsStructureTornado.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut130
            End If

            ' The stacked structure buttons use 180 and 181, for the same reason as 178 and 179
            ' above.
            If My.Settings.AdxShortcutEnabled180 = True And My.Settings.AdxShortcut180 <> "" Then
                ' Number 180 writes to AdxRBtnChartsStructureStacked. Numbers 178 to 181 go to the
                ' four stacked chart buttons, two timeline and two structure.
                Me.AdxRBtnChartsStructureStacked.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut180
            End If

            If My.Settings.AdxShortcutEnabled181 = True And My.Settings.AdxShortcut181 <> "" Then
                ' Number 181, AdxRBtnChartsStructureStacked100. After this the list goes back to
                ' 131.
                Me.AdxRBtnChartsStructureStacked100.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut181
            End If

            ' Scale buttons start at 131 and run to 153.
            If My.Settings.AdxShortcutEnabled131 = True And My.Settings.AdxShortcut131 <> "" Then
                ' Number 131, AdxRBtnScaleChange, starts the scale group. It continues without a
                ' gap through Reset at 132 and Unify at 133.
                Me.AdxRBtnScaleChange.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut131
            End If

            If My.Settings.AdxShortcutEnabled132 = True And My.Settings.AdxShortcut132 <> "" Then
                Me.AdxRBtnScaleReset.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut132
            End If

            If My.Settings.AdxShortcutEnabled133 = True And My.Settings.AdxShortcut133 <> "" Then
                Me.AdxRBtnScaleUnify.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut133
            End If

            If My.Settings.AdxShortcutEnabled134 = True And My.Settings.AdxShortcut134 <> "" Then
                ' Relative and fixed buttons come in pairs. Relative K uses 132 + 2K and Fixed K
                ' uses 133 + 2K, so K = 1 gives 134 and 135, K = 5 gives 142 and 143, and K = 9
                ' gives 150 and 151.
                Me.AdxRBtnScaleRelative1.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut134
            End If

            If My.Settings.AdxShortcutEnabled135 = True And My.Settings.AdxShortcut135 <> "" Then
                ' Number 135 is Fixed1, one above Relative1's 134. Every fixed button's number is
                ' its relative partner's number plus one.
                Me.AdxRBtnScaleFixed1.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut135
            End If

            If My.Settings.AdxShortcutEnabled136 = True And My.Settings.AdxShortcut136 <> "" Then
                Me.AdxRBtnScaleRelative2.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut136
            End If

            If My.Settings.AdxShortcutEnabled137 = True And My.Settings.AdxShortcut137 <> "" Then
                Me.AdxRBtnScaleFixed2.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut137
            End If

            If My.Settings.AdxShortcutEnabled138 = True And My.Settings.AdxShortcut138 <> "" Then
                Me.AdxRBtnScaleRelative3.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut138
            End If

            If My.Settings.AdxShortcutEnabled139 = True And My.Settings.AdxShortcut139 <> "" Then
                Me.AdxRBtnScaleFixed3.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut139
            End If

            If My.Settings.AdxShortcutEnabled140 = True And My.Settings.AdxShortcut140 <> "" Then
                Me.AdxRBtnScaleRelative4.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut140
            End If

            If My.Settings.AdxShortcutEnabled141 = True And My.Settings.AdxShortcut141 <> "" Then
                Me.AdxRBtnScaleFixed4.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut141
            End If

            If My.Settings.AdxShortcutEnabled142 = True And My.Settings.AdxShortcut142 <> "" Then
                ' Number 142 is Relative5. By the pair rule, 132 + 2 × 5 = 142, and Fixed5 on the
                ' next test is 143.
                Me.AdxRBtnScaleRelative5.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut142
            End If

            If My.Settings.AdxShortcutEnabled143 = True And My.Settings.AdxShortcut143 <> "" Then
                Me.AdxRBtnScaleFixed5.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut143
            End If

            If My.Settings.AdxShortcutEnabled144 = True And My.Settings.AdxShortcut144 <> "" Then
                Me.AdxRBtnScaleRelative6.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut144
            End If

            If My.Settings.AdxShortcutEnabled145 = True And My.Settings.AdxShortcut145 <> "" Then
                Me.AdxRBtnScaleFixed6.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut145
            End If

            If My.Settings.AdxShortcutEnabled146 = True And My.Settings.AdxShortcut146 <> "" Then
                Me.AdxRBtnScaleRelative7.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut146
            End If

            If My.Settings.AdxShortcutEnabled147 = True And My.Settings.AdxShortcut147 <> "" Then
                Me.AdxRBtnScaleFixed7.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut147
            End If

            If My.Settings.AdxShortcutEnabled148 = True And My.Settings.AdxShortcut148 <> "" Then
                Me.AdxRBtnScaleRelative8.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut148
            End If

            If My.Settings.AdxShortcutEnabled149 = True And My.Settings.AdxShortcut149 <> "" Then
                Me.AdxRBtnScaleFixed8.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut149
            End If

            If My.Settings.AdxShortcutEnabled150 = True And My.Settings.AdxShortcut150 <> "" Then
                Me.AdxRBtnScaleRelative9.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut150
            End If

            If My.Settings.AdxShortcutEnabled151 = True And My.Settings.AdxShortcut151 <> "" Then
                ' Number 151 is Fixed9, the last pair: 133 + 2 × 9 = 151.
                Me.AdxRBtnScaleFixed9.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut151
            End If

            ' Numbers 152 and 153 close the scale range after the nine pairs.
            If My.Settings.AdxShortcutEnabled152 = True And My.Settings.AdxShortcut152 <> "" Then
                ' Number 152, AdxRBtnRemoveScaleGroup. It is tested after all nine pairs.
                Me.AdxRBtnRemoveScaleGroup.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut152
            End If

            If My.Settings.AdxShortcutEnabled153 = True And My.Settings.AdxShortcut153 <> "" Then
                Me.AdxRBtnScaleGroups.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut153
            End If

            ' Chart selection and source change use 154 and 155.
            If My.Settings.AdxShortcutEnabled154 = True And My.Settings.AdxShortcut154 <> "" Then
                ' Number 154, AdxRBtnSelectChartsAll. This and number 155 sit between the scale
                ' group and the size group.
                Me.AdxRBtnSelectChartsAll.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut154
            End If

            If My.Settings.AdxShortcutEnabled155 = True And My.Settings.AdxShortcut155 <> "" Then
                ' Number 155, AdxRBtnChangeSource, is the last number before the size group at
                ' 156.
                Me.AdxRBtnChangeSource.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut155
            End If

            If My.Settings.AdxShortcutEnabled156 = True And My.Settings.AdxShortcut156 <> "" Then
                ' Size buttons use 156 to 162.
                Me.AdxRBtnSizeCopyToRange.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut156
            End If

            If My.Settings.AdxShortcutEnabled157 = True And My.Settings.AdxShortcut157 <> "" Then
                Me.AdxRBtnSizeCheck.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut157
            End If

            If My.Settings.AdxShortcutEnabled158 = True And My.Settings.AdxShortcut158 <> "" Then
                Me.AdxRBtnSizeResize.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut158
            End If

            If My.Settings.AdxShortcutEnabled159 = True And My.Settings.AdxShortcut159 <> "" Then
                Me.AdxRBtnSizeResizeDef.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut159
            End If

            If My.Settings.AdxShortcutEnabled160 = True And My.Settings.AdxShortcut160 <> "" Then
                Me.AdxRBtnSizeAlignLeft.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut160
            End If

            If My.Settings.AdxShortcutEnabled161 = True And My.Settings.AdxShortcut161 <> "" Then
                Me.AdxRBtnSizeAlignTop.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut161
            End If

            If My.Settings.AdxShortcutEnabled162 = True And My.Settings.AdxShortcut162 <> "" Then
                ' Number 162, AdxRBtnSizeResizeCustom, ends the size group. ResizeDef at 159 and
                ' ResizeCustom at 162 are separate settings.
                Me.AdxRBtnSizeResizeCustom.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut162
            End If

            If My.Settings.AdxShortcutEnabled163 = True And My.Settings.AdxShortcut163 <> "" Then
                ' Format, labels, the two variance line buttons and table use 163 to 167.
                Me.AdxRBtnFormat.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut163
            End If

            If My.Settings.AdxShortcutEnabled164 = True And My.Settings.AdxShortcut164 <> "" Then
                Me.AdxRBtnLabels.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut164
            End If

            If My.Settings.AdxShortcutEnabled165 = True And My.Settings.AdxShortcut165 <> "" Then
                Me.AdxRBtnVarLineAdd.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut165
            End If

            If My.Settings.AdxShortcutEnabled166 = True And My.Settings.AdxShortcut166 <> "" Then
                Me.AdxRBtnVarLineEdit.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut166
            End If

            If My.Settings.AdxShortcutEnabled167 = True And My.Settings.AdxShortcut167 <> "" Then
                ' Number 167, AdxRBtnTable, ends the 163 to 167 block. The export group starts at
                ' 168.
                Me.AdxRBtnTable.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut167
            End If

            If My.Settings.AdxShortcutEnabled168 = True And My.Settings.AdxShortcut168 <> "" Then
                ' Export buttons use 168 and 169, and the slide copy and link buttons use 170 and
                ' 171.
                Me.AdxRBtnExportPDF.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut168
            End If

            If My.Settings.AdxShortcutEnabled169 = True And My.Settings.AdxShortcut169 <> "" Then
                ' Number 169, AdxRBtnExportImage, follows ExportPDF at 168.
                Me.AdxRBtnExportImage.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut169
            End If

            If My.Settings.AdxShortcutEnabled170 = True And My.Settings.AdxShortcut170 <> "" Then
                Me.AdxRBtnPPTcopy.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut170
            End If

            If My.Settings.AdxShortcutEnabled171 = True And My.Settings.AdxShortcut171 <> "" Then
                ' Number 171, AdxRBtnPPTlink. The next test reads 182 rather than 172.
                Me.AdxRBtnPPTlink.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut171
            End If

            ' AdxRBtnPPTLinksRemove uses 182, placed between 171 and 172 so that it follows the
            ' other slide buttons as it does on the ribbon.
            If My.Settings.AdxShortcutEnabled182 = True And My.Settings.AdxShortcut182 <> "" Then
                ' With Enabled182 True and AdxShortcut182 set, AdxRBtnPPTLinksRemove shows the
                ' shortcut. Number 182 is used only by this button in all three passes.
                Me.AdxRBtnPPTLinksRemove.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut182
            End If

            ' Comment buttons use 172 to 176.
            If My.Settings.AdxShortcutEnabled172 = True And My.Settings.AdxShortcut172 <> "" Then
                ' Number 172, AdxRBtnCommentAdd, continues the sequence that stopped at 171.
                Me.AdxRBtnCommentAdd.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut172
            End If

            If My.Settings.AdxShortcutEnabled173 = True And My.Settings.AdxShortcut173 <> "" Then
                Me.AdxRBtnCommentNumberAdd.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut173
            End If

            If My.Settings.AdxShortcutEnabled174 = True And My.Settings.AdxShortcut174 <> "" Then
                Me.AdxRBtnCommentMarkingAdd.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut174
            End If

            If My.Settings.AdxShortcutEnabled175 = True And My.Settings.AdxShortcut175 <> "" Then
                Me.AdxRBtnCommentAlignLeft.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut175
            End If

            If My.Settings.AdxShortcutEnabled176 = True And My.Settings.AdxShortcut176 <> "" Then
                ' Number 176, AdxRBtnCommentAlignTop, is the last comment button. AlignLeft at 175
                ' comes just before it.
                Me.AdxRBtnCommentAlignTop.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut176
            End If

            ' Number 177 ends the unbroken sequence, but the highest number in use is 182. A new
            ' button needs a number not taken by any of 1 to 182, and it needs that same number in
            ' the first-pass list, in this pass and in the SuperTip pass.
            If My.Settings.AdxShortcutEnabled177 = True And My.Settings.AdxShortcut177 <> "" Then
                ' Number 177, AdxRBtnLibrary, is the last test in the second pass. After it, every
                ' numbered button has either its shortcut title or the disabled text from the
                ' first pass.
                Me.AdxRBtnLibrary.ScreenTip = VELBENO_Language.ShortcutText & My.Settings.AdxShortcut177
            End If


            'Regular buttones
            Me.AdxRBtnSheetsFirst.SuperTip = VELBENO_Language.ButtonTip1
            ' This pass does not depend on settings and runs for every control. SuperTip is a
            ' separate property from ScreenTip, so these lines leave the shortcut titles set above
            ' unchanged. ButtonTipN uses the same N as the shortcut pair of the same button in the
            ' second pass.
            Me.AdxRBtnSheetsLast.SuperTip = VELBENO_Language.ButtonTip2
            ' ButtonTip3 goes to SheetsNext. Each SuperTip line runs once per call with no
            ' condition, so the description is written even when the title is the disabled text.
            Me.AdxRBtnSheetsNext.SuperTip = VELBENO_Language.ButtonTip3
            Me.AdxRBtnSheetsPrevious.SuperTip = VELBENO_Language.ButtonTip4
            Me.AdxRBtnSheetsChoose.SuperTip = VELBENO_Language.ButtonTip5
            Me.AdxRBtnSheetsMoveForward.SuperTip = VELBENO_Language.ButtonTip6
            Me.AdxRBtnSheetsMoveBackward.SuperTip = VELBENO_Language.ButtonTip7
            Me.AdxRBtnSheetsUnhide.SuperTip = VELBENO_Language.ButtonTip8
            Me.AdxRBtnSheetsHide.SuperTip = VELBENO_Language.ButtonTip9
            Me.AdxRBtnSheetsHideVeryHidden.SuperTip = VELBENO_Language.ButtonTip10
            Me.AdxRBtnSheetsVeryHiddenSel.SuperTip = VELBENO_Language.ButtonTip11
            ' ButtonTip12, AdxRBtnSheetsVeryHideHidden, ends the sheet descriptions. The ButtonTip
            ' numbers here match the setting numbers above, 1 to 12.
            Me.AdxRBtnSheetsVeryHideHidden.SuperTip = VELBENO_Language.ButtonTip12
            Me.AdxRBtnRowInsert.SuperTip = VELBENO_Language.ButtonTip13
            Me.AdxRBtnRowDelete.SuperTip = VELBENO_Language.ButtonTip14
            Me.AdxRBtnRowDeleteBlank.SuperTip = VELBENO_Language.ButtonTip15
            Me.AdxRBtnRowGroup.SuperTip = VELBENO_Language.ButtonTip16
            Me.AdxRBtnRowUngroup.SuperTip = VELBENO_Language.ButtonTip17
            Me.AdxRBtnRowExpand.SuperTip = VELBENO_Language.ButtonTip18
            Me.AdxRBtnRowCollapse.SuperTip = VELBENO_Language.ButtonTip19
            Me.AdxRBtnRowHide.SuperTip = VELBENO_Language.ButtonTip20
            Me.AdxRBtnRowUnhide.SuperTip = VELBENO_Language.ButtonTip21
            Me.AdxRBtnRowReplaceHiddenWithGroupedAll.SuperTip = VELBENO_Language.ButtonTip22
            Me.AdxRBtnRowReplaceHiddenWithGroupedSel.SuperTip = VELBENO_Language.ButtonTip23
            Me.AdxRBtnRowReplaceGroupedWithHiddenAll.SuperTip = VELBENO_Language.ButtonTip24
            Me.AdxRBtnRowReplaceGroupedWithHiddenSel.SuperTip = VELBENO_Language.ButtonTip25
            Me.AdxRBtnRowHeightCycle.SuperTip = VELBENO_Language.ButtonTip26
            ' ButtonTip27 goes to AdxRBtnRowAutofit, the last row description, matching setting
            ' 27.
            Me.AdxRBtnRowAutofit.SuperTip = VELBENO_Language.ButtonTip27
            Me.AdxRBtnColumnInsert.SuperTip = VELBENO_Language.ButtonTip28
            Me.AdxRBtnColumnDelete.SuperTip = VELBENO_Language.ButtonTip29
            Me.AdxRBtnColumnDeleteBlank.SuperTip = VELBENO_Language.ButtonTip30
            Me.AdxRBtnColumnGroup.SuperTip = VELBENO_Language.ButtonTip31
            Me.AdxRBtnColumnUngroup.SuperTip = VELBENO_Language.ButtonTip32
            Me.AdxRBtnColumnExpand.SuperTip = VELBENO_Language.ButtonTip33
            Me.AdxRBtnColumnCollapse.SuperTip = VELBENO_Language.ButtonTip34
            Me.AdxRBtnColumnHide.SuperTip = VELBENO_Language.ButtonTip35
            Me.AdxRBtnColumnUnhide.SuperTip = VELBENO_Language.ButtonTip36
            ' ButtonTip37 is written to AdxRtnColumnReplaceHiddenWithGroupedAll, the same control
            ' that uses setting 37.
            Me.AdxRtnColumnReplaceHiddenWithGroupedAll.SuperTip = VELBENO_Language.ButtonTip37
            ' ButtonTip38 goes with AdxRBtnColumnRepalceHiddenWithGroupedSel and setting 38.
            Me.AdxRBtnColumnRepalceHiddenWithGroupedSel.SuperTip = VELBENO_Language.ButtonTip38
            Me.AdxRBtnColumnReplaceGroupedWithHiddenAll.SuperTip = VELBENO_Language.ButtonTip39
            Me.AdxRBtnColumnReplaceGroupedWithHiddenSel.SuperTip = VELBENO_Language.ButtonTip40
            Me.AdxRBtnColumnWidthCycle.SuperTip = VELBENO_Language.ButtonTip41
            Me.AdxRBtnColumnAutofit.SuperTip = VELBENO_Language.ButtonTip42
            Me.AdxRBtnFillColorCycle.SuperTip = VELBENO_Language.ButtonTip43
            Me.AdxRBtnFillNone.SuperTip = VELBENO_Language.ButtonTip44
            Me.AdxRBtnFillAlternateColumns.SuperTip = VELBENO_Language.ButtonTip45
            Me.AdxRBtnFillAlternateRows.SuperTip = VELBENO_Language.ButtonTip46
            Me.AdxRBtnFontColorCycle.SuperTip = VELBENO_Language.ButtonTip47
            Me.AdxRBtnFontColorDefault.SuperTip = VELBENO_Language.ButtonTip48
            Me.AdxRBtnFontStyleCycle.SuperTip = VELBENO_Language.ButtonTip49
            Me.AdxRBtnFontSizeCycle.SuperTip = VELBENO_Language.ButtonTip50
            Me.AdxRBtnFontSizeIncrease.SuperTip = VELBENO_Language.ButtonTip51
            Me.AdxRBtnFontSizeDecrease.SuperTip = VELBENO_Language.ButtonTip52
            Me.AdxRBtnFontUnderlineCycle.SuperTip = VELBENO_Language.ButtonTip53
            Me.AdxRBtnFontCaseStyleCycle.SuperTip = VELBENO_Language.ButtonTip54
            ' ButtonTip55 goes to AdxRBtnFontWrapText, the last font description.
            Me.AdxRBtnFontWrapText.SuperTip = VELBENO_Language.ButtonTip55
            Me.AdxRBtnBorderTop.SuperTip = VELBENO_Language.ButtonTip56
            Me.AdxRBtnBorderBottom.SuperTip = VELBENO_Language.ButtonTip57
            Me.AdxRBtnBorderLeft.SuperTip = VELBENO_Language.ButtonTip58
            Me.AdxRBtnBorderRight.SuperTip = VELBENO_Language.ButtonTip59
            Me.AdxRBtnBorderAround.SuperTip = VELBENO_Language.ButtonTip60
            Me.AdxRBtnBorderClear.SuperTip = VELBENO_Language.ButtonTip61
            Me.AdxRBtnBorderColor.SuperTip = VELBENO_Language.ButtonTip62
            Me.AdxRBtnBorderColorDef.SuperTip = VELBENO_Language.ButtonTip63
            Me.AdxRBtnAlignmentHorizontal.SuperTip = VELBENO_Language.ButtonTip64
            Me.AdxRBtnAlignmentVertical.SuperTip = VELBENO_Language.ButtonTip65
            Me.AdxRBtnAlignmentCenter.SuperTip = VELBENO_Language.ButtonTip66
            Me.AdxRBtnIndentationLeft.SuperTip = VELBENO_Language.ButtonTip67
            Me.AdxRBtnIndentationRight.SuperTip = VELBENO_Language.ButtonTip68
            Me.AdxRBtnDecimalsAdd.SuperTip = VELBENO_Language.ButtonTip69
            Me.AdxRBtnRemove.SuperTip = VELBENO_Language.ButtonTip70
            Me.AdxRBtnShiftLeft.SuperTip = VELBENO_Language.ButtonTip71
            Me.AdxRBtnShiftRight.SuperTip = VELBENO_Language.ButtonTip72
            Me.AdxRBtnNFormGeneral.SuperTip = VELBENO_Language.ButtonTip73
            Me.AdxRBtnNFormCurrency.SuperTip = VELBENO_Language.ButtonTip74
            Me.AdxRBtnNFormPercentage.SuperTip = VELBENO_Language.ButtonTip75
            Me.AdxRBtnNFormMultiple.SuperTip = VELBENO_Language.ButtonTip76
            Me.AdxRBtnNFormDate.SuperTip = VELBENO_Language.ButtonTip77
            Me.AdxRBtnNFormRatio.SuperTip = VELBENO_Language.ButtonTip78
            ' ButtonTip79 goes to AdxRBtnNFormCustom, the last of the seven number format
            ' descriptions.
            Me.AdxRBtnNFormCustom.SuperTip = VELBENO_Language.ButtonTip79
            Me.AdxRBtnFootnotesInsert.SuperTip = VELBENO_Language.ButtonTip80
            Me.AdxRBtnFootnotesDelete.SuperTip = VELBENO_Language.ButtonTip81
            Me.AdxRBtnFootnotesShow.SuperTip = VELBENO_Language.ButtonTip82
            Me.AdxRBtnFootnotesHide.SuperTip = VELBENO_Language.ButtonTip83
            Me.AdxRBtnViewZoomIn.SuperTip = VELBENO_Language.ButtonTip84
            Me.AdxRBtnViewZoomOut.SuperTip = VELBENO_Language.ButtonTip85
            Me.AdxRBtnViewGridlines.SuperTip = VELBENO_Language.ButtonTip86
            Me.AdxRBtnViewMaximizeView.SuperTip = VELBENO_Language.ButtonTip87
            Me.AdxRBtnViewResetView.SuperTip = VELBENO_Language.ButtonTip88
            Me.AdxRBtnViewFreezeCycle.SuperTip = VELBENO_Language.ButtonTip89
            Me.AdxRBtnViewSplitCycle.SuperTip = VELBENO_Language.ButtonTip90
            Me.AdxRBtnFastFillRight.SuperTip = VELBENO_Language.ButtonTip91
            Me.AdxRBtnFastFillDown.SuperTip = VELBENO_Language.ButtonTip92
            Me.AdxRBtnFormulasAuditShowPrecedents.SuperTip = VELBENO_Language.ButtonTip93
            Me.AdxRBtnFormulasAuditShowDependents.SuperTip = VELBENO_Language.ButtonTip94
            Me.AdxRBtnFormulasAuditClearArrows.SuperTip = VELBENO_Language.ButtonTip95
            Me.AdxRBtnFormulasWrapError.SuperTip = VELBENO_Language.ButtonTip96
            Me.AdxRBtnFormulasAnchor.SuperTip = VELBENO_Language.ButtonTip97
            Me.AdxRBtnFormulasCommentCell.SuperTip = VELBENO_Language.ButtonTip98
            Me.AdxRBtnFormulasCleanCell.SuperTip = VELBENO_Language.ButtonTip99
            Me.AdxRBtnFormulasFlipSign.SuperTip = VELBENO_Language.ButtonTip100
            ' ButtonTip101 goes to AdxRBtnFormulasUnapplyNames, the same number as its shortcut
            ' settings.
            Me.AdxRBtnFormulasUnapplyNames.SuperTip = VELBENO_Language.ButtonTip101
            Me.AdxRBtnNotesAdd.SuperTip = VELBENO_Language.ButtonTip102
            Me.AdxRBtnNotesApplyFormatting.SuperTip = VELBENO_Language.ButtonTip103
            Me.AdxRBtnNotesDelete.SuperTip = VELBENO_Language.ButtonTip104
            Me.AdxRBtnNotesDeleteEmpty.SuperTip = VELBENO_Language.ButtonTip105
            Me.AdxRBtnNotesVisibilityShowAll.SuperTip = VELBENO_Language.ButtonTip106
            Me.AdxRBtnNotesVisibilityShowSel.SuperTip = VELBENO_Language.ButtonTip107
            Me.AdxRBtnNotesVisibilityHideAll.SuperTip = VELBENO_Language.ButtonTip108
            Me.AdxRBtnNotesVisibilityHideSel.SuperTip = VELBENO_Language.ButtonTip109
            Me.AdxRBtnPageSetupPrintAreaActive.SuperTip = VELBENO_Language.ButtonTip110
            Me.AdxRBtnPageSetupPrintAreaAll.SuperTip = VELBENO_Language.ButtonTip111
            Me.AdxRBtnPageSetupPrintAreaDelete.SuperTip = VELBENO_Language.ButtonTip112
            Me.AdxRBtnPageSetupPageBreaksCycle.SuperTip = VELBENO_Language.ButtonTip113
            Me.AdxRBtnChartsTimelineColumn.SuperTip = VELBENO_Language.ButtonTip114
            Me.AdxRBtnChartsTimelineLine.SuperTip = VELBENO_Language.ButtonTip115
            Me.AdxRBtnChartsTimelineStep.SuperTip = VELBENO_Language.ButtonTip116
            Me.AdxRBtnChartsTimelineWaterfall.SuperTip = VELBENO_Language.ButtonTip117
            Me.AdxRBtnChartsTimelineVarAbs.SuperTip = VELBENO_Language.ButtonTip118
            Me.AdxRBtnChartsTimelineVarRel.SuperTip = VELBENO_Language.ButtonTip119
            Me.AdxRBtnChartsTimelineVarWat.SuperTip = VELBENO_Language.ButtonTip120
            Me.AdxRBtnChartsTimelineVarAreaZero.SuperTip = VELBENO_Language.ButtonTip121
            Me.AdxRBtnChartsTimelineVarAreaNonZero.SuperTip = VELBENO_Language.ButtonTip122
            ' ButtonTip123, AdxRBtnChartsTimelineFootball, is the last sequential timeline
            ' description before the stacked pair.
            Me.AdxRBtnChartsTimelineFootball.SuperTip = VELBENO_Language.ButtonTip123
            ' ButtonTip178 and ButtonTip179 go with settings 178 and 179, not with the next number
            ' after 123.
            Me.AdxRBtnChartsTimelineStacked.SuperTip = VELBENO_Language.ButtonTip178
            ' ButtonTip179 goes to AdxRBtnChartsTimelineStacked100. The pairs here match
            ' AdxShortcut179 in the second pass.
            Me.AdxRBtnChartsTimelineStacked100.SuperTip = VELBENO_Language.ButtonTip179
            ' The sequence resumes at 124 for the structure charts.
            Me.AdxRBtnChartsStructureBar.SuperTip = VELBENO_Language.ButtonTip124
            Me.AdxRBtnChartsStructureWaterfall.SuperTip = VELBENO_Language.ButtonTip125
            Me.AdxRBtnChartsStructureVarAbs.SuperTip = VELBENO_Language.ButtonTip126
            Me.AdxRBtnChartsStructureVarRel.SuperTip = VELBENO_Language.ButtonTip127
            Me.AdxRBtnChartsStructureVarWat.SuperTip = VELBENO_Language.ButtonTip128
            Me.AdxRBtnChartsStructureFootball.SuperTip = VELBENO_Language.ButtonTip129
            ' ButtonTip130, AdxRBtnChartsStructureTornado, is the last sequential structure
            ' description.
            Me.AdxRBtnChartsStructureTornado.SuperTip = VELBENO_Language.ButtonTip130
            ' ButtonTip180 and ButtonTip181 pair with the stacked structure buttons, as settings
            ' 180 and 181 do.
            Me.AdxRBtnChartsStructureStacked.SuperTip = VELBENO_Language.ButtonTip180
            Me.AdxRBtnChartsStructureStacked100.SuperTip = VELBENO_Language.ButtonTip181
            ' The scale pairs follow the same rule as above: Relative K uses ButtonTip(132 + 2K)
            ' and Fixed K uses ButtonTip(133 + 2K).
            Me.AdxRBtnScaleChange.SuperTip = VELBENO_Language.ButtonTip131
            ' ButtonTip132 goes to AdxRBtnScaleReset. The relative and fixed pairs start two lines
            ' down at 134.
            Me.AdxRBtnScaleReset.SuperTip = VELBENO_Language.ButtonTip132
            Me.AdxRBtnScaleUnify.SuperTip = VELBENO_Language.ButtonTip133
            Me.AdxRBtnScaleRelative1.SuperTip = VELBENO_Language.ButtonTip134
            Me.AdxRBtnScaleFixed1.SuperTip = VELBENO_Language.ButtonTip135
            Me.AdxRBtnScaleRelative2.SuperTip = VELBENO_Language.ButtonTip136
            Me.AdxRBtnScaleFixed2.SuperTip = VELBENO_Language.ButtonTip137
            Me.AdxRBtnScaleRelative3.SuperTip = VELBENO_Language.ButtonTip138
            Me.AdxRBtnScaleFixed3.SuperTip = VELBENO_Language.ButtonTip139
            Me.AdxRBtnScaleRelative4.SuperTip = VELBENO_Language.ButtonTip140
            Me.AdxRBtnScaleFixed4.SuperTip = VELBENO_Language.ButtonTip141
            ' ButtonTip142 goes to Relative5 and ButtonTip143 to Fixed5, as the pair rule gives
            ' for K = 5.
            Me.AdxRBtnScaleRelative5.SuperTip = VELBENO_Language.ButtonTip142
            Me.AdxRBtnScaleFixed5.SuperTip = VELBENO_Language.ButtonTip143
            Me.AdxRBtnScaleRelative6.SuperTip = VELBENO_Language.ButtonTip144
            Me.AdxRBtnScaleFixed6.SuperTip = VELBENO_Language.ButtonTip145
            Me.AdxRBtnScaleRelative7.SuperTip = VELBENO_Language.ButtonTip146
            Me.AdxRBtnScaleFixed7.SuperTip = VELBENO_Language.ButtonTip147
            Me.AdxRBtnScaleRelative8.SuperTip = VELBENO_Language.ButtonTip148
            Me.AdxRBtnScaleFixed8.SuperTip = VELBENO_Language.ButtonTip149
            Me.AdxRBtnScaleRelative9.SuperTip = VELBENO_Language.ButtonTip150
            Me.AdxRBtnScaleFixed9.SuperTip = VELBENO_Language.ButtonTip151
            Me.AdxRBtnRemoveScaleGroup.SuperTip = VELBENO_Language.ButtonTip152
            ' ButtonTip153 goes to AdxRBtnScaleGroups, closing the scale descriptions at the same
            ' number as its settings.
            Me.AdxRBtnScaleGroups.SuperTip = VELBENO_Language.ButtonTip153
            Me.AdxRBtnSelectChartsAll.SuperTip = VELBENO_Language.ButtonTip154
            Me.AdxRBtnChangeSource.SuperTip = VELBENO_Language.ButtonTip155
            Me.AdxRBtnSizeCopyToRange.SuperTip = VELBENO_Language.ButtonTip156
            Me.AdxRBtnSizeCheck.SuperTip = VELBENO_Language.ButtonTip157
            Me.AdxRBtnSizeResize.SuperTip = VELBENO_Language.ButtonTip158
            Me.AdxRBtnSizeResizeDef.SuperTip = VELBENO_Language.ButtonTip159
            Me.AdxRBtnSizeAlignLeft.SuperTip = VELBENO_Language.ButtonTip160
            Me.AdxRBtnSizeAlignTop.SuperTip = VELBENO_Language.ButtonTip161
            Me.AdxRBtnSizeResizeCustom.SuperTip = VELBENO_Language.ButtonTip162
            Me.AdxRBtnFormat.SuperTip = VELBENO_Language.ButtonTip163
            Me.AdxRBtnLabels.SuperTip = VELBENO_Language.ButtonTip164
            Me.AdxRBtnVarLineAdd.SuperTip = VELBENO_Language.ButtonTip165
            Me.AdxRBtnVarLineEdit.SuperTip = VELBENO_Language.ButtonTip166
            Me.AdxRBtnTable.SuperTip = VELBENO_Language.ButtonTip167
            Me.AdxRBtnExportPDF.SuperTip = VELBENO_Language.ButtonTip168
            Me.AdxRBtnExportImage.SuperTip = VELBENO_Language.ButtonTip169
            Me.AdxRBtnPPTcopy.SuperTip = VELBENO_Language.ButtonTip170
            ' ButtonTip171 goes to AdxRBtnPPTlink. The next assignment uses 182, in the same
            ' out-of-order spot as in the other two passes.
            Me.AdxRBtnPPTlink.SuperTip = VELBENO_Language.ButtonTip171
            ' ButtonTip182 belongs to AdxRBtnPPTLinksRemove, matching setting 182.
            Me.AdxRBtnPPTLinksRemove.SuperTip = VELBENO_Language.ButtonTip182
            ' The sequence resumes at 172 after the out-of-order 182.
            Me.AdxRBtnCommentAdd.SuperTip = VELBENO_Language.ButtonTip172
            Me.AdxRBtnCommentNumberAdd.SuperTip = VELBENO_Language.ButtonTip173
            Me.AdxRBtnCommentMarkingAdd.SuperTip = VELBENO_Language.ButtonTip174
            Me.AdxRBtnCommentAlignLeft.SuperTip = VELBENO_Language.ButtonTip175
            Me.AdxRBtnCommentAlignTop.SuperTip = VELBENO_Language.ButtonTip176
            ' ButtonTip177 goes to AdxRBtnLibrary, the last numbered description. The four special
            ' controls follow.
            Me.AdxRBtnLibrary.SuperTip = VELBENO_Language.ButtonTip177
            ' The four controls with fixed titles use ButtonTipSpecial1 to ButtonTipSpecial4. This
            ' numbering is separate from 1 to 182, so adding a numbered button does not shift
            ' these.
            Me.AdxRBtnActiveStyle.SuperTip = VELBENO_Language.ButtonTipSpecial1
            ' ButtonTipSpecial2 goes to AdxRBtnOthersSettings. Its title came from
            ' ShortcutTextSettings, not from a numbered setting.
            Me.AdxRBtnOthersSettings.SuperTip = VELBENO_Language.ButtonTipSpecial2
            Me.AdxRBtnOthersLicense.SuperTip = VELBENO_Language.ButtonTipSpecial3
            ' ButtonTipSpecial4 goes to the AdxRCheckAutoScale check box. This is the last
            ' assignment in the Try block, so reaching it means every title and description in
            ' this call was written.
            Me.AdxRCheckAutoScale.SuperTip = VELBENO_Language.ButtonTipSpecial4
        Catch ex As Exception
            ' The exception is passed to Log.Error and not rethrown, so the caller carries on with
            ' no signal that the tips are incomplete. Whatever was assigned before the failure
            ' stays in place.
            Log.Error(ex, "Error during tooltip assignment to the ribbon buttons.")
        End Try
    End Sub

#End Region


End Class
