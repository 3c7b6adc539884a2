Partial Public Class FrmChtCreatorWaterfallWIZ

    ''' <summary>
    ''' Screen factor from VELBENO_DPI.DPI_check (1 at 96 DPI), read once when the form is built;
    ''' Sub New uses it for the form height and CheckPosition for the check box offsets.
    ''' </summary>
    Private DPI As Single = VELBENO_DPI.DPI_check(Me.CreateGraphics)

End Class
