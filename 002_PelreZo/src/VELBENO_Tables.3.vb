Partial Public Class VELBENO_Tables

    ''' <summary>
    ''' Builds the table the table creator (FrmTableCreatorWIZ, FrmTableCreator) describes at
    ''' Dest. Placeholder until issue 12 writes it.
    ''' </summary>
    Public Shared Sub CreateTable(ByVal Dest As String,
            ByVal lstScenarios As List(Of String),
            ByVal lstVariances As List(Of String),
            ByVal HeadersGap As Boolean,
            ByVal ColsScenario1 As Decimal,
            ByVal ColsScenario2 As Decimal,
            ByVal ColsScenario3 As Decimal,
            ByVal ColsScenario4 As Decimal,
            ByVal rowsBlock1 As Double,
            ByVal rowsBlock2 As Double,
            ByVal rowsBlock3 As Double,
            ByVal rowsBlock4 As Double,
            ByVal rowsBlock5 As Double,
            ByVal rowsBlock6 As Double,
            ByVal rowsBlock7 As Double,
            ByVal rowsBlock8 As Double,
            ByVal rowsBlock9 As Double,
            ByVal rowsBlock10 As Double,
            ByVal ColsGap As Boolean,
            ByVal CategoryColGap As Boolean,
            ByVal CategoryLabels As Boolean,
            ByVal catLabels As Boolean,
            ByVal rowSections As Integer,
            ByVal SectionGap As Boolean,
            ByVal SectionTotals As Boolean,
            ByVal GrandTotal As Boolean,
            ByVal GrandTotalGap As Boolean,
            ByVal AddVarianceAbsolute As Boolean,
            ByVal VarianceAbsoluteNumerical As Boolean,
            ByVal VarianceAbsolutePlaceholder As Boolean,
            ByVal AddVarianceRelative As Boolean,
            ByVal VarianceRelativeNumerical As Boolean,
            ByVal VarianceRelativePlaceholder As Boolean,
            ByVal VarianceGapInner As Boolean,
            ByVal VarianceGapOuter As Boolean,
            ByVal VarianceGapData As Boolean,
            ByVal SecondDataSet As Boolean,
            ByVal SecondDataSetGap As Boolean,
            ByVal SampleCategory As Boolean,
            ByVal SampleHeader As Boolean,
            ByVal SampleNumerical As Boolean,
            ByVal SampleHeaderVar As Boolean)
        Throw New NotImplementedException("issue 12")
    End Sub

End Class
