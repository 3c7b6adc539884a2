' Declares thirty-four private keyboard-shortcut fields, numbered 114 to 147, on the add-in module
' class that derives from ADXAddinModule. Each field is declared WithEvents, so a method in this
' class that names a field in a Handles clause is attached to that field's events when the field
' is assigned. None of the fields is assigned in these declarations, so each stays Nothing until
' it is set.
Imports Microsoft.Office.Interop
Imports ObroVik.MSO
Imports PelreZo.NLog
Imports System
Imports System.ComponentModel

Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

#Region "Designer Generated Keyboard Shortcuts"

#Disable Warning BC42108 ' ByRef argument will not be passed back to the caller when called through a delegate
#Disable Warning BC42109 ' ByRef argument will not be passed back to the caller when called through a delegate
    ''' <summary>
    ''' Assigning a new object to a WithEvents field detaches Handles-bound handlers from the old
    ''' object and attaches them to the new one. Setting the field to Nothing only detaches them.
    ''' </summary>
    Private WithEvents AdxKeyboardShortcut114 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut115 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut116 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut117 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut118 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut119 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut120 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut121 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut122 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut123 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut124 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut125 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut126 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut127 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut128 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut129 As ObroVik.MSO.ADXKeyboardShortcut

    ''' <summary>
    ''' A Handles clause refers to a field by its name. Renaming any field in this run means
    ''' renaming it in every Handles clause that uses it, or the class no longer compiles.
    ''' </summary>
    Private WithEvents AdxKeyboardShortcut130 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut131 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut132 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut133 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut134 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut135 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut136 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut137 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut138 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut139 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut140 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut141 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut142 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut143 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut144 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut145 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut146 As ObroVik.MSO.ADXKeyboardShortcut

    ''' <summary>
    ''' This is the last field in the run. A new shortcut field belongs above the Enable Warning
    ''' lines, because a declaration placed outside the disabled block would not have BC42108 and
    ''' BC42109 suppressed.
    ''' </summary>
    Private WithEvents AdxKeyboardShortcut147 As ObroVik.MSO.ADXKeyboardShortcut
#Enable Warning BC42109 ' ByRef argument will not be passed back to the caller when called through a delegate
#Enable Warning BC42108 ' ByRef argument will not be passed back to the caller when called through a delegate

#End Region

End Class
