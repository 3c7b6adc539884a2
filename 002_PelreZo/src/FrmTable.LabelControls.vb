Partial Public Class FrmTable
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Being WithEvents, these fields bind any Handles clause naming them to whichever control is
    ''' currently assigned, and reassigning a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents LblCol1 As Label
    Friend WithEvents LblCol2 As Label
    Friend WithEvents LblCol3 As Label
    Friend WithEvents LblCol4 As Label
    Friend WithEvents LblCol9 As Label
    ''' <summary>
    ''' These fields hold Nothing until a control is assigned, so member access on them before then
    ''' throws NullReferenceException.
    ''' </summary>
    Friend WithEvents GBoxColumns As GroupBox
    Friend WithEvents LblCol10 As Label
    Friend WithEvents GBoxRows As GroupBox
    Friend WithEvents LblCol7 As Label
    Friend WithEvents LblCol8 As Label
    Friend WithEvents LblCol6 As Label
    Friend WithEvents LblCol5 As Label
    Friend WithEvents LblNumberFormat As Label
    Friend WithEvents LblBorderMiddle As Label
    Friend WithEvents LblAlign As Label
    Friend WithEvents LblVer As Label
    Friend WithEvents LblHor As Label
    Friend WithEvents Panel3 As Panel
End Class
