Imports System.Globalization
Imports System.Threading
Imports NLog
Imports NLog.Config
Imports NLog.LayoutRenderers
Imports NLog.LayoutRenderers.Wrappers

''' <summary>
''' Allow temporary changing current culture to InvariantCulture for renderer. This is helpful if you are
''' using a culture incompatible with NLOG (for instance zh-TW).
''' </summary>
''' <example>
''' <code>
''' ${InvariantCulture:${CallSite:ClassName=false}.${CallSite:MethodName=false} (${CallSite:FileName=false}:${CallSite:LineNumber=false})}
''' </code>
''' </example>
<LayoutRenderer("InvariantCulture")>
<ThreadAgnostic>
Public Class InvariantCultureLayoutRendererWrapper
    Inherits WrapperLayoutRendererBase

    ''' <summary>
    ''' Transforms the output of the inner layout.
    ''' </summary>
    ''' <param name="text">Output to be transform.</param>
    ''' <returns>Transformed text.</returns>
    Protected Overrides Function Transform(text As String) As String
        ' There is no change to text needed, as the culture switch is done
        ' in RenderInner()
        Return text
    End Function

    ''' <summary>
    ''' Renders the inner layout with the thread's UI culture set to invariant. Only
    ''' CurrentUICulture is switched; CurrentCulture is left unchanged.
    ''' </summary>
    Protected Overrides Function RenderInner(logEvent As LogEventInfo) As String
        ' Captured before the switch so the Finally block can put back the caller's value.
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Dim text As String
        Try
            Thread.CurrentThread.CurrentUICulture = CultureInfo.InvariantCulture

            text = MyBase.RenderInner(logEvent)
        Finally
            ' Runs even when inner rendering throws, so the logging thread does not keep the
            ' invariant UI culture.
            Thread.CurrentThread.CurrentUICulture = culture
        End Try

        Return text
    End Function
End Class
