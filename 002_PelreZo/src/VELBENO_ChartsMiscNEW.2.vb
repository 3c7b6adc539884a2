Partial Public Class VELBENO_ChartsMiscNEW

    Partial Public Class VELBENO_Formatting
        ''' <summary>
        ''' Highlights point ID of series Series of the selected chart: HighlightType "POINT",
        ''' "MARKER" or "BOTH". Placeholder until issue 12 writes it.
        ''' </summary>
        Public Shared Sub HighlightPoint(ByVal ID As Integer, ByVal Series As Integer, ByVal SeriesNameFromCbx As String, ByVal HighlightType As String)
            Throw New NotImplementedException("issue 12")
        End Sub
    End Class

End Class
