<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmChtCreatorStepWIZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declare binds to the Win32 SetForegroundWindow export in user32.dll. It takes a window
    ''' handle such as Me.Handle and returns False when Windows refuses the focus change. Windows
    ''' can refuse when the calling process does not own the foreground.
    ''' </summary>
    Private Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hWnd As IntPtr) As Boolean

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CheckPivotMarkers2 As CheckBox
    Friend WithEvents CbxPivotMarkersFormat2 As ComboBox
    Friend WithEvents CheckPivotMarkers1 As CheckBox
    Friend WithEvents CbxPivotMarkersFormat1 As ComboBox
    Friend WithEvents Label42 As Label

    'Variable für die richtige Skalierung bei verschiedenen Auflösungen
    'Change/Zeilen

End Class
