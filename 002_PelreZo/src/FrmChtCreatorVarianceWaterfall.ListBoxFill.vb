Partial Public Class FrmChtCreatorVarianceWaterfall

    Private Shared ReadOnly Log As Logger = LogManager.GetCurrentClassLogger()

    ''' <summary>
    ''' True for the horizontal chart, False for the vertical one (Sub New's Hor).
    ''' </summary>
    Private HorBool As Boolean

    ''' <summary>
    ''' Lists the data points of the main data in ListBoxLeft, the points the user can move to
    ''' ListBoxRight to treat them as cumulative totals. A point is a cell position in the Front
    ''' ranges, numbered from 1; the longest of the given ranges sets their count. The right
    ''' list is emptied, since its points may no longer exist. Empty or invalid texts are skipped.
    ''' </summary>
    Private Sub ListBoxFill(ByVal ParamArray Front() As String)
        Dim xlApp As Excel.Application = AddinModule.CurrentInstance.ExcelApp
        Dim pointCount As Integer = 0
        For Each address As String In Front
            If String.IsNullOrEmpty(address) Then Continue For
            Try
                Dim rng As Excel.Range = xlApp.Range(address)
                pointCount = Math.Max(pointCount, rng.Count)
                VELBENO_COM.Release(rng)
            Catch ex As Exception
                ' Not a range address: it adds no points.
            End Try
        Next
        ListBoxLeft.Items.Clear()
        ListBoxRight.Items.Clear()
        For i As Integer = 1 To pointCount
            ListBoxLeft.Items.Add(CStr(i))
        Next
    End Sub

End Class
