' Declares the form's controls as WithEvents fields, so Handles clauses can bind to their events,
' and adds a helper that turns the screen's horizontal DPI into a scale factor relative to 96 DPI.
Partial Class FrmChtCreatorStep
    Inherits System.Windows.Forms.Form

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
    Friend WithEvents CheckBack1 As CheckBox
    Friend WithEvents PanelSettings As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents LblSettings As Label
    Friend WithEvents PanelSecondMarkers As Panel
    Friend WithEvents PanelFirstMarkers As Panel
    Friend WithEvents CheckSecondMarkers As CheckBox
    Friend WithEvents CheckFirstMarkers As CheckBox
    Friend WithEvents RadioFrontAll As RadioButton
    Friend WithEvents RadioFrontLastPoints As RadioButton
    Friend WithEvents RadioFrontLastPoint As RadioButton
    Friend WithEvents RadioBackAll As RadioButton
    Friend WithEvents RadioBackLastPoints As RadioButton
    Friend WithEvents RadioBackLastPoint As RadioButton
    Friend WithEvents PanelDest As Panel
    Friend WithEvents PanelDestTop As Panel
    Friend WithEvents Panel8 As Panel
    Friend WithEvents LblDest As Label
    Friend WithEvents BtnCreate As Button
    Friend WithEvents BtnDestAdd As Button
    Friend WithEvents TxtDest As TextBox
    Friend WithEvents BtnDestCancel As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel9 As Panel

    ''' <summary>
    ''' Returns 96 divided by the current horizontal DPI. At 96 DPI the result is 1.0, and at 144
    ''' DPI it is about 0.667, so multiplying a DPI-scaled size by it gives the 96-DPI size.
    ''' </summary>
    Private Function DPI_check() As Single
        Dim dpiX As Single = 96.0F
        ' CreateGraphics allocates a new Graphics object on each call, so the Finally block
        ' disposes it even if reading DpiX throws.
        Dim g As Graphics = Me.CreateGraphics()
        Try
            dpiX = g.DpiX
        Finally
            g.Dispose()
        End Try
        ' The result is inverted relative to the usual DPI scale, so callers must multiply by it,
        ' not divide.
        Return 96.0F / dpiX
    End Function
End Class
