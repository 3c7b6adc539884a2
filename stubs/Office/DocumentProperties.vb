' Stand-in for Microsoft.Office.Core.DocumentProperties / DocumentProperty (office.dll): a workbook's custom
' document properties, kept by name; the Excel stand-in saves them into the .xlsx and reads them back.
Namespace Microsoft.Office.Core

    Public Class DocumentProperty
        Friend m_Owner As DocumentProperties

        Public Property Name As String
        Public Property Value As Object
        Public Property Type As MsoDocProperties
        ''' <summary>
        ''' LinkToContent and LinkSource are only stored in this stub, and Value stays whatever was
        ''' passed. In Office, a linked property takes its value from the document content that
        ''' LinkSource names.
        ''' </summary>
        Public Property LinkToContent As Boolean
        Public Property LinkSource As Object

        Public Sub Delete()
            If m_Owner IsNot Nothing Then m_Owner.m_Items.Remove(Me)
            m_Owner = Nothing
        End Sub
    End Class

    Public Class DocumentProperties
        Implements IEnumerable

        Friend ReadOnly m_Items As New List(Of DocumentProperty)

        Public ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        ''' <summary>By name (any case) or 1-based position; an unknown one throws, as Office does.</summary>
        Default Public ReadOnly Property Item(Index As Object) As DocumentProperty
            Get
                If TypeOf Index Is String Then
                    For Each p In m_Items
                        If String.Equals(p.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return p
                    Next
                    Throw New ArgumentException("Invalid procedure call or argument: no document property '" & CStr(Index) & "'.")
                End If
                Dim i As Integer = CInt(Index)
                If i < 1 OrElse i > m_Items.Count Then Throw New ArgumentException("Invalid procedure call or argument: index " & i & ".")
                Return m_Items(i - 1)
            End Get
        End Property

        Public Function Add(Name As String, LinkToContent As Boolean, Optional Type As Object = Nothing, Optional Value As Object = Nothing, Optional LinkSource As Object = Nothing) As DocumentProperty
            For Each p In m_Items
                If String.Equals(p.Name, Name, StringComparison.OrdinalIgnoreCase) Then
                    Throw New ArgumentException("A document property named '" & Name & "' already exists.")
                End If
            Next
            Dim t As MsoDocProperties
            If Type Is Nothing OrElse TypeOf Type Is System.Reflection.Missing Then
                t = GuessType(Value)
            Else
                t = CType(CInt(Type), MsoDocProperties)
            End If
            Dim prop As New DocumentProperty With {.Name = Name, .LinkToContent = LinkToContent, .Type = t, .Value = Value, .LinkSource = LinkSource, .m_Owner = Me}
            m_Items.Add(prop)
            Return prop
        End Function

        Private Shared Function GuessType(v As Object) As MsoDocProperties
            If TypeOf v Is Boolean Then Return MsoDocProperties.msoPropertyTypeBoolean
            If TypeOf v Is Date Then Return MsoDocProperties.msoPropertyTypeDate
            If TypeOf v Is Integer OrElse TypeOf v Is Short OrElse TypeOf v Is Long Then Return MsoDocProperties.msoPropertyTypeNumber
            If TypeOf v Is Double OrElse TypeOf v Is Single OrElse TypeOf v Is Decimal Then Return MsoDocProperties.msoPropertyTypeFloat
            Return MsoDocProperties.msoPropertyTypeString
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.ToList().GetEnumerator()
        End Function
    End Class

End Namespace
