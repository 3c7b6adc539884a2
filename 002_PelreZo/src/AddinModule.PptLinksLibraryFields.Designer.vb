Imports System.Runtime.InteropServices
Imports ObroVik.MSO
Imports Microsoft.Office.Interop

Partial Public Class AddinModule
	Inherits ObroVik.MSO.ADXAddinModule
	
	#Region " Add-in Express Automatic Code "
	
	Private WithEvents AdxKeyboardShortcut148 As ObroVik.MSO.ADXKeyboardShortcut
	
	Private WithEvents AdxKeyboardShortcut149 As ObroVik.MSO.ADXKeyboardShortcut
	
	Private WithEvents AdxKeyboardShortcut150 As ObroVik.MSO.ADXKeyboardShortcut
	
	Private WithEvents AdxKeyboardShortcut151 As ObroVik.MSO.ADXKeyboardShortcut
	
	Private WithEvents AdxKeyboardShortcut152 As ObroVik.MSO.ADXKeyboardShortcut
	
	Friend WithEvents AdxRBtnOthersLicense As ObroVik.MSO.ADXRibbonButton
	
	Friend WithEvents TaskPaneChartStart As ObroVik.XL.ADXExcelTaskPanesCollectionItem
	
	Private WithEvents TaskPanesManagerPPT As ObroVik.PP.ADXPowerPointTaskPanesManager
	
	Friend WithEvents AdxRMenuPPT As ObroVik.MSO.ADXRibbonMenu
	
	Friend WithEvents AdxRBtnPPTcopy As ObroVik.MSO.ADXRibbonButton
	
	Friend WithEvents AdxRBtnPPTlink As ObroVik.MSO.ADXRibbonButton
	
	Private WithEvents AdxRibbonPpt As ObroVik.MSO.ADXRibbonTab
	
	Friend WithEvents AdxRGroupUpdating As ObroVik.MSO.ADXRibbonGroup
	
	Friend WithEvents AdxRBtnRefreshManager As ObroVik.MSO.ADXRibbonButton
	
	Private WithEvents AdxPowerPointAppEvents1 As ObroVik.MSO.ADXPowerPointAppEvents
	
	Friend WithEvents AdxRBtnSourceOpen As ObroVik.MSO.ADXRibbonButton
	
	Friend WithEvents AdxRBtnSourceInfo As ObroVik.MSO.ADXRibbonButton
	
	Friend WithEvents AdxRBtnSourceDelete As ObroVik.MSO.ADXRibbonButton
	
	Friend WithEvents AdxRBtnRefreshShape As ObroVik.MSO.ADXRibbonButton
	
	Friend WithEvents AdxRGroupLinks As ObroVik.MSO.ADXRibbonGroup
	
	Friend WithEvents TaskPanePptConnectionInfo As ObroVik.PP.ADXPowerPointTaskPanesCollectionItem
	
	Friend WithEvents TaskPanePptManagerRefresh As ObroVik.PP.ADXPowerPointTaskPanesCollectionItem
	
	Friend WithEvents AdxRBtnLibrary As ObroVik.MSO.ADXRibbonButton
	
	Friend WithEvents AdxRGroupTemplates As ObroVik.MSO.ADXRibbonGroup
	
	Private WithEvents AdxKeyboardShortcut153 As ObroVik.MSO.ADXKeyboardShortcut
	
	Private WithEvents AdxKeyboardShortcut154 As ObroVik.MSO.ADXKeyboardShortcut
	
	Private WithEvents AdxKeyboardShortcut155 As ObroVik.MSO.ADXKeyboardShortcut
	
	Friend WithEvents AdxRGroupLibrary As ObroVik.MSO.ADXRibbonGroup
	
	Friend WithEvents AdxRBtnLibraryPPT As ObroVik.MSO.ADXRibbonButton
	
	Friend WithEvents AdxRBtnRemoveScaleGroup As ObroVik.MSO.ADXRibbonButton
	
	Friend WithEvents AdxRBtnScaleGroups As ObroVik.MSO.ADXRibbonButton
	
	Friend WithEvents AdxRMenuScaleGroup As ObroVik.MSO.ADXRibbonMenu
	
	Friend WithEvents AdxRGroupTables As ObroVik.MSO.ADXRibbonGroup
	
	Friend WithEvents AdxRBtnTable As ObroVik.MSO.ADXRibbonButton
	
	Private WithEvents AdxKeyboardShortcut156 As ObroVik.MSO.ADXKeyboardShortcut
	
	Friend WithEvents AdxRContextButtonScaleGroupAdd As ObroVik.MSO.ADXRibbonMenu
	
	Friend WithEvents AdxRContextButtonScaleGroupRemove As ObroVik.MSO.ADXRibbonButton
	
	Friend WithEvents AdxRContextButtonScaleGroupAuto As ObroVik.MSO.ADXRibbonButton
	
	Friend WithEvents AdxRCheckAutoScale As ObroVik.MSO.ADXRibbonCheckBox
	
	Friend WithEvents AdxRMenuScaleGroupMain As ObroVik.MSO.ADXRibbonMenu
	
	#End Region
	
End Class
