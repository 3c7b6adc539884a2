' Partial designer-generated form class that holds a chart type name and a Win32 import for
' activating a window.
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports ObroVik.MSO
Imports PelreZo.ChartCommons

Imports PelreZo.FuncCommons
Imports PelreZo.PPCommons
Imports PelreZo.DiagnosticTimer

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmChtCreatorStackedWiz
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


    Private ChartTypeName As String

    ''' <summary>
    ''' Returns True only if Windows actually brings the window with the given handle to the
    ''' foreground.
    ''' </summary>
    Private Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hWnd As IntPtr) As Boolean

End Class
