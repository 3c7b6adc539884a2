''' <summary>
''' DPI helpers every form uses. DPI_check gives the factor 96 / screen DPI (1 at 96 DPI,
''' 0.8 at 120 DPI); fonts scaled by it keep their pixel size when Windows enlarges the text.
''' A module, so forms call its members with or without the VELBENO_DPI prefix.
''' </summary>
Public Module VELBENO_DPI

    ''' <summary>Returns 96 divided by the horizontal DPI of the graphics, and disposes it.</summary>
    Public Function DPI_check(ByVal g As Graphics) As Single
        Dim dpiX As Single = 96.0F
        Try
            dpiX = g.DpiX
        Finally
            g.Dispose()
        End Try
        Return 96.0F / dpiX
    End Function

    ''' <summary>The font at its size times the factor, same family, style and unit.</summary>
    Public Function DPI_SetFont(ByVal fnt As Font, ByVal DPI As Single) As Font
        If DPI = 1.0F Then Return fnt
        Return New Font(fnt.FontFamily, fnt.Size * DPI, fnt.Style, fnt.Unit, fnt.GdiCharSet)
    End Function

    ''' <summary>
    ''' Scales the font of the container and of every control inside it by the container's DPI
    ''' factor. All fonts are read before any is set, so a child that inherits its parent's font
    ''' is scaled once, not twice.
    ''' </summary>
    Public Sub LoopDPIThroughControls(ByVal container As Control)
        Dim DPI As Single = DPI_check(container.CreateGraphics())
        If DPI = 1.0F Then Exit Sub
        Dim fonts As New List(Of KeyValuePair(Of Control, Font))
        Dim pending As New Stack(Of Control)
        pending.Push(container)
        While pending.Count > 0
            Dim ctl As Control = pending.Pop()
            fonts.Add(New KeyValuePair(Of Control, Font)(ctl, ctl.Font))
            For Each child As Control In ctl.Controls
                pending.Push(child)
            Next
        End While
        For Each pair In fonts
            pair.Key.Font = DPI_SetFont(pair.Value, DPI)
        Next
    End Sub

End Module
