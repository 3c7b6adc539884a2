' Partial form class that declares its controls with WithEvents, so handlers attached through
' Handles clauses stay bound whenever a field is reassigned. It also has a helper that turns the
' form's horizontal screen DPI into a scale factor relative to 96 DPI.
Partial Class FrmChtCreatorLine
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnFrontAdd2 As Windows.Forms.Button
    Friend WithEvents BtnFrontCancel2 As Windows.Forms.Button
    Friend WithEvents BtnBackAdd4 As Windows.Forms.Button
    Friend WithEvents BtnBackCancel4 As Windows.Forms.Button
    Friend WithEvents BtnBackAdd3 As Windows.Forms.Button
    Friend WithEvents BtnBackCancel3 As Windows.Forms.Button
    Friend WithEvents BtnBackAdd2 As Windows.Forms.Button
    Friend WithEvents BtnBackCancel2 As Windows.Forms.Button
    Friend WithEvents BtnBackAdd1 As Windows.Forms.Button
    Friend WithEvents BtnBackCancel1 As Windows.Forms.Button
    Friend WithEvents BtnArrowFront As Windows.Forms.Button
    Friend WithEvents BtnArrowBack As Windows.Forms.Button
    Friend WithEvents ToolTip1 As Windows.Forms.ToolTip
    Friend WithEvents LblTooltip As Windows.Forms.Label
    Friend WithEvents CheckBack1 As Windows.Forms.CheckBox
    Friend WithEvents PanelSettings As Windows.Forms.Panel
    Friend WithEvents Panel3 As Windows.Forms.Panel
    Friend WithEvents Panel4 As Windows.Forms.Panel
    Friend WithEvents LblSettings As Windows.Forms.Label
    Friend WithEvents PanelSecondMarkers As Windows.Forms.Panel
    Friend WithEvents PanelFirstMarkers As Windows.Forms.Panel
    Friend WithEvents CheckSecondMarkers As Windows.Forms.CheckBox
    Friend WithEvents CheckFirstMarkers As Windows.Forms.CheckBox
    Friend WithEvents RadioFrontAll As Windows.Forms.RadioButton
    Friend WithEvents RadioFrontLastPoints As Windows.Forms.RadioButton
    Friend WithEvents RadioFrontLastPoint As Windows.Forms.RadioButton
    Friend WithEvents RadioBackAll As Windows.Forms.RadioButton
    Friend WithEvents RadioBackLastPoints As Windows.Forms.RadioButton
    Friend WithEvents RadioBackLastPoint As Windows.Forms.RadioButton
    Friend WithEvents PanelDest As Windows.Forms.Panel
    Friend WithEvents PanelDestTop As Windows.Forms.Panel
    Friend WithEvents Panel8 As Windows.Forms.Panel
    Friend WithEvents LblDest As Windows.Forms.Label
    Friend WithEvents BtnCreate As Windows.Forms.Button
    Friend WithEvents BtnDestAdd As Windows.Forms.Button
    Friend WithEvents TxtDest As Windows.Forms.TextBox
    Friend WithEvents BtnDestCancel As Windows.Forms.Button
    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents Panel2 As Windows.Forms.Panel
    Friend WithEvents Panel5 As Windows.Forms.Panel
    Friend WithEvents Panel9 As Windows.Forms.Panel

    ''' <summary>
    ''' Returns 96 divided by the form's horizontal DPI. At 96 DPI this gives 1.0; at 144 DPI it
    ''' gives 96 / 144, about 0.667. Multiplying a device-pixel size by the result converts it to
    ''' 96-DPI units.
    ''' </summary>
    Private Function DPI_check() As Single
        Dim dpi As Single = 96.0F
        ' Using disposes the Graphics object from CreateGraphics once DpiX has been read. Only the
        ' horizontal DPI is read, so any different vertical DPI is ignored.
        Using g As Graphics = Me.CreateGraphics()
            dpi = g.DpiX
        End Using
        ' Single division does not throw: a zero dpi would give Infinity rather than an exception.
        Return 96.0F / dpi
    End Function
End Class
