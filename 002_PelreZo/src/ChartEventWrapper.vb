Imports Microsoft.Office.Interop.Excel

''' <summary>
''' Handlers named TargetChart_* receive events from whichever chart is currently assigned to
''' TargetChart.
''' </summary>
Public Class ChartEventWrapper

    ' Target Chart Object
    Private WithEvents TargetChart As Chart
    
    ' State Variables
    Private ChartName As String = "Unknown Chart"

    ''' <summary>
    ''' Initializes the wrapper and hooks it to a chart object.
    ''' </summary>
    Public Sub HookChart(chartToMonitor As Chart)
        ' A null chart is ignored, so any chart hooked before stays hooked.
        If chartToMonitor Is Nothing Then Exit Sub

        ' Assigning the WithEvents field moves event subscription to this chart.
        Me.TargetChart = chartToMonitor
        
        Try
            ' If reading the name throws, ChartName keeps "Unknown Chart".
            ChartName = Me.TargetChart.Name
        Catch ex As Exception
            ' Handle cases where name might be inaccessible immediately
        End Try
    End Sub

    ''' <summary>
    ''' Cleans up the chart reference.
    ''' </summary>
    Public Sub Unhook()
        ' Does nothing when no chart has been hooked.
        If Me.TargetChart IsNot Nothing Then
            VELBENO_COM.Release(Me.TargetChart)
        End If
    End Sub

    #Region "Chart Event Handlers"

    Private Sub TargetChart_Resize()
    End Sub

    Private Sub TargetChart_Activate()
    End Sub

    Private Sub TargetChart_Deactivate()
    End Sub

    Private Sub TargetChart_BeforeDoubleClick(ByVal ElementID As Integer, ByVal Arg1 As Integer, ByVal Arg2 As Integer, ByRef Cancel As Boolean)
    End Sub

    #End Region

End Class
