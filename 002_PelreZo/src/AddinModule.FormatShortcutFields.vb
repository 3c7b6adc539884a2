' Holds 34 event-raising fields for the add-in module, numbered 46 through 79 and each typed as
' ADXKeyboardShortcut. Because the class is Partial, these fields merge into the other
' declarations of AddinModule and share one instance with its ADXAddinModule base. No code here
' creates the objects or handles their events.
Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

    ''' <summary>
    ''' WithEvents lets any method whose Handles clause names this field receive its events.
    ''' Assigning a new object to the field moves that wiring to the new object automatically. While
    ''' the field is Nothing, no handler runs.
    ''' </summary>
    Private WithEvents AdxKeyboardShortcut46 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut47 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut48 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut49 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut50 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut51 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut52 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut53 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut54 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut55 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut56 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut57 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut58 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut59 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut60 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut61 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut62 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut63 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut64 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut65 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut66 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut67 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut68 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut69 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut70 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut71 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut72 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut73 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut74 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut75 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut76 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut77 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut78 As ObroVik.MSO.ADXKeyboardShortcut

    Private WithEvents AdxKeyboardShortcut79 As ObroVik.MSO.ADXKeyboardShortcut

End Class
