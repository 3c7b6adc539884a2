' Puts the add-in into a locked state in one call. DisableFeatures first clears the shared
' isWorking flag, then sets Enabled to False on the ribbon menus, galleries, buttons, label and
' checkbox named here, their context-menu counterparts, seven task panes and the numbered keyboard
' shortcuts, leaving AdxRBtnOthersLicense as the one control it switches on. The method takes no
' arguments and returns nothing; its whole effect lands on fields of the partial AddinModule
' class. The state it leaves holds only until other code sets these Enabled properties again, and
' that code has to restore each control one by one.
Imports System.IO.Packaging
Imports System.Windows.Forms
Imports System.Drawing
Imports ObroVik.MSO
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports PelreZo.PelreZoTypes
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Windows.Controls
Imports NLog

Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

#Region "Working Files Creation"

#Region "Initialization"
    ''' <summary>
    ''' A single straight pass of property assignments with no branches, loops or error handling, so
    ''' calling it twice leaves the same state as calling it once. If a setter throws, isWorking and
    ''' the controls before it are already off while the controls after it keep their previous
    ''' state. Controls are named one by one, so a control added to the ribbon, a context menu, a
    ''' task pane or the shortcut list stays enabled here until a line for it is added.
    ''' </summary>
    Private Sub DisableFeatures()
        ' Disable all features except License
        ' Call this method when the work is not currently possible 
        ' and needs to be disabled until it is possible again.

        isWorking = False

        '   MENUS:
        AdxRMenuSheets.Enabled = False
        ' The gallery and buttons inside AdxRMenuSheets are switched off in their own right
        ' instead of through the container. Each keeps its own flag, so re-enabling only
        ' AdxRMenuSheets later would still leave these items off until each is set back.
        AdxRGallerySheetsSelection.Enabled = False
        AdxRBtnSheetsFirst.Enabled = False
        AdxRBtnSheetsLast.Enabled = False
        AdxRBtnSheetsNext.Enabled = False
        AdxRBtnSheetsPrevious.Enabled = False
        AdxRBtnSheetsChoose.Enabled = False
        AdxRGallerySheetsMovement.Enabled = False
        AdxRBtnSheetsMoveForward.Enabled = False
        AdxRBtnSheetsMoveBackward.Enabled = False
        AdxRGallerySheetsVisibility.Enabled = False
        AdxRBtnSheetsUnhide.Enabled = False
        AdxRBtnSheetsHide.Enabled = False
        AdxRBtnSheetsHideVeryHidden.Enabled = False
        AdxRBtnSheetsVeryHiddenSel.Enabled = False
        AdxRBtnSheetsVeryHideHidden.Enabled = False

        ' The AdxRMenuRows block and the AdxRMenuColumns block below list their items in matching
        ' order: insert, delete, grouping, visibility, replace, size cycle and autofit. That order
        ' makes it easy to check that both blocks stay complete.
        AdxRMenuRows.Enabled = False
        AdxRGalleryRowInsert.Enabled = False
        AdxRBtnRowInsert.Enabled = False
        AdxRBtnRowDelete.Enabled = False
        AdxRBtnRowDeleteBlank.Enabled = False
        AdxRGalleryRowGrouping.Enabled = False
        AdxRBtnRowGroup.Enabled = False
        AdxRBtnRowUngroup.Enabled = False
        AdxRBtnRowExpand.Enabled = False
        AdxRBtnRowCollapse.Enabled = False
        AdxRGalleryRowVisibility.Enabled = False
        AdxRBtnRowHide.Enabled = False
        AdxRBtnRowUnhide.Enabled = False
        ' The four row replace items are two All/Sel pairs, one pair for each direction of
        ' replacement. Each is a separate field and needs its own line.
        AdxRBtnRowReplaceHiddenWithGroupedAll.Enabled = False
        AdxRBtnRowReplaceHiddenWithGroupedSel.Enabled = False
        AdxRBtnRowReplaceGroupedWithHiddenAll.Enabled = False
        AdxRBtnRowReplaceGroupedWithHiddenSel.Enabled = False
        AdxRBtnRowHeightCycle.Enabled = False
        AdxRBtnRowAutofit.Enabled = False

        ' Column controls are set exactly like the row ones above: the container first, then each
        ' gallery and button under it, every one to False.
        AdxRMenuColumns.Enabled = False
        AdxRGalleryColumnInsert.Enabled = False
        AdxRBtnColumnInsert.Enabled = False
        AdxRBtnColumnDelete.Enabled = False
        AdxRBtnColumnDeleteBlank.Enabled = False
        AdxRGalleryColumnGrouping.Enabled = False
        AdxRBtnColumnGroup.Enabled = False
        AdxRBtnColumnUngroup.Enabled = False
        AdxRBtnColumnExpand.Enabled = False
        AdxRBtnColumnCollapse.Enabled = False
        AdxRGalleryHiding.Enabled = False
        AdxRBtnColumnHide.Enabled = False
        AdxRBtnColumnUnhide.Enabled = False
        ' AdxRtnColumnReplaceHiddenWithGroupedAll and AdxRBtnColumnRepalceHiddenWithGroupedSel are
        ' written exactly as the fields are declared on the class. These lines only compile
        ' against those exact names, so renaming either field means editing this line too.
        AdxRtnColumnReplaceHiddenWithGroupedAll.Enabled = False
        AdxRBtnColumnRepalceHiddenWithGroupedSel.Enabled = False
        AdxRBtnColumnReplaceGroupedWithHiddenAll.Enabled = False
        AdxRBtnColumnReplaceGroupedWithHiddenSel.Enabled = False
        AdxRBtnColumnWidthCycle.Enabled = False
        AdxRBtnColumnAutofit.Enabled = False

        ' Nothing here reads a control's current Enabled value before writing it. Controls that
        ' are already off are simply set again, and the method keeps no record of which controls
        ' were on before it ran.
        AdxRMenuFillCycles.Enabled = False
        AdxRBtnFillColorCycle.Enabled = False
        AdxRBtnFillNone.Enabled = False
        AdxRBtnFillAlternateColumns.Enabled = False
        AdxRBtnFillAlternateRows.Enabled = False

        ' The AdxRMenuFontCycles container and its nine items are all set, so the font group needs
        ' no help from any other code to end up fully off.
        AdxRMenuFontCycles.Enabled = False
        AdxRBtnFontColorCycle.Enabled = False
        AdxRBtnFontColorDefault.Enabled = False
        AdxRBtnFontStyleCycle.Enabled = False
        AdxRBtnFontSizeCycle.Enabled = False
        AdxRBtnFontSizeIncrease.Enabled = False
        AdxRBtnFontSizeDecrease.Enabled = False
        AdxRBtnFontUnderlineCycle.Enabled = False
        AdxRBtnFontCaseStyleCycle.Enabled = False
        AdxRBtnFontWrapText.Enabled = False

        ' The border container comes first, then its eight items, among them both
        ' AdxRBtnBorderColor and AdxRBtnBorderColorDef.
        AdxRMenuBorder.Enabled = False
        AdxRBtnBorderTop.Enabled = False
        AdxRBtnBorderBottom.Enabled = False
        AdxRBtnBorderLeft.Enabled = False
        AdxRBtnBorderRight.Enabled = False
        AdxRBtnBorderAround.Enabled = False
        AdxRBtnBorderClear.Enabled = False
        AdxRBtnBorderColor.Enabled = False
        AdxRBtnBorderColorDef.Enabled = False

        ' The indentation buttons sit in this block beside the alignment ones, so they go off
        ' together with AdxRMenuAlignment.
        AdxRMenuAlignment.Enabled = False
        AdxRBtnAlignmentHorizontal.Enabled = False
        AdxRBtnAlignmentVertical.Enabled = False
        AdxRBtnAlignmentCenter.Enabled = False
        AdxRBtnIndentationLeft.Enabled = False
        AdxRBtnIndentationRight.Enabled = False

        ' The number-format block covers the decimals and shift buttons and the seven AdxRBtnNForm
        ' items, all set after their AdxRMenuNumbers container.
        AdxRMenuNumbers.Enabled = False
        AdxRBtnDecimalsAdd.Enabled = False
        ' AdxRBtnRemove is grouped here with the numbers controls. Whatever else the same field is
        ' used for, this line switches it off along with the rest of the group.
        AdxRBtnRemove.Enabled = False
        AdxRBtnShiftLeft.Enabled = False
        AdxRBtnShiftRight.Enabled = False
        AdxRBtnNFormGeneral.Enabled = False
        AdxRBtnNFormCurrency.Enabled = False
        AdxRBtnNFormPercentage.Enabled = False
        AdxRBtnNFormMultiple.Enabled = False
        AdxRBtnNFormDate.Enabled = False
        AdxRBtnNFormRatio.Enabled = False
        AdxRBtnNFormCustom.Enabled = False

        ' The footnotes container and its four items are disabled together; no item in this group
        ' is exempt.
        AdxRMenuFootnotes.Enabled = False
        AdxRBtnFootnotesInsert.Enabled = False
        AdxRBtnFootnotesDelete.Enabled = False
        AdxRBtnFootnotesShow.Enabled = False
        AdxRBtnFootnotesHide.Enabled = False

        ' Each of the seven view items is set separately after AdxRMenuView.
        AdxRMenuView.Enabled = False
        AdxRBtnViewZoomIn.Enabled = False
        AdxRBtnViewZoomOut.Enabled = False
        AdxRBtnViewGridlines.Enabled = False
        AdxRBtnViewMaximizeView.Enabled = False
        AdxRBtnViewResetView.Enabled = False
        AdxRBtnViewFreezeCycle.Enabled = False
        AdxRBtnViewSplitCycle.Enabled = False

        ' The fast-fill block has two items and follows the same container-then-items order as
        ' every block in the method.
        AdxRMenuFastFill.Enabled = False
        AdxRBtnFastFillRight.Enabled = False
        AdxRBtnFastFillDown.Enabled = False

        ' AdxRMenuFormulasAudit is a menu nested inside AdxRMenuFormulas. Both menu levels and the
        ' three audit buttons are set, so the disabled state holds at every depth of the nesting.
        AdxRMenuFormulas.Enabled = False
        AdxRMenuFormulasAudit.Enabled = False
        AdxRBtnFormulasAuditShowPrecedents.Enabled = False
        AdxRBtnFormulasAuditShowDependents.Enabled = False
        AdxRBtnFormulasAuditClearArrows.Enabled = False
        AdxRBtnFormulasWrapError.Enabled = False
        AdxRBtnFormulasAnchor.Enabled = False
        AdxRBtnFormulasCommentCell.Enabled = False
        AdxRBtnFormulasCleanCell.Enabled = False
        AdxRBtnFormulasFlipSign.Enabled = False
        AdxRBtnFormulasUnapplyNames.Enabled = False

        ' Notes follow the same nesting pattern: AdxRMenuNotesVisibility sits inside
        ' AdxRMenuNotes, and both levels plus the four visibility buttons are switched off.
        AdxRMenuNotes.Enabled = False
        AdxRBtnNotesAdd.Enabled = False
        AdxRBtnNotesApplyFormatting.Enabled = False
        AdxRBtnNotesDelete.Enabled = False
        AdxRBtnNotesDeleteEmpty.Enabled = False
        AdxRMenuNotesVisibility.Enabled = False
        AdxRBtnNotesVisibilityShowAll.Enabled = False
        AdxRBtnNotesVisibilityShowSel.Enabled = False
        AdxRBtnNotesVisibilityHideAll.Enabled = False
        AdxRBtnNotesVisibilityHideSel.Enabled = False

        ' The four page-setup items are set after their container.
        AdxRMenuPageSetup.Enabled = False
        AdxRBtnPageSetupPrintAreaActive.Enabled = False
        AdxRBtnPageSetupPrintAreaAll.Enabled = False
        AdxRBtnPageSetupPrintAreaDelete.Enabled = False
        AdxRBtnPageSetupPageBreaksCycle.Enabled = False

        ' The timeline chart block covers twelve buttons, AdxRBtnChartsTimelineColumn through
        ' AdxRBtnChartsTimelineStacked100.
        AdxRMenuChartsTimeline.Enabled = False
        AdxRBtnChartsTimelineColumn.Enabled = False
        AdxRBtnChartsTimelineLine.Enabled = False
        AdxRBtnChartsTimelineStep.Enabled = False
        AdxRBtnChartsTimelineWaterfall.Enabled = False
        AdxRBtnChartsTimelineVarAbs.Enabled = False
        AdxRBtnChartsTimelineVarRel.Enabled = False
        AdxRBtnChartsTimelineVarWat.Enabled = False
        AdxRBtnChartsTimelineVarAreaZero.Enabled = False
        AdxRBtnChartsTimelineVarAreaNonZero.Enabled = False
        AdxRBtnChartsTimelineFootball.Enabled = False
        AdxRBtnChartsTimelineStacked.Enabled = False
        AdxRBtnChartsTimelineStacked100.Enabled = False

        ' The structure chart block has nine buttons. Several names mirror the timeline set, but
        ' they are separate fields and each one is set here.
        AdxRMenuChartsStructure.Enabled = False
        AdxRBtnChartsStructureBar.Enabled = False
        AdxRBtnChartsStructureWaterfall.Enabled = False
        AdxRBtnChartsStructureVarAbs.Enabled = False
        AdxRBtnChartsStructureVarRel.Enabled = False
        AdxRBtnChartsStructureVarWat.Enabled = False
        AdxRBtnChartsStructureFootball.Enabled = False
        AdxRBtnChartsStructureTornado.Enabled = False
        AdxRBtnChartsStructureStacked.Enabled = False
        AdxRBtnChartsStructureStacked100.Enabled = False

        ' The scale change, reset and unify buttons have context-menu twins further down
        ' (AdxRContextButtonScaleChange and the rest), which are separate objects and are disabled
        ' there.
        AdxRMenuScale.Enabled = False
        AdxRBtnScaleChange.Enabled = False
        AdxRBtnScaleReset.Enabled = False
        AdxRBtnScaleUnify.Enabled = False

        ' Menus are set at three levels here: AdxRMenuScaleGroupMain, AdxRMenuScaleGroup and the
        ' nine numbered menus AdxRMenuScaleGroup1 through AdxRMenuScaleGroup9.
        AdxRMenuScaleGroupMain.Enabled = False
        AdxRMenuScaleGroup.Enabled = False
        AdxRMenuScaleGroup1.Enabled = False
        AdxRMenuScaleGroup2.Enabled = False
        AdxRMenuScaleGroup3.Enabled = False
        AdxRMenuScaleGroup4.Enabled = False
        AdxRMenuScaleGroup5.Enabled = False
        AdxRMenuScaleGroup6.Enabled = False
        AdxRMenuScaleGroup7.Enabled = False
        AdxRMenuScaleGroup8.Enabled = False
        AdxRMenuScaleGroup9.Enabled = False

        ' The relative buttons are numbered 1 to 9, in step with the numbered scale group menus
        ' above. A tenth group would need a menu line here plus its own relative and fixed button
        ' lines.
        AdxRBtnScaleRelative1.Enabled = False
        AdxRBtnScaleRelative2.Enabled = False
        AdxRBtnScaleRelative3.Enabled = False
        AdxRBtnScaleRelative4.Enabled = False
        AdxRBtnScaleRelative5.Enabled = False
        AdxRBtnScaleRelative6.Enabled = False
        AdxRBtnScaleRelative7.Enabled = False
        AdxRBtnScaleRelative8.Enabled = False
        AdxRBtnScaleRelative9.Enabled = False

        ' The nine fixed buttons follow the same numbering as the relative ones, so the two series
        ' must grow or shrink together.
        AdxRBtnScaleFixed1.Enabled = False
        AdxRBtnScaleFixed2.Enabled = False
        AdxRBtnScaleFixed3.Enabled = False
        AdxRBtnScaleFixed4.Enabled = False
        AdxRBtnScaleFixed5.Enabled = False
        AdxRBtnScaleFixed6.Enabled = False
        AdxRBtnScaleFixed7.Enabled = False
        AdxRBtnScaleFixed8.Enabled = False
        AdxRBtnScaleFixed9.Enabled = False

        ' These two group-level buttons sit outside the numbered series and are set separately.
        AdxRBtnRemoveScaleGroup.Enabled = False
        AdxRBtnScaleGroups.Enabled = False

        ' The ribbon size block has seven buttons. The context-menu size block below has a
        ' different set, including stack and select-all items, so the two are not one-to-one.
        AdxRMenuSize.Enabled = False
        AdxRBtnSizeCopyToRange.Enabled = False
        AdxRBtnSizeCheck.Enabled = False
        AdxRBtnSizeResize.Enabled = False
        AdxRBtnSizeResizeDef.Enabled = False
        AdxRBtnSizeAlignLeft.Enabled = False
        AdxRBtnSizeAlignTop.Enabled = False
        AdxRBtnSizeResizeCustom.Enabled = False

        ' The select-charts container and its two fixed-purpose buttons come before the numbered
        ' specific-group menus.
        AdxRMenuSelectCharts.Enabled = False
        AdxRBtnSelectChartsAll.Enabled = False
        AdxRBtnSelectChartsSelectedGroup.Enabled = False

        ' AdxRMenuSelectChartsSpecificGroup holds nine numbered submenus, numbered 1 to 9 like the
        ' scale groups, and each is disabled individually.
        AdxRMenuSelectChartsSpecificGroup.Enabled = False
        AdxRMenuSelectChartsSpecificGroup1.Enabled = False
        AdxRMenuSelectChartsSpecificGroup2.Enabled = False
        AdxRMenuSelectChartsSpecificGroup3.Enabled = False
        AdxRMenuSelectChartsSpecificGroup4.Enabled = False
        AdxRMenuSelectChartsSpecificGroup5.Enabled = False
        AdxRMenuSelectChartsSpecificGroup6.Enabled = False
        AdxRMenuSelectChartsSpecificGroup7.Enabled = False
        AdxRMenuSelectChartsSpecificGroup8.Enabled = False
        AdxRMenuSelectChartsSpecificGroup9.Enabled = False

        ' The Relative buttons for the nine select groups are listed first, then the Fixed ones,
        ' giving eighteen buttons in all for the nine submenus.
        AdxRBtnSelectChartsSpecificGroup1Relative.Enabled = False
        AdxRBtnSelectChartsSpecificGroup2Relative.Enabled = False
        AdxRBtnSelectChartsSpecificGroup3Relative.Enabled = False
        AdxRBtnSelectChartsSpecificGroup4Relative.Enabled = False
        AdxRBtnSelectChartsSpecificGroup5Relative.Enabled = False
        AdxRBtnSelectChartsSpecificGroup6Relative.Enabled = False
        AdxRBtnSelectChartsSpecificGroup7Relative.Enabled = False
        AdxRBtnSelectChartsSpecificGroup8Relative.Enabled = False
        AdxRBtnSelectChartsSpecificGroup9Relative.Enabled = False
        AdxRBtnSelectChartsSpecificGroup1Fixed.Enabled = False
        AdxRBtnSelectChartsSpecificGroup2Fixed.Enabled = False
        AdxRBtnSelectChartsSpecificGroup3Fixed.Enabled = False
        AdxRBtnSelectChartsSpecificGroup4Fixed.Enabled = False
        AdxRBtnSelectChartsSpecificGroup5Fixed.Enabled = False
        AdxRBtnSelectChartsSpecificGroup6Fixed.Enabled = False
        AdxRBtnSelectChartsSpecificGroup7Fixed.Enabled = False
        AdxRBtnSelectChartsSpecificGroup8Fixed.Enabled = False
        AdxRBtnSelectChartsSpecificGroup9Fixed.Enabled = False
        ' AdxRBtnChangeSource, AdxRBtnFormat and AdxRBtnLabels have context-menu namesakes
        ' (AdxRContextButtonSourceChange, AdxRContextButtonFormat, AdxRContextButtonLabels). These
        ' are distinct fields and are set in their own lines further down.
        AdxRBtnChangeSource.Enabled = False
        AdxRBtnFormat.Enabled = False
        AdxRBtnLabels.Enabled = False


        ' The variance-line ribbon items appear again as AdxRContextMenuVL items and as the
        ' TaskPaneVarianceLine and TaskPaneVarianceLineEdit panes, and each of these is turned off
        ' in its own place in this method.
        AdxRMenuVarLine.Enabled = False
        AdxRBtnVarLineAdd.Enabled = False
        AdxRBtnVarLineEdit.Enabled = False

        ' AdxRBtnTable stands alone with no container, so only this line disables it.
        AdxRBtnTable.Enabled = False

        ' The two export buttons go off with their container.
        AdxRMenuExports.Enabled = False
        AdxRBtnExportPDF.Enabled = False
        AdxRBtnExportImage.Enabled = False

        ' All three PowerPoint items are disabled, including AdxRBtnPPTLinksRemove.
        AdxRMenuPPT.Enabled = False
        AdxRBtnPPTcopy.Enabled = False
        AdxRBtnPPTlink.Enabled = False
        AdxRBtnPPTLinksRemove.Enabled = False

        ' The comments container and its five buttons are set here.
        AdxRMenuComments.Enabled = False
        AdxRBtnCommentAdd.Enabled = False
        AdxRBtnCommentNumberAdd.Enabled = False
        AdxRBtnCommentMarkingAdd.Enabled = False
        AdxRBtnCommentAlignLeft.Enabled = False
        AdxRBtnCommentAlignTop.Enabled = False

        ' AdxRLabelActiveStyle is a label and AdxRCheckAutoScale is a checkbox. Both take the same
        ' Enabled flag as the buttons and are disabled alongside AdxRBtnActiveStyle.
        AdxRBtnLibrary.Enabled = False
        AdxRLabelActiveStyle.Enabled = False
        AdxRBtnActiveStyle.Enabled = False
        AdxRCheckAutoScale.Enabled = False

        ' The settings and report-issue buttons are disabled as well, so apart from the license
        ' button nothing remains usable in this area.
        AdxRBtnOthersSettings.Enabled = False
        AdxRBtnReportIssue.Enabled = False
        ' The license button is set to True on purpose rather than left alone. That makes it end
        ' up enabled even if some earlier state had switched it off.
        AdxRBtnOthersLicense.Enabled = True
        ' Contact support goes off along with the other support-related buttons, leaving the
        ' license button as the only enabled one in this area.
        AdxRBtnContactSupport.Enabled = False

        ' AdxRMenuHelp is disabled after the buttons set above; the order of these independent
        ' assignments does not change the final flags.
        AdxRMenuHelp.Enabled = False

        ' The refresh and source buttons are set individually because none of them is placed under
        ' a container in this method.
        AdxRBtnRefreshManager.Enabled = False
        AdxRBtnRefreshShape.Enabled = False
        AdxRBtnSourceDelete.Enabled = False
        AdxRBtnSourceInfo.Enabled = False
        AdxRBtnSourceOpen.Enabled = False

        ' AdxRBtnLibraryPPT is listed on its own line, separate from AdxRBtnLibrary above; each
        ' field needs its own assignment.
        AdxRBtnLibraryPPT.Enabled = False

        ' The context-menu controls start here. They are separate objects from the ribbon controls
        ' with similar names, so disabling the ribbon set does not reach them.
        AdxRContextMenuMAIN.Enabled = False
        AdxRContextMenuScale.Enabled = False
        AdxRContextButtonScaleChange.Enabled = False
        AdxRContextButtonScaleReset.Enabled = False
        AdxRContextButtonScaleUnify.Enabled = False
        ' The context scale group menu comes with three buttons for adding, removing and automatic
        ' grouping, all disabled here.
        AdxRContextButtonMenuScaleGroupMain.Enabled = False
        AdxRContextButtonScaleGroupAdd.Enabled = False
        AdxRContextButtonScaleGroupRemove.Enabled = False
        AdxRContextButtonScaleGroupAuto.Enabled = False

        ' The nine numbered add menus follow the same 1 to 9 numbering as the ribbon scale groups.
        AdxRContextMenuScaleGroupAdd1.Enabled = False
        AdxRContextMenuScaleGroupAdd2.Enabled = False
        AdxRContextMenuScaleGroupAdd3.Enabled = False
        AdxRContextMenuScaleGroupAdd4.Enabled = False
        AdxRContextMenuScaleGroupAdd5.Enabled = False
        AdxRContextMenuScaleGroupAdd6.Enabled = False
        AdxRContextMenuScaleGroupAdd7.Enabled = False
        AdxRContextMenuScaleGroupAdd8.Enabled = False
        AdxRContextMenuScaleGroupAdd9.Enabled = False

        ' Context relative buttons 1 to 9, each its own field.
        AdxRContextButtonScaleRelative1.Enabled = False
        AdxRContextButtonScaleRelative2.Enabled = False
        AdxRContextButtonScaleRelative3.Enabled = False
        AdxRContextButtonScaleRelative4.Enabled = False
        AdxRContextButtonScaleRelative5.Enabled = False
        AdxRContextButtonScaleRelative6.Enabled = False
        AdxRContextButtonScaleRelative7.Enabled = False
        AdxRContextButtonScaleRelative8.Enabled = False
        AdxRContextButtonScaleRelative9.Enabled = False

        ' Context fixed buttons 1 to 9 complete the context scale series; any new number needs an
        ' add menu line and both button lines.
        AdxRContextButtonScaleFixed1.Enabled = False
        AdxRContextButtonScaleFixed2.Enabled = False
        AdxRContextButtonScaleFixed3.Enabled = False
        AdxRContextButtonScaleFixed4.Enabled = False
        AdxRContextButtonScaleFixed5.Enabled = False
        AdxRContextButtonScaleFixed6.Enabled = False
        AdxRContextButtonScaleFixed7.Enabled = False
        AdxRContextButtonScaleFixed8.Enabled = False
        AdxRContextButtonScaleFixed9.Enabled = False

        ' The context size menu holds eight size buttons, more than the ribbon size block, and
        ' each one is listed.
        AdxRContextMenuSize.Enabled = False
        AdxRContextButtonSizeCopyToRange.Enabled = False
        AdxRContextButtonSizeCheck.Enabled = False
        AdxRContextButtonSizeSetCustom.Enabled = False
        AdxRContextButtonSizeResizeToDefault.Enabled = False
        AdxRContextButtonSizeResizeAndAlignLeft.Enabled = False
        AdxRContextButtonSizeResizeAndAlignTop.Enabled = False
        AdxRContextButtonSizeResizeAndStack.Enabled = False
        AdxRContextButtonSizeSelectAll.Enabled = False
        ' These three context buttons come after the size buttons but are not part of
        ' AdxRContextMenuSize's own group.
        AdxRContextButtonSourceChange.Enabled = False
        AdxRContextButtonFormat.Enabled = False
        AdxRContextButtonLabels.Enabled = False

        ' The context variance-line menu and its add and edit buttons are disabled together.
        AdxRContextMenuVL.Enabled = False
        AdxRContextButtonVLAdd.Enabled = False
        AdxRContextButtonVLEdit.Enabled = False

        ' The task panes are switched off through the same Enabled property as the ribbon
        ' controls.
        TaskPaneSourceChange.Enabled = False
        TaskPaneGeneral.Enabled = False

        ' Both variance-line panes are set, the plain one and the edit one.
        TaskPaneVarianceLine.Enabled = False
        TaskPaneVarianceLineEdit.Enabled = False

        ' The data-labels pane is set on its own line.
        TaskPaneDataLabels.Enabled = False

        ' TaskPaneChartStart is set by itself.
        TaskPaneChartStart.Enabled = False

        ' Both PowerPoint-related panes are disabled here, the last of the task panes.
        TaskPanePptConnectionInfo.Enabled = False
        TaskPanePptManagerRefresh.Enabled = False

        ' SHORTCUTS:
        AdxKeyboardShortcut1.Enabled = False
        ' The keyboard shortcuts are individual fields numbered without gaps from 1 to 182, so
        ' every number gets its own line; the first one sits just above this line.
        AdxKeyboardShortcut2.Enabled = False
        AdxKeyboardShortcut3.Enabled = False
        AdxKeyboardShortcut4.Enabled = False
        AdxKeyboardShortcut5.Enabled = False
        AdxKeyboardShortcut6.Enabled = False
        AdxKeyboardShortcut7.Enabled = False
        AdxKeyboardShortcut8.Enabled = False
        AdxKeyboardShortcut9.Enabled = False
        AdxKeyboardShortcut10.Enabled = False
        AdxKeyboardShortcut11.Enabled = False
        AdxKeyboardShortcut12.Enabled = False
        AdxKeyboardShortcut13.Enabled = False
        AdxKeyboardShortcut14.Enabled = False
        AdxKeyboardShortcut15.Enabled = False
        AdxKeyboardShortcut16.Enabled = False
        AdxKeyboardShortcut17.Enabled = False
        AdxKeyboardShortcut18.Enabled = False
        AdxKeyboardShortcut19.Enabled = False
        AdxKeyboardShortcut20.Enabled = False
        AdxKeyboardShortcut21.Enabled = False
        AdxKeyboardShortcut22.Enabled = False
        AdxKeyboardShortcut23.Enabled = False
        AdxKeyboardShortcut24.Enabled = False
        AdxKeyboardShortcut25.Enabled = False
        AdxKeyboardShortcut26.Enabled = False
        AdxKeyboardShortcut27.Enabled = False
        AdxKeyboardShortcut28.Enabled = False
        AdxKeyboardShortcut29.Enabled = False
        AdxKeyboardShortcut30.Enabled = False
        AdxKeyboardShortcut31.Enabled = False
        AdxKeyboardShortcut32.Enabled = False
        AdxKeyboardShortcut33.Enabled = False
        AdxKeyboardShortcut34.Enabled = False
        AdxKeyboardShortcut35.Enabled = False
        AdxKeyboardShortcut36.Enabled = False
        AdxKeyboardShortcut37.Enabled = False
        AdxKeyboardShortcut38.Enabled = False
        AdxKeyboardShortcut39.Enabled = False
        AdxKeyboardShortcut40.Enabled = False
        AdxKeyboardShortcut41.Enabled = False
        AdxKeyboardShortcut42.Enabled = False
        AdxKeyboardShortcut43.Enabled = False
        AdxKeyboardShortcut44.Enabled = False
        AdxKeyboardShortcut45.Enabled = False
        ' The shortcut lines are all identical in form; only the number changes, so a missing or
        ' repeated number is easy to spot by scanning.
        AdxKeyboardShortcut46.Enabled = False
        AdxKeyboardShortcut47.Enabled = False
        AdxKeyboardShortcut48.Enabled = False
        AdxKeyboardShortcut49.Enabled = False
        AdxKeyboardShortcut50.Enabled = False
        AdxKeyboardShortcut51.Enabled = False
        AdxKeyboardShortcut52.Enabled = False
        AdxKeyboardShortcut53.Enabled = False
        AdxKeyboardShortcut54.Enabled = False
        AdxKeyboardShortcut55.Enabled = False
        AdxKeyboardShortcut56.Enabled = False
        AdxKeyboardShortcut57.Enabled = False
        AdxKeyboardShortcut58.Enabled = False
        AdxKeyboardShortcut59.Enabled = False
        AdxKeyboardShortcut60.Enabled = False
        AdxKeyboardShortcut61.Enabled = False
        AdxKeyboardShortcut62.Enabled = False
        AdxKeyboardShortcut63.Enabled = False
        AdxKeyboardShortcut64.Enabled = False
        AdxKeyboardShortcut65.Enabled = False
        AdxKeyboardShortcut66.Enabled = False
        AdxKeyboardShortcut67.Enabled = False
        AdxKeyboardShortcut68.Enabled = False
        AdxKeyboardShortcut69.Enabled = False
        AdxKeyboardShortcut70.Enabled = False
        AdxKeyboardShortcut71.Enabled = False
        AdxKeyboardShortcut72.Enabled = False
        AdxKeyboardShortcut73.Enabled = False
        AdxKeyboardShortcut74.Enabled = False
        AdxKeyboardShortcut75.Enabled = False
        AdxKeyboardShortcut76.Enabled = False
        AdxKeyboardShortcut77.Enabled = False
        AdxKeyboardShortcut78.Enabled = False
        AdxKeyboardShortcut79.Enabled = False
        AdxKeyboardShortcut80.Enabled = False
        AdxKeyboardShortcut81.Enabled = False
        AdxKeyboardShortcut82.Enabled = False
        AdxKeyboardShortcut83.Enabled = False
        AdxKeyboardShortcut84.Enabled = False
        AdxKeyboardShortcut85.Enabled = False
        AdxKeyboardShortcut86.Enabled = False
        AdxKeyboardShortcut87.Enabled = False
        AdxKeyboardShortcut88.Enabled = False
        AdxKeyboardShortcut89.Enabled = False
        AdxKeyboardShortcut90.Enabled = False
        AdxKeyboardShortcut91.Enabled = False
        AdxKeyboardShortcut92.Enabled = False
        AdxKeyboardShortcut93.Enabled = False
        AdxKeyboardShortcut94.Enabled = False
        AdxKeyboardShortcut95.Enabled = False
        ' Past this point the numbering simply continues; no shortcut is left on, unlike the
        ' license button among the ribbon controls.
        AdxKeyboardShortcut96.Enabled = False
        AdxKeyboardShortcut97.Enabled = False
        AdxKeyboardShortcut98.Enabled = False
        AdxKeyboardShortcut99.Enabled = False
        AdxKeyboardShortcut100.Enabled = False
        AdxKeyboardShortcut101.Enabled = False
        AdxKeyboardShortcut102.Enabled = False
        AdxKeyboardShortcut103.Enabled = False
        AdxKeyboardShortcut104.Enabled = False
        AdxKeyboardShortcut105.Enabled = False
        AdxKeyboardShortcut106.Enabled = False
        AdxKeyboardShortcut107.Enabled = False
        AdxKeyboardShortcut108.Enabled = False
        AdxKeyboardShortcut109.Enabled = False
        AdxKeyboardShortcut110.Enabled = False
        AdxKeyboardShortcut111.Enabled = False
        AdxKeyboardShortcut112.Enabled = False
        AdxKeyboardShortcut113.Enabled = False
        AdxKeyboardShortcut114.Enabled = False
        AdxKeyboardShortcut115.Enabled = False
        AdxKeyboardShortcut116.Enabled = False
        AdxKeyboardShortcut117.Enabled = False
        AdxKeyboardShortcut118.Enabled = False
        AdxKeyboardShortcut119.Enabled = False
        AdxKeyboardShortcut120.Enabled = False
        AdxKeyboardShortcut121.Enabled = False
        AdxKeyboardShortcut122.Enabled = False
        AdxKeyboardShortcut123.Enabled = False
        AdxKeyboardShortcut124.Enabled = False
        AdxKeyboardShortcut125.Enabled = False
        AdxKeyboardShortcut126.Enabled = False
        AdxKeyboardShortcut127.Enabled = False
        AdxKeyboardShortcut128.Enabled = False
        AdxKeyboardShortcut129.Enabled = False
        AdxKeyboardShortcut130.Enabled = False
        AdxKeyboardShortcut131.Enabled = False
        AdxKeyboardShortcut132.Enabled = False
        AdxKeyboardShortcut133.Enabled = False
        AdxKeyboardShortcut134.Enabled = False
        AdxKeyboardShortcut135.Enabled = False
        AdxKeyboardShortcut136.Enabled = False
        AdxKeyboardShortcut137.Enabled = False
        AdxKeyboardShortcut138.Enabled = False
        AdxKeyboardShortcut139.Enabled = False
        AdxKeyboardShortcut140.Enabled = False
        AdxKeyboardShortcut141.Enabled = False
        AdxKeyboardShortcut142.Enabled = False
        AdxKeyboardShortcut143.Enabled = False
        AdxKeyboardShortcut144.Enabled = False
        AdxKeyboardShortcut145.Enabled = False
        AdxKeyboardShortcut146.Enabled = False
        AdxKeyboardShortcut147.Enabled = False
        AdxKeyboardShortcut148.Enabled = False
        AdxKeyboardShortcut149.Enabled = False
        AdxKeyboardShortcut150.Enabled = False
        AdxKeyboardShortcut151.Enabled = False
        AdxKeyboardShortcut152.Enabled = False
        AdxKeyboardShortcut153.Enabled = False
        AdxKeyboardShortcut154.Enabled = False
        AdxKeyboardShortcut155.Enabled = False
        AdxKeyboardShortcut156.Enabled = False
        AdxKeyboardShortcut157.Enabled = False
        AdxKeyboardShortcut158.Enabled = False
        AdxKeyboardShortcut159.Enabled = False
        AdxKeyboardShortcut160.Enabled = False
        AdxKeyboardShortcut161.Enabled = False
        AdxKeyboardShortcut162.Enabled = False
        AdxKeyboardShortcut163.Enabled = False
        AdxKeyboardShortcut164.Enabled = False
        AdxKeyboardShortcut165.Enabled = False
        AdxKeyboardShortcut166.Enabled = False
        AdxKeyboardShortcut167.Enabled = False
        AdxKeyboardShortcut168.Enabled = False
        AdxKeyboardShortcut169.Enabled = False
        AdxKeyboardShortcut170.Enabled = False
        AdxKeyboardShortcut171.Enabled = False
        AdxKeyboardShortcut172.Enabled = False
        AdxKeyboardShortcut173.Enabled = False
        AdxKeyboardShortcut174.Enabled = False
        AdxKeyboardShortcut175.Enabled = False
        AdxKeyboardShortcut176.Enabled = False
        AdxKeyboardShortcut177.Enabled = False
        AdxKeyboardShortcut178.Enabled = False
        AdxKeyboardShortcut179.Enabled = False
        AdxKeyboardShortcut180.Enabled = False
        AdxKeyboardShortcut181.Enabled = False
        ' AdxKeyboardShortcut182 is the highest number set. A shortcut component numbered above it
        ' would stay enabled after this method returns.
        AdxKeyboardShortcut182.Enabled = False

    End Sub

#End Region


#End Region
End Class
