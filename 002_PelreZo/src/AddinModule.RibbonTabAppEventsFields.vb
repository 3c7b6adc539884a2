' Declares the add-in's two keyboard shortcuts, ribbon tab and Excel application events as
' WithEvents fields, so methods can handle their events with Handles clauses.
Partial Public Class AddinModule
Inherits ObroVik.MSO.ADXAddinModule

#Region "AddinModule - Generated Code -"

Private WithEvents AdxKeyboardShortcut1 As ObroVik.MSO.ADXKeyboardShortcut
Private WithEvents AdxRibbonTabAddin As ObroVik.MSO.ADXRibbonTab
Private WithEvents AdxKeyboardShortcut2 As ObroVik.MSO.ADXKeyboardShortcut
Private WithEvents AdxExcelAppEvents1 As ObroVik.MSO.ADXExcelAppEvents

#End Region

End Class
