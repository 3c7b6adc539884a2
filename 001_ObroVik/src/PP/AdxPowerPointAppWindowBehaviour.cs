/*
 * When the host window is destroyed, calls HideAllFormsInAllAddins for the window handle,
 * bracketed by LockWindowUpdate calls.
 */
using System;
using ObroVik.Extensions;

namespace ObroVik.PP
{
 internal class AdxPowerPointAppWindowBehaviour : AdxAppWindowBehaviour
 {
  public override void WM_DESTROY(IntPtr hwnd, int uMsg, IntPtr wParam, IntPtr lParam, AdxAppWindow appWindow)
  {
   using (new LogEvent("AdxPowerPointAppWindowBehaviour.WM_DESTROY"))
   {
    var property = appWindow.Owner.fAppWindowProperty;
    WindowsAPI.LockWindowUpdate(property.HostHandle);
    try
    {
     HideAllFormsInAllAddins(property.WindowHandle);
    }
    finally
    {
     // Runs in finally, so the zero-handle call follows even if hiding throws.
     WindowsAPI.LockWindowUpdate(IntPtr.Zero);
    }  
   }
  }   
 }
}
