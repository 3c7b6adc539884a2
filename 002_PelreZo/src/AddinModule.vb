Imports ObroVik.MSO
Imports System
Imports System.Windows.Forms
Imports System.Security.Permissions
Imports System.Diagnostics
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports ObroVik.PP
Imports PelreZo.QLM
Imports System.Drawing
Imports Microsoft.Office.Interop.Excel
Imports PelreZo.ChartDeleteEventClasses

<GuidAttribute("5F7525B7-6936-4289-A983-B6D7E04A7CC6"), ProgIdAttribute("PelreZo.AddinModule")> _
Partial Public Class AddinModule
  Inherits ObroVik.MSO.ADXAddinModule

#Region "Private Fields"

  ''' <summary>
  ''' Invoke and BeginInvoke on a Control run the call on the thread that created the control's
  ''' handle, and throw if that handle has not been created yet. This field is Nothing until
  ''' assigned.
  ''' </summary>
  Private uiThreadInvoker As Control
  ''' <summary>
  ''' Shared, so there is one value for the whole AppDomain, seen by every instance and every
  ''' thread. No locking guards writes to it or to s_DpiY.
  ''' </summary>
  Public Shared s_DpiX As Single
  ''' <summary>
  ''' Read alongside s_DpiX, so both should be set together; a reader between the two writes sees
  ''' one new value and one old.
  ''' </summary>
  Public Shared s_DpiY As Single

  ''' <summary>
  ''' Post queues work asynchronously on the context's thread and Send blocks until it has run.
  ''' SynchronizationContext.Current is Nothing on a thread that has no context, so a value
  ''' captured there stays Nothing.
  ''' </summary>
  Private uiContext As Threading.SynchronizationContext

  ''' <summary>
  ''' Starts as Nothing, like every reference field in this class, until code assigns it. Any member
  ''' that reads it before that assignment must test for Nothing first, or the call through it
  ''' throws NullReferenceException.
  ''' </summary>
  Private listener As SystemEventsListener

  ''' <summary>
  ''' Declared without WithEvents, so no Handles clause can bind to events this object raises. A
  ''' handler for it would have to be attached with AddHandler and later detached with
  ''' RemoveHandler.
  ''' </summary>
  Private lv As VELBENO_LV
  ''' <summary>
  ''' Starts as Nothing. In VB, comparing with = treats Nothing and an empty string as equal, but
  ''' reading .Length on Nothing throws, so how this field is tested matters.
  ''' </summary>
  Private errorMessage As String

  'chart delete

  'table creator instance
  Dim FrmTableCreatorInstance As FrmTableCreatorWIZ
  ' library

  ' link refresh
  Private ptPreviousName As String

  'vba detection

#End Region

  ' The Designer will insert new member declarations here.
