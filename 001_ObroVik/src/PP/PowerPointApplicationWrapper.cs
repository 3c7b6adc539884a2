/*
 * Wraps the PowerPoint Application COM object and reads its properties by late binding through
 * InvokeMember. Version, PowerPointVersion and HostHandle each fetch once and keep the result. A
 * fetch repeats while the kept value is still its starting value. PowerPointVersion is worked out
 * from Version, and HostHandle from PowerPointVersion, so the first HostHandle read can trigger
 * all three fetches. The static Get...Obj helpers work on any application object and return null
 * instead of throwing.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Globalization;
using ObroVik.Extensions;

namespace ObroVik.PP
{
 internal class PowerPointApplicationWrapper : COMObjectWrapper
 {
  /// <summary>
  /// vUnknown also means "not yet worked out", so a version string that matches no test is tested
  /// again on every read.
  /// </summary>
  ADXPowerPointVersion powerPointVersion = ADXPowerPointVersion.vUnknown;
  string version = string.Empty;
  IntPtr hostHandle = IntPtr.Zero;

  public PowerPointApplicationWrapper(object PowerPointApplicationObject, bool NewRef, bool SelfReleasing)
   : base(PowerPointApplicationObject, NewRef, SelfReleasing)
  {
  }
  public PowerPointApplicationWrapper(object PowerPointApplicationObject)
   : base(PowerPointApplicationObject, false, false)
  {
  }
  public object Object
  {
   get { return comObject; }
  }
  public ADXPowerPointVersion PowerPointVersion
  {
   get
   {
    if (powerPointVersion != ADXPowerPointVersion.vUnknown)
     return powerPointVersion;
    else
    {
     if (this.Version.Length > 0)
     {
      // The tests run in list order and each match overwrites the previous one, so the last
      // matching test decides. For example, a string matched only by "14.0" yields v2010.
      if (Globals.IndexOfADXString(Version, "9.0") >= 0) powerPointVersion = ADXPowerPointVersion.v2000;
      if (Globals.IndexOfADXString(Version, "10.0") >= 0) powerPointVersion = ADXPowerPointVersion.v2002;
      if (Globals.IndexOfADXString(Version, "11.0") >= 0) powerPointVersion = ADXPowerPointVersion.v2003;
      if (Globals.IndexOfADXString(Version, "12.0") >= 0) powerPointVersion = ADXPowerPointVersion.v2007;
      if (Globals.IndexOfADXString(Version, "14.0") >= 0) powerPointVersion = ADXPowerPointVersion.v2010;
      if (Globals.IndexOfADXString(Version, "15.0") >= 0) powerPointVersion = ADXPowerPointVersion.v2013;
      if (Globals.IndexOfADXString(Version, "16.0") >= 0) powerPointVersion = ADXPowerPointVersion.v2016;
      // Logged only when a non-empty version string was tested.
      Log.AddSystemInfo("PowerPoint version: " + powerPointVersion.ToString());
     }
     return powerPointVersion;
    }
   }
  }
  public PresentationWrapper GetActivePresentation()
  {
   // The wrapper is given NewRef false and SelfReleasing true, whereas PowerPointContextArgs wraps
   // objects from events with true for both.
   object activePresentation = GetActivePresentationObj(this.Object);
   try
   {
    if (activePresentation != null)
    {
     return new PresentationWrapper(activePresentation, false, true);
    }
    return null;
   }
   finally
   {
    activePresentation = null;
   }
  }
  public static object GetActivePresentationObj(object PowerPointApplicationObj)
  {
   object activePresentation = null;
   try
   {
    object object_Presentations = PowerPointApplicationObj.GetType().InvokeMember("Presentations",
      BindingFlags.GetProperty, null, PowerPointApplicationObj, new object[] { });
    if (object_Presentations != null)
    {
     // Count is read first, so ActivePresentation is requested only when at least one presentation
     // is open; with zero, the result stays null.
     int presentationsCount = (int)object_Presentations.GetType().InvokeMember("Count",
      BindingFlags.GetProperty, null, object_Presentations, new object[] { });
     if (presentationsCount > 0)
      activePresentation = PowerPointApplicationObj.GetType().InvokeMember("ActivePresentation",
       BindingFlags.GetProperty, null, PowerPointApplicationObj, new object[] { });
     // The Presentations collection is released once Count has been read.
     Marshal.ReleaseComObject(object_Presentations);
    }
   }
   catch(Exception)
   {
   }
   // Any failure in the try leaves the value reached so far, which is null unless only the release
   // failed.
   return activePresentation;
  }
  public DocumentWindowWrapper GetActiveWindow()
  {
   object activeWindow = GetActiveWindowObj(this.Object);
   try
   {
    if (activeWindow != null)
    {
     return new DocumentWindowWrapper(activeWindow, false, true);
    }
    return null;
   }
   finally
   {
    activeWindow = null;
   }
  }
  public static object GetActiveWindowObj(object PowerPointApplicationObj)
  {
   object activeWindow = null;
   try
   {
    object object_Windows = PowerPointApplicationObj.GetType().InvokeMember("Windows",
     BindingFlags.GetProperty, null, PowerPointApplicationObj, new object[] { });
    if (object_Windows != null)
    {
     int windowsCount = (int)object_Windows.GetType().InvokeMember("Count",
      BindingFlags.GetProperty, null, object_Windows, new object[] { });
     // ActiveWindow is requested only when the Windows collection has at least one entry;
     // otherwise the result stays null.
     if (windowsCount > 0)
      activeWindow = PowerPointApplicationObj.GetType().InvokeMember("ActiveWindow",
       BindingFlags.GetProperty, null, PowerPointApplicationObj, new object[] { });
    }
   }
   catch (Exception)
   {
   }
   return activeWindow;
  }
  public string Version
  {
   get
   {
    // A fetch happens while the kept string has length 0, so an empty reply from the host leads to
    // a fetch and a log entry on every read.
    if (version.Length == 0)
    {
     version = GetVersion(Object);
     Log.AddSystemInfo("PowerPoint string version: " + version);
    }
    return version;
   }
  }
  public static string GetVersion(object PowerPointApplicationObj)
  {
   // CurrentUICulture is passed as the culture for the late-bound call, and Convert.ToString turns
   // a null result into an empty string.
   return Convert.ToString(PowerPointApplicationObj.GetType().InvokeMember("Version",
    BindingFlags.GetProperty, null, PowerPointApplicationObj, new object[] { }, CultureInfo.CurrentUICulture));
  }
  public IntPtr HostHandle
  {
   get
   {
    // A zero handle is not kept, so the lookup runs again on the next read.
    if (hostHandle == IntPtr.Zero)
     hostHandle = ObroVik.Extensions.Utils.GetAppWindowHandle(
      (int)PowerPointVersion,
      AdxItemType.PPMain,
      ObroVik.Extensions.WindowsAPI.GetDesktopWindow());
    return hostHandle;
   }
  }
 }
}
