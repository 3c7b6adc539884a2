' Partial form class for a variance waterfall chart dialog, holding its buttons, panels, list
' boxes, radio buttons, check box, text box and tooltip as event-bound fields. It also has one
' helper that reads the form's horizontal screen DPI and turns it into a factor for scaling back
' to the 96 DPI baseline.
Imports Microsoft.Office.Interop

Partial Public Class FrmChtCreatorVarianceWaterfall
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declaring the controls WithEvents lets handler methods attach to them through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents BtnFrontAdd2 As Button
    Friend WithEvents BtnFrontCancel2 As Button
    Friend WithEvents BtnBackAdd4 As Button
    Friend WithEvents BtnBackCancel4 As Button
    Friend WithEvents BtnBackAdd3 As Button
    Friend WithEvents BtnBackCancel3 As Button
    Friend WithEvents BtnBackAdd2 As Button
    Friend WithEvents BtnBackCancel2 As Button
    Friend WithEvents BtnBackAdd1 As Button
    Friend WithEvents BtnBackCancel1 As Button
    Friend WithEvents BtnArrowFront As Button
    Friend WithEvents BtnArrowBack As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents LblTooltip As Label
    Friend WithEvents PanelCumTot As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents LblChartSettings As Label
    Friend WithEvents CheckCumulativeTotals As CheckBox
    Friend WithEvents BtnToLeft As Button
    Friend WithEvents BtnToRight As Button
    Friend WithEvents ListBoxRight As ListBox
    Friend WithEvents ListBoxLeft As ListBox
    Friend WithEvents PanelVarType As Panel
    Friend WithEvents RadioIncreaseBad As RadioButton
    Friend WithEvents RadioIncreaseGood As RadioButton
    Friend WithEvents PanelVarTypeTop As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents LblVarianceSettings As Label
    Friend WithEvents PanelDest As Panel
    Friend WithEvents PanelDestTop As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents LblDest As Label
    Friend WithEvents BtnCreate As Button
    Friend WithEvents BtnDestAdd As Button
    Friend WithEvents TxtDest As TextBox
    Friend WithEvents BtnDestCancel As Button
    Friend WithEvents LblDescription As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Panel10 As Panel
    Friend WithEvents Panel11 As Panel

#Region "Screendescaling"
    ''' <summary>
    ''' Returns 96 divided by the form's horizontal DPI, which gives 1 at 96 DPI and a smaller
    ''' factor on denser screens.
    ''' </summary>
    Private Function DPI_check() As Single
        Dim sngDPI As Single = 96
        Dim grfx As Drawing.Graphics = Me.CreateGraphics
        Try
            sngDPI = grfx.DpiX
        Finally
            ' The Graphics object from CreateGraphics is disposed here even if reading DpiX
            ' throws, though such an exception still reaches the caller.
            grfx.Dispose()
        End Try
        ' The ! suffix makes the literal a Single, so at 120 DPI the result is 0.8 and at 144 DPI
        ' it is about 0.667.
        Return (96.0! / sngDPI)
    End Function

#End Region

End Class
