Partial Public Class AddinModule
	Inherits ObroVik.MSO.ADXAddinModule

    Friend WithEvents AdxRContextButtonScaleFixed7 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRContextButtonScaleRelative8 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRContextButtonScaleFixed8 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRContextButtonScaleRelative9 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRContextButtonScaleFixed9 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRMenuScaleGroup1 As ObroVik.MSO.ADXRibbonMenu
    Friend WithEvents AdxRMenuScaleGroup2 As ObroVik.MSO.ADXRibbonMenu
    Friend WithEvents AdxRMenuScaleGroup3 As ObroVik.MSO.ADXRibbonMenu
    Friend WithEvents AdxRMenuScaleGroup4 As ObroVik.MSO.ADXRibbonMenu
    Friend WithEvents AdxRMenuScaleGroup5 As ObroVik.MSO.ADXRibbonMenu
    Friend WithEvents AdxRMenuScaleGroup6 As ObroVik.MSO.ADXRibbonMenu
    Friend WithEvents AdxRMenuScaleGroup7 As ObroVik.MSO.ADXRibbonMenu
    Friend WithEvents AdxRMenuScaleGroup8 As ObroVik.MSO.ADXRibbonMenu
    Friend WithEvents AdxRMenuScaleGroup9 As ObroVik.MSO.ADXRibbonMenu
    Friend WithEvents AdxRBtnScaleRelative1 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleFixed1 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleRelative2 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleFixed2 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleRelative3 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleFixed3 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleRelative4 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleFixed4 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleRelative5 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleFixed5 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleRelative6 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleFixed6 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleRelative7 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleFixed7 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleRelative8 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleFixed8 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleRelative9 As ObroVik.MSO.ADXRibbonButton
    Friend WithEvents AdxRBtnScaleFixed9 As ObroVik.MSO.ADXRibbonButton
    Private WithEvents AdxKeyboardShortcut168 As ObroVik.MSO.ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut169 As ObroVik.MSO.ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut170 As ObroVik.MSO.ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut171 As ObroVik.MSO.ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut172 As ObroVik.MSO.ADXKeyboardShortcut
End Class
