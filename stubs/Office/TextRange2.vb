' Stand-in for Microsoft.Office.Core.TextRange2 (office.dll): the text of a chart element's TextFrame2,
' with the chart fields (cell references) inserted into it.
Namespace Microsoft.Office.Core

    Public Class TextRange2
        Private m_Font As Font2
        Private ReadOnly m_Fields As New List(Of KeyValuePair(Of MsoChartFieldType, String))

        Public Property Text As String = ""

        Public ReadOnly Property Font As Font2
            Get
                If m_Font Is Nothing Then m_Font = New Font2()
                Return m_Font
            End Get
        End Property

        ''' <summary>The fields inserted so far (type and formula, e.g. "=Sheet1!$A$1"), in order.</summary>
        Public ReadOnly Property ChartFields As IList(Of KeyValuePair(Of MsoChartFieldType, String))
            Get
                Return m_Fields.AsReadOnly()
            End Get
        End Property

        Public Function InsertChartField(ChartFieldType As MsoChartFieldType, Formula As String, Optional Position As Integer = -1) As TextRange2
            Dim at As Integer = If(Position < 0 OrElse Position > m_Fields.Count, m_Fields.Count, Position)
            m_Fields.Insert(at, New KeyValuePair(Of MsoChartFieldType, String)(ChartFieldType, Formula))
            Return Me
        End Function
    End Class

End Namespace