#Region " Add-in Express automatic code "

  ' Required by Add-in Express - do not modify
  ' the methods within this region

  Friend WithEvents AdxRGroupOthers As ObroVik.MSO.ADXRibbonGroup
  ''' <summary>
  ''' Each pane item here is its own component; removing the field also removes every Handles
  ''' clause that names it.
  ''' </summary>
  Friend WithEvents TaskPaneGeneral As ObroVik.XL.ADXExcelTaskPanesCollectionItem
  ''' <summary>
  ''' WithEvents makes each of these fields a property behind the scenes. Assigning a different
  ''' instance detaches every Handles-bound handler from the old object and attaches it to the new
  ''' one. Setting the field to Nothing stops all of its events reaching this class.
  ''' </summary>
  Friend WithEvents TaskPaneDataLabels As ObroVik.XL.ADXExcelTaskPanesCollectionItem
  ''' <summary>
  ''' TaskPaneVarianceLine and TaskPaneVarianceLineEdit are two separate pane items. A handler bound
  ''' to one does not run for the other unless its Handles clause names both fields.
  ''' </summary>
  Friend WithEvents TaskPaneVarianceLine As ObroVik.XL.ADXExcelTaskPanesCollectionItem
  Friend WithEvents TaskPaneVarianceLineEdit As ObroVik.XL.ADXExcelTaskPanesCollectionItem
  ''' <summary>
  ''' Friend makes every field in this region visible to the whole assembly, not just this class.
  ''' Renaming or removing one can therefore break code in other files of the project as well as
  ''' Handles clauses here.
  ''' </summary>
  Friend WithEvents AdxRBtnOthersSettings As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Ribbon groups, menus and galleries are containers. The buttons listed after them are separate
  ''' fields, so each button keeps its own events wherever it is shown.
  ''' </summary>
  Friend WithEvents AdxRGroupProductivity As ObroVik.MSO.ADXRibbonGroup
  ''' <summary>
  ''' The rows menu and the columns menu declared further down use parallel names: Insert, Delete,
  ''' DeleteBlank, Collapse, Hide, Unhide, the four Replace variants, a size cycle and Autofit. A
  ''' change to one side usually has a counterpart on the other.
  ''' </summary>
  Friend WithEvents AdxRMenuRows As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnRowInsert As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnRowDelete As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnRowCollapse As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnRowHide As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnRowUnhide As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' AdxRibbonButton4, AdxRibbonGallery1, AdxRibbonButton5 and AdxRibbonButton6 keep generic
  ''' numbered names. Only the Handles clauses and designer code that use them show their role, so
  ''' check those before reusing or deleting any of them.
  ''' </summary>
  Friend WithEvents AdxRibbonButton4 As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Two row galleries, one for insertion and one for visibility. A third, AdxRGalleryRowGrouping,
  ''' is declared much later alongside AdxRBtnRowGroup, AdxRBtnRowUngroup and AdxRBtnRowExpand.
  ''' </summary>
  Friend WithEvents AdxRGalleryRowInsert As ObroVik.MSO.ADXRibbonGallery
  Friend WithEvents AdxRGalleryRowVisibility As ObroVik.MSO.ADXRibbonGallery
  Friend WithEvents AdxRibbonGallery1 As ObroVik.MSO.ADXRibbonGallery
  Friend WithEvents AdxRibbonButton5 As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRibbonButton6 As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Two directions, hidden to grouped and grouped to hidden, each have an All and a Sel button.
  ''' That makes four row buttons here, with four column buttons of the same shape further down.
  ''' </summary>
  Friend WithEvents AdxRBtnRowReplaceHiddenWithGroupedAll As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnRowReplaceHiddenWithGroupedSel As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnRowReplaceGroupedWithHiddenAll As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnRowReplaceGroupedWithHiddenSel As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' AdxRBtnRowHeightCycle pairs with AdxRBtnColumnWidthCycle in the columns menu.
  ''' AdxRBtnRowAutofit pairs with AdxRBtnColumnAutofit.
  ''' </summary>
  Friend WithEvents AdxRBtnRowHeightCycle As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnRowDeleteBlank As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnRowAutofit As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRMenuColumns As ObroVik.MSO.ADXRibbonMenu
  ''' <summary>
  ''' The columns menu holds three galleries: insertion, grouping and hiding. Rows have insertion,
  ''' visibility and grouping galleries.
  ''' </summary>
  Friend WithEvents AdxRGalleryColumnInsert As ObroVik.MSO.ADXRibbonGallery
  Friend WithEvents AdxRBtnColumnInsert As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnColumnDelete As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnColumnDeleteBlank As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRGalleryColumnGrouping As ObroVik.MSO.ADXRibbonGallery
  Friend WithEvents AdxRBtnColumnGroup As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnColumnUngroup As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnColumnCollapse As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnColumnExpand As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRGalleryHiding As ObroVik.MSO.ADXRibbonGallery
  Friend WithEvents AdxRBtnColumnHide As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnColumnUnhide As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Referenced by this exact identifier. A rename has to be applied to every Handles clause and
  ''' designer assignment that uses it in the same change, or the project stops compiling.
  ''' </summary>
  Friend WithEvents AdxRtnColumnReplaceHiddenWithGroupedAll As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' The same rule holds here: the identifier is used exactly as spelled in every place that binds
  ''' to it.
  ''' </summary>
  Friend WithEvents AdxRBtnColumnRepalceHiddenWithGroupedSel As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnColumnReplaceGroupedWithHiddenAll As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnColumnReplaceGroupedWithHiddenSel As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnColumnWidthCycle As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnColumnAutofit As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' The sheets menu splits its buttons across three galleries: visibility, movement and selection.
  ''' AdxRBtnSheetsHide belongs with the visibility buttons but is declared later in the file.
  ''' </summary>
  Friend WithEvents AdxRMenuSheets As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRGallerySheetsVisibility As ObroVik.MSO.ADXRibbonGallery
  Friend WithEvents AdxRGallerySheetsMovement As ObroVik.MSO.ADXRibbonGallery
  Friend WithEvents AdxRGallerySheetsSelection As ObroVik.MSO.ADXRibbonGallery
  ''' <summary>
  ''' First, Last, Next and Previous form one navigation set. Choose sits beside them.
  ''' </summary>
  Friend WithEvents AdxRBtnSheetsFirst As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSheetsLast As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSheetsNext As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSheetsPrevious As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSheetsChoose As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' MoveForward and MoveBackward are opposite directions of one operation. A handler shared by
  ''' both would tell them apart by the sender argument.
  ''' </summary>
  Friend WithEvents AdxRBtnSheetsMoveForward As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSheetsMoveBackward As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Three buttons move sheets between hidden and very hidden states. AdxRBtnSheetsUnhide and
  ''' AdxRBtnSheetsHide complete the visibility set.
  ''' </summary>
  Friend WithEvents AdxRBtnSheetsVeryHiddenSel As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSheetsVeryHideHidden As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSheetsHideVeryHidden As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSheetsUnhide As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' The alignment menu has three buttons: horizontal, vertical and center.
  ''' </summary>
  Friend WithEvents AdxRMenuAlignment As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnAlignmentHorizontal As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnAlignmentVertical As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnAlignmentCenter As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Six border placements or actions follow: top, bottom, left, right, around and clear. The two
  ''' colour buttons after them are a separate pair.
  ''' </summary>
  Friend WithEvents AdxRMenuBorder As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnBorderTop As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnBorderBottom As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnBorderLeft As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnBorderRight As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnBorderAround As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnBorderClear As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' AdxRBtnBorderColor and AdxRBtnBorderColorDef are separate controls, each with its own events.
  ''' </summary>
  Friend WithEvents AdxRBtnBorderColor As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnBorderColorDef As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' The number-format menu has seven format buttons. The four buttons after it, for decimals and
  ''' shifting, are declared right behind it.
  ''' </summary>
  Friend WithEvents AdxRMenuNumbers As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnNFormGeneral As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnNFormCurrency As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnNFormPercentage As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnNFormMultiple As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnNFormDate As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnNFormCustom As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnNFormRatio As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' AdxRBtnDecimalsAdd pairs with AdxRBtnRemove, and AdxRBtnShiftRight with AdxRBtnShiftLeft.
  ''' </summary>
  Friend WithEvents AdxRBtnDecimalsAdd As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnRemove As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnShiftRight As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnShiftLeft As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' The charts group holds two menus, timeline and structure. Each is divided by separators into
  ''' standard, variance and others sections.
  ''' </summary>
  Friend WithEvents AdxRGroupCharts As ObroVik.MSO.ADXRibbonGroup
  ''' <summary>
  ''' Timeline items are declared in two runs. Column, Line, Step and the three Var buttons come
  ''' first; Waterfall, VarAreaZero and Football follow the structure menu declaration; Stacked and
  ''' Stacked100 appear much later.
  ''' </summary>
  Friend WithEvents AdxRMenuChartsTimeline As ObroVik.MSO.ADXRibbonMenu
  ''' <summary>
  ''' Separators only divide the menu visually. They raise no events.
  ''' </summary>
  Friend WithEvents AdxRMenuSepChartsTimelineStandard As ObroVik.MSO.ADXRibbonMenuSeparator
  Friend WithEvents AdxRBtnChartsTimelineColumn As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnChartsTimelineLine As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnChartsTimelineStep As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRMenuSepChartsTimelineVariance As ObroVik.MSO.ADXRibbonMenuSeparator
  Friend WithEvents AdxRBtnChartsTimelineVarAbs As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnChartsTimelineVarRel As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnChartsTimelineVarWat As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' The structure menu mirrors the timeline menu. Its separators and its Bar, Waterfall, three
  ''' Var, Football and Tornado buttons follow a few lines down.
  ''' </summary>
  Friend WithEvents AdxRMenuChartsStructure As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnChartsTimelineWaterfall As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnChartsTimelineVarAreaZero As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRMenuSepChartsTimelineOthers As ObroVik.MSO.ADXRibbonMenuSeparator
  Friend WithEvents AdxRBtnChartsTimelineFootball As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRMenuSepChartsStructureStandard As ObroVik.MSO.ADXRibbonMenuSeparator
  Friend WithEvents AdxRBtnChartsStructureBar As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnChartsStructureWaterfall As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRMenuSepChartsStructureVariance As ObroVik.MSO.ADXRibbonMenuSeparator
  Friend WithEvents AdxRBtnChartsStructureVarAbs As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnChartsStructureVarRel As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnChartsStructureVarWat As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRMenuSepChartsStructureOthers As ObroVik.MSO.ADXRibbonMenuSeparator
  Friend WithEvents AdxRBtnChartsStructureFootball As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnChartsStructureTornado As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' View buttons are split too. ZoomIn, ZoomOut and Gridlines are here; MaximizeView, FreezeCycle
  ''' and SplitCycle come after the page setup items.
  ''' </summary>
  Friend WithEvents AdxRMenuView As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnViewZoomIn As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnViewZoomOut As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnViewGridlines As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' FastFill has two directions, right and down.
  ''' </summary>
  Friend WithEvents AdxRMenuFastFill As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnFastFillRight As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFastFillDown As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' AdxRMenuFormulas is declared before the notes menu. Its buttons, from FormulasAudit through
  ''' FormulasUnapplyNames, are declared further down.
  ''' </summary>
  Friend WithEvents AdxRMenuFormulas As ObroVik.MSO.ADXRibbonMenu
  ''' <summary>
  ''' The notes menu holds five action buttons and the nested AdxRMenuNotesVisibility. That
  ''' submenu's four Show and Hide buttons, each in All and Sel variants, are declared later.
  ''' </summary>
  Friend WithEvents AdxRMenuNotes As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnNotesAdd As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnNotesDelete As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnNotesDeleteEmpty As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnNotesDeleteAuthor As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnNotesApplyFormatting As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRMenuNotesVisibility As ObroVik.MSO.ADXRibbonMenu
  ''' <summary>
  ''' The font-cycle and fill-cycle menus group buttons that step through values one click at a
  ''' time. The Default and None buttons sit in the same menus.
  ''' </summary>
  Friend WithEvents AdxRMenuFontCycles As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnFontColorCycle As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFontColorDefault As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFontStyleCycle As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRMenuFillCycles As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnFillColorCycle As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFillNone As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFillAlternateColumns As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFillAlternateRows As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Font size has a cycle button plus separate increase and decrease buttons. These are three
  ''' distinct controls.
  ''' </summary>
  Friend WithEvents AdxRBtnFontSizeCycle As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFontSizeIncrease As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFontSizeDecrease As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' The footnotes menu has four buttons: insert, delete, hide and show.
  ''' </summary>
  Friend WithEvents AdxRMenuFootnotes As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnFootnotesInsert As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFootnotesDelete As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFootnotesHide As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFootnotesShow As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' AdxRBtnIndentationRight and AdxRBtnIndentationLeft are one opposite-direction pair.
  ''' </summary>
  Friend WithEvents AdxRBtnIndentationRight As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnIndentationLeft As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' A nested audit menu with three buttons: show precedents, show dependents and clear arrows.
  ''' </summary>
  Friend WithEvents AdxRMenuFormulasAudit As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnFormulasAuditShowPrecedents As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFormulasAuditShowDependents As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFormulasAuditClearArrows As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' These formula buttons live in AdxRMenuFormulas itself, not in the audit submenu.
  ''' </summary>
  Friend WithEvents AdxRBtnFormulasWrapError As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFormulasAnchor As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFormulasCommentCell As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFormulasCleanCell As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFormulasFlipSign As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFormulasUnapplyNames As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Page setup holds three print-area buttons and one page-break cycle button.
  ''' </summary>
  Friend WithEvents AdxRMenuPageSetup As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnPageSetupPrintAreaActive As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnPageSetupPrintAreaDelete As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnPageSetupPrintAreaAll As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnPageSetupPageBreaksCycle As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnViewMaximizeView As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnViewFreezeCycle As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnViewSplitCycle As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnNotesVisibilityShowAll As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnNotesVisibilityShowSel As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnNotesVisibilityHideAll As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnNotesVisibilityHideSel As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Underline, case-style and wrap-text buttons join the font set declared earlier.
  ''' </summary>
  Friend WithEvents AdxRBtnFontUnderlineCycle As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFontCaseStyleCycle As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnFontWrapText As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSheetsHide As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRGalleryRowGrouping As ObroVik.MSO.ADXRibbonGallery
  Friend WithEvents AdxRBtnRowGroup As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnRowUngroup As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnRowExpand As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Five comment buttons follow: add, number add, align left, align top and marking add.
  ''' </summary>
  Friend WithEvents AdxRBtnCommentAdd As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnCommentNumberAdd As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnCommentAlignLeft As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnCommentAlignTop As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnCommentMarkingAdd As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' A separator and a label in the same run. AdxRLabelActiveStyle is a label control, not a
  ''' button.
  ''' </summary>
  Friend WithEvents AdxRibbonSeparator1 As ObroVik.MSO.ADXRibbonSeparator
  Friend WithEvents AdxRLabelActiveStyle As ObroVik.MSO.ADXRibbonLabel
  ''' <summary>
  ''' Five chart style entries, numbered 1 to 5, typed as ADXRibbonItem rather than ADXRibbonButton.
  ''' </summary>
  Friend WithEvents AdxRibbonChartStyle1 As ObroVik.MSO.ADXRibbonItem
  Friend WithEvents AdxRibbonChartStyle2 As ObroVik.MSO.ADXRibbonItem
  Friend WithEvents AdxRibbonChartStyle3 As ObroVik.MSO.ADXRibbonItem
  Friend WithEvents AdxRibbonChartStyle4 As ObroVik.MSO.ADXRibbonItem
  Friend WithEvents AdxRibbonChartStyle5 As ObroVik.MSO.ADXRibbonItem
  ''' <summary>
  ''' Context menus for scale, size and VL. The buttons after them are the items of those menus,
  ''' declared in the same order.
  ''' </summary>
  Friend WithEvents AdxRContextMenuScale As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRContextMenuSize As ObroVik.MSO.ADXRibbonMenu
  ''' <summary>
  ''' Three scale buttons: change, reset and unify. They sit alongside
  ''' AdxRContextButtonMenuScaleGroupMain and the numbered ScaleGroupAdd submenus.
  ''' </summary>
  Friend WithEvents AdxRContextButtonScaleChange As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonScaleReset As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonScaleUnify As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextMenuVL As ObroVik.MSO.ADXRibbonMenu
  ''' <summary>
  ''' Eight size buttons cover select-all, copy-to-range, check, a custom setting and four resize
  ''' variants.
  ''' </summary>
  Friend WithEvents AdxRContextButtonSizeSelectAll As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonSizeCopyToRange As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonSizeCheck As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonSizeSetCustom As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonSizeResizeToDefault As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonSizeResizeAndAlignLeft As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonSizeResizeAndAlignTop As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonSizeResizeAndStack As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' AdxRContextButtonVLAdd and AdxRContextButtonVLEdit belong with AdxRContextMenuVL.
  ''' </summary>
  Friend WithEvents AdxRContextButtonVLAdd As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonVLEdit As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Parent menu for the scale-group submenus numbered 1 to 9.
  ''' </summary>
  Friend WithEvents AdxRContextButtonMenuScaleGroupMain As ObroVik.MSO.ADXRibbonMenu
  ''' <summary>
  ''' Excel pane item, so it belongs with TaskPanesManagerChart.
  ''' </summary>
  Friend WithEvents TaskPaneSourceChange As ObroVik.XL.ADXExcelTaskPanesCollectionItem
  ''' <summary>
  ''' Generic default name. Only its Handles clauses and designer setup show which pane it stands
  ''' for.
  ''' </summary>
  Friend WithEvents AdxExcelTaskPanesCollectionItem1 As ObroVik.XL.ADXExcelTaskPanesCollectionItem
  ''' <summary>
  ''' One ribbon button and one context-menu button for the same source change. To give both the
  ''' same behaviour, a single handler can list both fields in its Handles clause.
  ''' </summary>
  Friend WithEvents AdxRBtnChangeSource As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonSourceChange As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Nine context submenus, indexed 1 to 9. Each index has a matching Relative and Fixed button
  ''' further down. Adding or removing an index means touching the menu and both of its buttons
  ''' together.
  ''' </summary>
  Friend WithEvents AdxRContextMenuScaleGroupAdd1 As ObroVik.MSO.ADXRibbonMenu
  ''' <summary>
  ''' Submenus 2 to 9 continue the numbered series begun by AdxRContextMenuScaleGroupAdd1.
  ''' </summary>
  Friend WithEvents AdxRContextMenuScaleGroupAdd2 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRContextMenuScaleGroupAdd3 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRContextMenuScaleGroupAdd4 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRContextMenuScaleGroupAdd5 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRContextMenuScaleGroupAdd6 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRContextMenuScaleGroupAdd7 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRContextMenuScaleGroupAdd8 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRContextMenuScaleGroupAdd9 As ObroVik.MSO.ADXRibbonMenu
  ''' <summary>
  ''' Buttons come in Relative and Fixed pairs, one pair per index 1 to 9. A pair's digit matches
  ''' the digit of its AdxRContextMenuScaleGroupAdd menu.
  ''' </summary>
  Friend WithEvents AdxRContextButtonScaleRelative1 As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Fixed partner of AdxRContextButtonScaleRelative1.
  ''' </summary>
  Friend WithEvents AdxRContextButtonScaleFixed1 As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonScaleRelative2 As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonScaleFixed2 As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonScaleRelative3 As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonScaleFixed3 As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonScaleRelative4 As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonScaleFixed4 As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonScaleRelative5 As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonScaleFixed5 As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonScaleRelative6 As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRContextButtonScaleFixed6 As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' The last numbered scale button in this list. The help and chart buttons after it start
  ''' unrelated groups.
  ''' </summary>
  Friend WithEvents AdxRContextButtonScaleRelative7 As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' AdxRBtnReportIssue and AdxRBtnContactSupport sit with AdxRMenuHelp.
  ''' </summary>
  Friend WithEvents AdxRBtnReportIssue As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRMenuHelp As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnContactSupport As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Stacked and Stacked100 exist for both the timeline and the structure menus: four buttons in
  ''' two matching pairs.
  ''' </summary>
  Friend WithEvents AdxRBtnChartsTimelineStacked As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnChartsTimelineStacked100 As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnChartsStructureStacked As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnChartsStructureStacked100 As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' The only button here with PPT in its name. It stands alone rather than in a named menu group.
  ''' </summary>
  Friend WithEvents AdxRBtnPPTLinksRemove As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' A third set uses the same scheme: one submenu per index 1 to 9, each with a Relative and a
  ''' Fixed button.
  ''' </summary>
  Friend WithEvents AdxRMenuSelectCharts As ObroVik.MSO.ADXRibbonMenu
  ''' <summary>
  ''' AdxRBtnSelectChartsAll works on every chart at once. The numbered submenus below pick one
  ''' group at a time.
  ''' </summary>
  Friend WithEvents AdxRBtnSelectChartsAll As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Parent of the numbered submenus AdxRMenuSelectChartsSpecificGroup1 through
  ''' AdxRMenuSelectChartsSpecificGroup9.
  ''' </summary>
  Friend WithEvents AdxRMenuSelectChartsSpecificGroup As ObroVik.MSO.ADXRibbonMenu
  ''' <summary>
  ''' Index 1 of the select-charts set. Its buttons carry the same digit in their names, as in
  ''' SpecificGroup1Relative and SpecificGroup1Fixed.
  ''' </summary>
  Friend WithEvents AdxRMenuSelectChartsSpecificGroup1 As ObroVik.MSO.ADXRibbonMenu
  ''' <summary>
  ''' Sits beside the numbered submenus instead of inside them, so it is not part of the 1 to 9
  ''' sequence.
  ''' </summary>
  Friend WithEvents AdxRBtnSelectChartsSelectedGroup As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' The Relative and Fixed buttons for index 1. Each is a separate control with its own events.
  ''' </summary>
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup1Relative As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup1Fixed As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Index 2 of the select-charts set, followed by its Relative and Fixed buttons.
  ''' </summary>
  Friend WithEvents AdxRMenuSelectChartsSpecificGroup2 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup2Relative As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup2Fixed As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Indexes 3 to 9 repeat the same three-line pattern: one submenu, then its Relative button, then
  ''' its Fixed button.
  ''' </summary>
  Friend WithEvents AdxRMenuSelectChartsSpecificGroup3 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup3Relative As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup3Fixed As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRMenuSelectChartsSpecificGroup4 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup4Relative As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup4Fixed As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRMenuSelectChartsSpecificGroup5 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup5Relative As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup5Fixed As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRMenuSelectChartsSpecificGroup6 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup6Relative As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup6Fixed As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRMenuSelectChartsSpecificGroup7 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup7Relative As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup7Fixed As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRMenuSelectChartsSpecificGroup8 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup8Relative As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup8Fixed As ObroVik.MSO.ADXRibbonButton
  ''' <summary>
  ''' Index 9 closes the select-charts numbering. A new index would add one menu and two buttons in
  ''' the same pattern.
  ''' </summary>
  Friend WithEvents AdxRMenuSelectChartsSpecificGroup9 As ObroVik.MSO.ADXRibbonMenu
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup9Relative As ObroVik.MSO.ADXRibbonButton
  Friend WithEvents AdxRBtnSelectChartsSpecificGroup9Fixed As ObroVik.MSO.ADXRibbonButton
#End Region

End Class
