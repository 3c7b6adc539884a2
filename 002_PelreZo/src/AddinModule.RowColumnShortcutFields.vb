' Declares thirty-four keyboard-shortcut fields as members of the add-in module class, with no
' logic of its own. Each field is declared WithEvents, so any method in the class with a matching
' Handles clause is attached to whatever object the field holds. Option Strict Off permits
' late-bound calls and implicit narrowing conversions throughout the file.
Option Strict Off
Option Explicit On

Imports ObroVik.MSO
Imports NLog
Imports QlmLicenseLib

Imports ObroVik.XL
Imports Microsoft.Office

Imports System.Runtime.CompilerServices
Imports System.Security.Permissions

Imports PelreZo.DropDowns.NoteTags
Imports PelreZo.PPT
Imports PelreZo.ToolsGrid
Imports PelreZo.ToolsRibbon

Imports System.Windows.Forms
Imports System.Windows.Forms.Integration
Imports NLog.Targets

Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices.ComTypes

Imports PelreZo.Xl.CurrentBuddy
Imports PelreZo.Xl.BuddyAddIn


Imports PelreZo.Xl


Partial Public Class AddinModule
    Inherits ADXAddinModule

    ''' <summary>
    ''' WithEvents rewires handlers on every assignment: assigning a new shortcut detaches
    ''' Handles-bound methods from the old object and attaches them to the new one. While a field is
    ''' Nothing, none of its handlers can run.
    ''' </summary>
    Private WithEvents AdxKeyboardShortcut12 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut13 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut14 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut15 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut16 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut17 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut18 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut19 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut20 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut21 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut22 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut23 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut24 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut25 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut26 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut27 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut28 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut29 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut30 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut31 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut32 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut33 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut34 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut35 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut36 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut37 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut38 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut39 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut40 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut41 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut42 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut43 As ADXKeyboardShortcut
    Private WithEvents AdxKeyboardShortcut44 As ADXKeyboardShortcut
    ''' <summary>
    ''' The sequence from 12 to 45 has no gaps, so code that picks one of these fields by its
    ''' number, for example 30, finds exactly one field.
    ''' </summary>
    Private WithEvents AdxKeyboardShortcut45 As ADXKeyboardShortcut
End Class
