' Helpers for COM interop lifetime: Release frees an object's runtime callable wrapper,
' GetActiveObject finds a running application by ProgId, and Clean forces garbage collection so
' unreferenced wrappers get finalized. Release and Clean log failures rather than throw.
Imports System.Runtime.InteropServices

Public Class VELBENO_COM

    Private Shared ReadOnly Log As NLog.Logger = NLog.LogManager.GetCurrentClassLogger()

    Public Shared Sub Release(ByVal obj As Object)
        Try
            If obj IsNot Nothing AndAlso Marshal.IsComObject(obj) Then
                ' After this, the caller should not use the object through this wrapper.
                Marshal.ReleaseComObject(obj)
                obj = Nothing
            End If
        Catch ex As Exception
            Log.Error(ex, "Error during the release of COM object")
        End Try
    End Sub

    ''' <summary>
    ''' Marshal.GetActiveObject, or, where there is no running object table (Mono), the
    ''' application a host program lists under the ProgId in the AppDomain's data.
    ''' </summary>
    Public Shared Function GetActiveObject(ByVal progId As String) As Object
        Try
            Return Marshal.GetActiveObject(progId)
        Catch ex As NotImplementedException
            ' Only NotImplementedException reaches this fallback; other failures still propagate
            ' to the caller.
            Dim running As Object = AppDomain.CurrentDomain.GetData(progId)
            If running Is Nothing Then Throw New COMException("Operation unavailable", &H800401E3)
            Return running
        End Try
    End Function

    Public Shared Sub Clean()
        Try
            GC.Collect()
            GC.WaitForPendingFinalizers()
            ' The second pass reclaims objects whose finalizers ran during the first.
            GC.Collect()
            GC.WaitForPendingFinalizers()
        Catch ex As Exception
            Log.Error(ex, "Error during GC Clean")
        End Try
    End Sub
End Class
