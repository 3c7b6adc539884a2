' Declares nine private WithEvents fields of type ADXKeyboardShortcut, numbered 3 to 11, in the
' partial AddinModule class, so that methods of the class can handle their events through Handles
' clauses.
Imports System.Runtime.InteropServices
Imports ObroVik.XL
Imports System.Resources
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports ObroVik.MSO
Imports System.Xml.XPath
Imports PelreZo.Core
Imports PelreZo.Core.CommentService
Imports PelreZo.Core.Services
Imports Microsoft.Office.Interop.Excel
Imports System.Windows.Forms
Imports constants = PelreZo.Core.APP_SETTINGS.General
Imports PelreZo.Core.Licensing
Imports System.Data.SqlTypes


Partial Public Class AddinModule
	Inherits ObroVik.MSO.ADXAddinModule

#Region "Add-in Express automatic code"
	''' <summary>
	''' A Handles clause on a WithEvents field follows whichever object is assigned to the field at
	''' the time, and a field left Nothing raises no events.
	''' </summary>
	Private WithEvents AdxKeyboardShortcut3 As ObroVik.MSO.ADXKeyboardShortcut
	Private WithEvents AdxKeyboardShortcut4 As ObroVik.MSO.ADXKeyboardShortcut
	Private WithEvents AdxKeyboardShortcut5 As ObroVik.MSO.ADXKeyboardShortcut
	Private WithEvents AdxKeyboardShortcut6 As ObroVik.MSO.ADXKeyboardShortcut
	Private WithEvents AdxKeyboardShortcut7 As ObroVik.MSO.ADXKeyboardShortcut
	Private WithEvents AdxKeyboardShortcut8 As ObroVik.MSO.ADXKeyboardShortcut
	Private WithEvents AdxKeyboardShortcut9 As ObroVik.MSO.ADXKeyboardShortcut
	Private WithEvents AdxKeyboardShortcut10 As ObroVik.MSO.ADXKeyboardShortcut
	Private WithEvents AdxKeyboardShortcut11 As ObroVik.MSO.ADXKeyboardShortcut
#End Region

End Class
