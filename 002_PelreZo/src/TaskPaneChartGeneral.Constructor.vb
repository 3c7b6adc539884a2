' Builds an Excel task pane and widens it by the screen DPI factor once its controls exist.
Partial Public Class TaskPaneChartGeneral
    Inherits ObroVik.XL.ADXExcelTaskPane

    Private FirstRun As Boolean = True
    Private InnerPanelWidth As Integer = 300
    Private GlobalChartsList As List(Of Tuple(Of String, String, Integer)) = New List(Of Tuple(Of String, String, Integer))
    Private DPI As Single = VELBENO_DPI.DPI_check(Me.CreateGraphics())

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        Me.FirstRun = True
        VELBENO_DPI.LoopDPIThroughControls(Me)
        ' Only the width is scaled. DPI already holds a value because field initializers run right
        ' after MyBase.New.
        Me.Size = New System.Drawing.Size(CInt(Me.Width * Me.DPI), Me.Height)
    End Sub

End Class
