' Holds a group of keyboard shortcut fields for the add-in module; because the class is Partial,
' these fields merge with the other AddinModule declarations into one class.
Imports ObroVik.MSO
Imports System.Windows
Imports NLog
Imports PelreZo.OfficeFileTaskpaneAssociate.OfficeSession
Imports System.Windows.Interop
Imports PelreZo.MessageProcessor.PresentationInterop
Imports System.Drawing

Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

#Region "AdxKeyboardShortcut(s)"

    ''' <summary>
    ''' WithEvents lets any Handles clause on these fields attach to the shortcut's events each time
    ''' a new shortcut object is assigned.
    ''' </summary>
    Private WithEvents AdxKeyboardShortcut173 As ObroVik.MSO.ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut174 As ObroVik.MSO.ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut175 As ObroVik.MSO.ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut176 As ObroVik.MSO.ADXKeyboardShortcut

    '/Help
    'Chart menu buttons
    Private WithEvents AdxKeyboardShortcut177 As ObroVik.MSO.ADXKeyboardShortcut
    ''' <summary>
    ''' Each field starts as Nothing; no events are raised until an ADXKeyboardShortcut instance is
    ''' assigned.
    ''' </summary>
    Private WithEvents AdxKeyboardShortcut178 As ObroVik.MSO.ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut179 As ObroVik.MSO.ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut180 As ObroVik.MSO.ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut181 As ObroVik.MSO.ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut182 As ObroVik.MSO.ADXKeyboardShortcut
#End Region

End Class
