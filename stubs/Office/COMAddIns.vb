' Stand-in for Microsoft.Office.Core.COMAddIns / COMAddIn (office.dll): the add-ins an Office application
' has loaded, by ProgId, each with its Connect flag and the object it exposes.
Namespace Microsoft.Office.Core

    Public Class COMAddIn
        Public Property ProgId As String
        Public Property Connect As Boolean
        Public Property [Object] As Object
    End Class

    Public Class COMAddIns
        Implements IEnumerable

        Private ReadOnly m_Items As New List(Of COMAddIn)

        Public ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        ''' <summary>An application loading an add-in adds it here.</summary>
        Public Function Add(ProgId As String, [Object] As Object) As COMAddIn
            Dim a As New COMAddIn With {.ProgId = ProgId, .[Object] = [Object], .Connect = True}
            m_Items.Add(a)
            Return a
        End Function

        ''' <summary>By ProgId or 1-based position; an unknown one throws, as Office does.</summary>
        Public Function Item(ByRef Index As Object) As COMAddIn
            If TypeOf Index Is String Then
                For Each a In m_Items
                    If String.Equals(a.ProgId, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return a
                Next
                Throw New System.Runtime.InteropServices.COMException("No COM add-in '" & CStr(Index) & "'.")
            End If
            Dim i As Integer = CInt(Index)
            If i < 1 OrElse i > m_Items.Count Then Throw New System.Runtime.InteropServices.COMException("Index out of range.")
            Return m_Items(i - 1)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function
    End Class

End Namespace
