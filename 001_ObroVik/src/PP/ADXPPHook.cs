using System;

namespace ObroVik.PP
{
 internal delegate void ADXHookDPIChangedHandler(IntPtr hwnd, int dpi);

 /// <summary>
 /// Watches the PowerPoint windows for DPI changes. It does so with a Windows message hook, which this build
 /// has none of: no window reports a DPI change, so DPIChanged is not raised.
 /// </summary>
 internal class ADXPPHook : IDisposable
 {
  internal event ADXHookDPIChangedHandler DPIChanged;

  internal ADXPPHook(int hostVersion, IntPtr receiverHandle, bool useUnmanagedHook)
  {
  }

  internal void SubscribeToUnmanaged(object addinModule)
  {
  }

  internal void UnsubscribeFromUnmanaged(object addinModule)
  {
  }

  public void Dispose()
  {
   DPIChanged = null;
  }
 }
}
