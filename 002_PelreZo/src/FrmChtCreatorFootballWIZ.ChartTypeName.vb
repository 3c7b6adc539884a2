Partial Public Class FrmChtCreatorFootballWIZ

    ''' <summary>
    ''' The chart type the wizard was opened for (Sub New's ChartTypeString).
    ''' </summary>
    Private ChartTypeName As String

End Class
