Imports System.Windows.Forms

Imports Forms = System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FrmChtCreatorVarianceAreaWIZ
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private ChartTypeName As String

    ' progress bar variables

    ' button and color variables

    ''' <summary>
    ''' SetForegroundWindow returns False when Windows refuses to move focus to this window, so
    ''' callers must not assume the form is in front after the call.
    ''' </summary>
    Private Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hWnd As IntPtr) As Boolean

End Class
