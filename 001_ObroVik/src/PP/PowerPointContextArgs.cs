/*
 * Builds the per-event context the task panes manager uses: a wrapped presentation and document
 * window plus a host window handle, which must be non-zero for IsValidForTaskPaneCreating. Two
 * constructors take the active presentation and window from the application; the third wraps the
 * objects an event passed in. The handle comes from the manager for versions before v2010 and from
 * window searches otherwise.
 */
using System;

namespace ObroVik.PP
{
 /// <summary>
 /// Collects the presentation, document window and host window handle for one event; Dispose
 /// releases the presentation and document window wrappers.
 /// </summary>
 internal class PowerPointContextArgs : IDisposable
 {
  private ADXPowerPointTaskPanesManager formsManager;
  private PowerPointApplicationWrapper powerPointApplication;
  private IntPtr hostHandle = IntPtr.Zero;
  internal PresentationWrapper presentation = null;
  internal DocumentWindowWrapper window = null;
  /// <summary>
  /// Set only by the protected-window constructor and never disposed by Dispose; its creator owns
  /// it.
  /// </summary>
  internal ProtectedWindowWrapper protectedWindow = null;

  internal PowerPointContextArgs(ADXPowerPointTaskPanesManager FormsManager)
  {
   Log.AddMessage("PowerPointContextArgs 1");
   formsManager = FormsManager;
   // FormsManager must not be null, because its PowerPointApplication is read at once.
   powerPointApplication = FormsManager.PowerPointApplication;
   this.InitializeActiveContext();
  }
  internal PowerPointContextArgs(ADXPowerPointTaskPanesManager FormsManager, ProtectedWindowWrapper protectedWindow)
  {
   Log.AddMessage("PowerPointContextArgs (protectedWindow)");
   formsManager = FormsManager;
   powerPointApplication = FormsManager.PowerPointApplication;
   // Assigned before InitializeActiveContext so that its Caption is available to the handle
   // search.
   this.protectedWindow = protectedWindow;
   this.InitializeActiveContext();
  }
  internal PowerPointContextArgs(ADXPowerPointTaskPanesManager FormsManager, object presentation, object documentWindow)
  {
   Log.AddMessage("PowerPointContextArgs 2");
   formsManager = FormsManager;
   powerPointApplication = FormsManager.PowerPointApplication;
   this.InitializeReceivedContext(presentation, documentWindow);
  }
  public void Dispose()
  {
   // Clearing the handle makes IsValidForTaskPaneCreating false after Dispose.
   hostHandle = IntPtr.Zero;
   if (presentation != null)
   {
    presentation.Dispose();
    presentation = null;
   }
   if (window != null)
   {
    window.Dispose();
    window = null;
   }
   powerPointApplication = null;
  }
  public IntPtr HostHandle
  {
   get
   {
    return hostHandle;
   }
  }
  public bool IsValidForTaskPaneCreating
  {
   get
   {
    return HostHandle != IntPtr.Zero;
   }
  }

  private void InitializeActiveContext()
  {
   presentation = powerPointApplication.GetActivePresentation();
   window = powerPointApplication.GetActiveWindow();
   // Enum values compare as numbers. v2007 (12) and vUnknown (0) are both below v2010 (14), so an
   // unknown version also takes the manager's handle.
   if (PowerPointVersion < ObroVik.Extensions.ADXPowerPointVersion.v2010)
   {
    hostHandle = formsManager.HostHandle;
   }
   else
   {
    hostHandle = ObroVik.Extensions.WindowsAPI.GetActiveWindow(formsManager.WindowClassName);
    // Lookup order is active window, then protected-view caption, then document-window caption,
    // then the main program window; each step runs only if the previous one found nothing.
    if ((hostHandle == IntPtr.Zero) && (protectedWindow != null))
    {
     SetHostHandleFromMainWindow(protectedWindow.Caption);
    }
    if ((hostHandle == IntPtr.Zero) && (window != null))
    {
     SetHostHandleFromMainWindow(window.Caption);
    }
    if (hostHandle == IntPtr.Zero)
    {
     // This last step can still leave the handle at zero if the main-window lookup finds nothing.
     SetHostHandleFromActiveWindow();
    }
   }
  }
  private void SetHostHandleFromActiveWindow()
  {
   // Repeats the active-window lookup. Only on zero does it fall back to the main program window
   // under the desktop, found by version.
   hostHandle = ObroVik.Extensions.WindowsAPI.GetActiveWindow(formsManager.WindowClassName);
   if (hostHandle == IntPtr.Zero)
   {
    Log.AddMessage("ActiveWindow is not PowerPoint");
    hostHandle = ObroVik.Extensions.Utils.GetAppWindowHandle((int)this.PowerPointVersion, ObroVik.Extensions.AdxItemType.PPMain, ObroVik.Extensions.WindowsAPI.GetDesktopWindow());
   }
  }
  private void SetHostHandleFromMainWindow(string WindowName)
  {
   IntPtr h = ObroVik.Extensions.Utils.FindMainWindowInProcess(
     ObroVik.Extensions.WindowsAPI.GetDesktopWindow(),
     WindowName,
     ObroVik.Extensions.Utils.PowerPointWindowClass((int)formsManager.PowerPointVersion),
     false);

   // A zero result leaves hostHandle untouched, so the next lookup step still runs.
   if (h != IntPtr.Zero)
   {
    hostHandle = h;
   }
  }

  private void InitializeReceivedContext(object presentation, object documentWindow)
  {
   if (presentation != null)
   {
    // Objects from an event are wrapped with NewRef true, unlike the active-context path.
    this.presentation = new PresentationWrapper(presentation, true, true);
   }

   if (documentWindow != null)
   {
    window = new DocumentWindowWrapper(documentWindow, true, true);
   }
   if (PowerPointVersion < ObroVik.Extensions.ADXPowerPointVersion.v2010)
   {
    hostHandle = formsManager.HostHandle;
   }
   else
   {
    // The caption searches are skipped for a received context; only the active window and then the
    // main program window are tried.
    SetHostHandleFromActiveWindow();
   }
  }
  /// <summary>
  /// Reads the manager's version on each use; nothing is cached in this class.
  /// </summary>
  ObroVik.Extensions.ADXPowerPointVersion PowerPointVersion
  {
   get
   {
    return formsManager.PowerPointVersion;
   }
  }
 }
}
