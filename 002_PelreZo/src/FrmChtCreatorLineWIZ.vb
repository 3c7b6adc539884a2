<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmChtCreatorLineWIZ
    Inherits System.Windows.Forms.Form

    'Erforderlich für den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared WithEvents, so methods of this class can attach to their events
    ''' through Handles clauses, and Friend access lets other code in the same assembly reach them
    ''' directly.
    ''' </summary>
    Friend WithEvents CbxPivotMarkersFormat2 As Windows.Forms.ComboBox
    Friend WithEvents CheckPivotMarkers1 As Windows.Forms.CheckBox
    Friend WithEvents CbxPivotMarkersFormat1 As Windows.Forms.ComboBox
    Friend WithEvents Label42 As Windows.Forms.Label

    ' Local variables
    '****************

    ' API Declarations
    '*****************
    Private Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hWnd As IntPtr) As Boolean

End Class
