Partial Public Class TaskPaneChartGeneral

    ''' <summary>
    ''' Turns an entry of the outlier lists (CbxCutPos / CbxCutNeg) into the cap value that
    ''' CuttingOutliers writes. Entry n stands for n × 10 in the unit of the chart's values:
    ''' with "%" the values are fractions, so "50%" is 0.5; "pp", "bps" and plain entries are
    ''' taken as they read. The negative side (Pos False) gives the negative cap.
    ''' </summary>
    Private Function CutValTranslator(ByVal Index As Integer, ByVal Pos As Boolean, ByVal lastChar As String) As Double
        Dim val As Double = Index * 10
        If lastChar = "%" Then val = val / 100
        If Pos = False Then val = -val
        Return val
    End Function

End Class
