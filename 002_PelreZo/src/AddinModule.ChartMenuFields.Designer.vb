Imports ObroVik.MSO
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Partial Public Class AddinModule
    Inherits ADXAddinModule
    
    Friend WithEvents AdxRGroupStructure as ObroVik.MSO.ADXRibbonGroup
    
    Friend WithEvents AdxRGroupFormat as ObroVik.MSO.ADXRibbonGroup
    
    Friend WithEvents AdxRBtnChartsTimelineVarAreaNonZero as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRMenuSepAlignments as ObroVik.MSO.ADXRibbonMenuSeparator
    
    Friend WithEvents AdxRMenuSepIndentation as ObroVik.MSO.ADXRibbonMenuSeparator
    
    Friend WithEvents AdxRMenuSepDecimals as ObroVik.MSO.ADXRibbonMenuSeparator
    
    Friend WithEvents AdxRMenuSepNumberFormats as ObroVik.MSO.ADXRibbonMenuSeparator
    
    Friend WithEvents AdxRBtnViewResetView as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRMenuScale as ObroVik.MSO.ADXRibbonMenu
    
    Friend WithEvents AdxRMenuSize as ObroVik.MSO.ADXRibbonMenu
    
    Friend WithEvents AdxRBtnSizeResize as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRBtnSizeResizeDef as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRBtnSizeAlignLeft as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRBtnSizeAlignTop as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRBtnSizeCheck as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRBtnSizeResizeCustom as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRibbonMenu1 as ObroVik.MSO.ADXRibbonMenu
    
    Friend WithEvents AdxRibbonButton1 as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRibbonButton3 as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRibbonButton8 as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRibbonMenu2 as ObroVik.MSO.ADXRibbonMenu
    
    Friend WithEvents AdxRibbonButton9 as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRibbonButton10 as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRibbonButton11 as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRBtnScaleChange as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRBtnScaleReset as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRBtnScaleUnify as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRBtnLabels as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRMenuVarLine as ObroVik.MSO.ADXRibbonMenu
    
    Friend WithEvents AdxRBtnVarLineAdd as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRBtnVarLineEdit as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRBtnFormat as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRBtnSizeCopyToRange as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRBtnActiveStyle as ObroVik.MSO.ADXRibbonComboBox
    
    Private WithEvents ExcelRibbonContextMenu As ObroVik.MSO.ADXRibbonContextMenu
    
    Friend WithEvents AdxRContextMenuMAIN as ObroVik.MSO.ADXRibbonMenu
    
    Friend WithEvents AdxRContextButtonFormat as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRContextButtonLabels as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRGroupExports as ObroVik.MSO.ADXRibbonGroup
    
    Friend WithEvents AdxRMenuExports as ObroVik.MSO.ADXRibbonMenu
    
    Friend WithEvents AdxRBtnExportPDF as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRBtnExportImage as ObroVik.MSO.ADXRibbonButton
    
    Friend WithEvents AdxRGroupComments as ObroVik.MSO.ADXRibbonGroup
    
    Friend WithEvents AdxRMenuComments as ObroVik.MSO.ADXRibbonMenu
End Class
