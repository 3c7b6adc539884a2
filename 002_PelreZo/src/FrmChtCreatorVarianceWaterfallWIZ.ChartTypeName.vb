Partial Public Class FrmChtCreatorVarianceWaterfallWIZ

    ''' <summary>
    ''' The chart type the wizard was opened for (Sub New's ChartTypeString); BtnCreate_Click
    ''' builds the horizontal or the vertical chart from it.
    ''' </summary>
    Private ChartTypeName As String

End Class
