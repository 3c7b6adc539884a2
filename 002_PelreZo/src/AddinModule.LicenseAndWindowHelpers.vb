Imports System.Threading
Imports System.Windows.Forms
Imports ObroVik.MSO
Imports System.Runtime.InteropServices
Imports System.Linq.Expressions
Imports ObroVik.PP
Imports System.Drawing.Imaging
Imports System.Reflection
Imports ObroVik.XL
Imports System.Runtime.InteropServices.Marshal
Imports PelreZo.blconst
Imports PelreZo.blresources
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports stdole
Imports System.Windows
Imports System.Windows.Interop

Partial Public Class AddinModule
    Inherits ObroVik.MSO.ADXAddinModule

    ''' <summary>
    ''' Runs the licence check on a pool thread so Excel's UI stays responsive. As an Async Sub, the
    ''' caller can't observe failures, so every exception is logged here.
    ''' </summary>
    Private Async Sub VerifyLicenseAsync(isButtonClicked As Boolean)
        Try
            Dim success As Boolean = Await System.Threading.Tasks.Task.Run(Function() VerifyLicenseCheck(isButtonClicked))
            ' A check that ends before AddinStartupComplete has made the invoker lets the Await go on
            ' at once, on the thread that called it: the result is applied here.
            If uiThreadInvoker Is Nothing Then
                UpdateUIForLicense(success)
                Return
            End If
            ' The invoker can be disposed by the time the check finishes. In that case the result is
            ' dropped and the UI is not updated.
            If uiThreadInvoker.IsDisposed Then
                Return
            End If
            ' BeginInvoke returns without waiting. UpdateUIForLicense runs later on the thread
            ' that owns the invoker.
            uiThreadInvoker.BeginInvoke(New MethodInvoker(Sub() UpdateUIForLicense(success)))
        Catch ex As Exception
            Log.Error(ex, "Error in license check async")
        End Try
    End Sub

    ''' <summary>
    ''' Exposes a raw window handle as an IWin32Window, for APIs that take a WinForms owner. It does
    ''' not take ownership of the handle.
    ''' </summary>
    Public Class WindowWrapper
        Implements System.Windows.Forms.IWin32Window
        Private ReadOnly _hwnd As IntPtr
        Public Sub New(handle As IntPtr)
            _hwnd = handle
        End Sub
        Public ReadOnly Property Handle() As IntPtr Implements System.Windows.Forms.IWin32Window.Handle
            Get
                Return _hwnd
            End Get
        End Property
    End Class

    Public Class SystemEventsListener
        Inherits NativeWindow

        ' Required for catching changes in DPI
        Private Const WM_SETTINGCHANGE As Integer = &H1A

        ''' <summary>
        ''' Default CreateParams makes a hidden top-level window. A message-only window would not
        ''' receive broadcast WM_SETTINGCHANGE.
        ''' </summary>
        Public Sub New()
            Dim cp = New CreateParams()
            cp.Caption = "" ' Mono's X11 windows need a caption text (Nothing throws)
            CreateHandle(cp)
        End Sub

        ''' <summary>
        ''' Mono's X11 DestroyWindow takes every native window for a Control's and throws
        ''' InvalidCastException for this one; the handle is then released (the window ends with the process).
        ''' </summary>
        Public Overrides Sub DestroyHandle()
            Try
                MyBase.DestroyHandle()
            Catch ex As InvalidCastException
                ReleaseHandle()
            End Try
        End Sub

        Public Shared Sub ResetDpiCache()
            s_DpiX = 0
            s_DpiY = 0
        End Sub

        Protected Overrides Sub WndProc(ByRef m As Message)
            MyBase.WndProc(m)

            ' This message arrives for any system setting change, not just DPI, so the cache is
            ' cleared every time.
            If m.Msg = WM_SETTINGCHANGE Then
                ' Display DPI has changed
                ResetDpiCache()
                ' Recalculates every formula in all open workbooks so results pick up the new
                ' scaling. Skipped when there is no Excel instance.
                If CurrentInstance.ExcelApp IsNot Nothing Then CurrentInstance.ExcelApp.CalculateFull()
            End If
        End Sub
    End Class

End Class
