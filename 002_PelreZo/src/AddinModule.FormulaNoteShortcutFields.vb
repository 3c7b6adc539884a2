' Declares a block of keyboard-shortcut fields on the add-in module class, which inherits
' ADXAddinModule. Because the class is partial, these private fields are shared with every other
' part of AddinModule, and any of those parts can assign, read or handle them.
Imports ObroVik.MSO

Partial Public Class AddinModule
    Inherits ADXAddinModule

#Region "Add-in Express automatic code"

    ''' <summary>
    ''' Each field is declared WithEvents. Any method of this class that names a field in a Handles
    ''' clause is attached to that shortcut's events whenever an instance is assigned to the field,
    ''' and detached again when the field is set to Nothing.
    ''' </summary>
    Private WithEvents AdxKeyboardShortcut80 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut81 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut82 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut83 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut84 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut85 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut86 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut87 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut88 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut89 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut90 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut91 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut92 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut93 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut94 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut95 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut96 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut97 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut98 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut99 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut100 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut101 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut102 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut103 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut104 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut105 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut106 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut107 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut108 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut109 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut110 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut111 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut112 As ADXKeyboardShortcut
    ''' <summary>
    ''' The numbering runs from 80 to 113 without gaps, giving 34 fields. Renaming or removing one
    ''' fails compilation wherever a Handles clause or assignment names it.
    ''' </summary>
    Private WithEvents AdxKeyboardShortcut113 As ADXKeyboardShortcut
#End Region


End Class
