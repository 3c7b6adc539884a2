''' <summary>
''' The foreground-window calls the add-in makes. They work on the windows of this process
''' through Windows Forms, so they run where user32 does not exist (Mono on Linux).
''' As a module its members are also reachable unqualified, e.g. SetForegroundWindow(h).
''' </summary>
Public Module WinAPI

    ''' <summary>Handle of the active form of this process, or IntPtr.Zero when none is active.</summary>
    Public Function GetForegroundWindow() As IntPtr
        Dim f As Form = Form.ActiveForm
        Return If(f Is Nothing, IntPtr.Zero, f.Handle)
    End Function

    ''' <summary>Activates the form that owns the window handle; False when no form of this process owns it.</summary>
    Public Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
        Dim c As Control = Control.FromHandle(hWnd)
        If c Is Nothing OrElse c.FindForm() Is Nothing Then Return False
        c.FindForm().Activate()
        Return True
    End Function

End Module
