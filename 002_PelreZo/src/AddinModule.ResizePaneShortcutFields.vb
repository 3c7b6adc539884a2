' Declares eleven keyboard-shortcut fields on the add-in module with WithEvents, so that any
' method declared with Handles on one of them is attached automatically once that field holds an
' instance.
Imports ObroVik.MSO
Imports ObroVik.XL


Partial Public Class AddinModule
    Inherits ADXAddinModule

    ''' <summary>
    ''' A field stays Nothing until assigned, so no shortcut event arrives from it before then;
    ''' assigning a new instance detaches Handles methods from the old one.
    ''' </summary>
    Private WithEvents AdxKeyboardShortcut157 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut158 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut159 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut160 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut161 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut162 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut163 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut164 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut165 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut166 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut167 As ADXKeyboardShortcut


End Class
