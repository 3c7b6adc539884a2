using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.Win32;

namespace ObroVik.Extensions
{
 internal static class Utils
 {
  /// <summary>
  /// Design-time attributes are not changed at run time here.
  /// </summary>
  internal static void UpdateTypeAttributes(Type type)
  {
  }

  /// <summary>
  /// The host's main window (PPMain), or the window a pane of the given kind is placed in. There is no window
  /// search here: see ParkingWindow.
  /// </summary>
  internal static IntPtr GetAppWindowHandle(int hostVersion, AdxItemType itemType, IntPtr hwndParent)
  {
   return itemType == AdxItemType.PPMain ? ParkingWindow.AppWindowHandle : ParkingWindow.DocumentWindowHandle;
  }

  /// <summary>
  /// The process has one host main window, whatever caption and class are asked for.
  /// </summary>
  internal static IntPtr FindMainWindowInProcess(IntPtr hwndParent, string caption, string className, bool recursive)
  {
   return ParkingWindow.AppWindowHandle;
  }

  internal static string PowerPointWindowClass(int hostVersion)
  {
   switch (hostVersion)
   {
    case 9: return "PP9FrameClass";
    case 10: return "PP10FrameClass";
    case 11: return "PP11FrameClass";
    case 12: return "PP12FrameClass";
    default: return "PPTFrameClass";
   }
  }

  /// <summary>
  /// There are no unmanaged hooks here.
  /// </summary>
  internal static bool EnableUnmanagedHooks(object addinModule)
  {
   return false;
  }

  /// <summary>
  /// Windows have no classes here, so no child window is found by class.
  /// </summary>
  internal static IntPtr FindChildWindow(IntPtr hwndParent, string caption, string className, string parentClassName, bool recursive)
  {
   return IntPtr.Zero;
  }

  internal static IntPtr FindAnyChildWindow(IntPtr hwndParent, string caption, string className, bool recursive)
  {
   return IntPtr.Zero;
  }

  /// <summary>
  /// An int value of the key, or the default when the key or the value is missing or not an int.
  /// </summary>
  internal static int RegGetValue(RegistryKey key, string name, int defaultValue)
  {
   if (key == null) return defaultValue;
   object value = key.GetValue(name, defaultValue);
   return value is int ? (int)value : defaultValue;
  }

  /// <summary>
  /// The width (left and right layouts) or height (top and bottom) of a window, 0 for no window.
  /// </summary>
  internal static int GetSize(IntPtr hwnd, ADXWindowLayout layout)
  {
   Control control = hwnd == IntPtr.Zero ? null : Control.FromHandle(hwnd);
   if (control == null) return 0;
   switch (layout)
   {
    case ADXWindowLayout.Left:
    case ADXWindowLayout.Right:
    case ADXWindowLayout.DockLeft:
    case ADXWindowLayout.DockRight:
     return control.Width;
    case ADXWindowLayout.Top:
    case ADXWindowLayout.Bottom:
    case ADXWindowLayout.DockTop:
    case ADXWindowLayout.DockBottom:
     return control.Height;
    default:
     return 0;
   }
  }

  internal static int ToPixels(int value, int dpi)
  {
   return (int)Math.Round(value * dpi / 96.0);
  }

  /// <summary>
  /// The color with each component lowered by the given percent.
  /// </summary>
  internal static Color DarkerColor(Color color, int percent)
  {
   double factor = Math.Max(0, 100 - percent) / 100.0;
   return Color.FromArgb(color.A, (int)(color.R * factor), (int)(color.G * factor), (int)(color.B * factor));
  }

  internal static void CopyAppWindowProperty(ref AppWindowProperty destination, AppWindowProperty source)
  {
   destination = source;
  }
 }

 /// <summary>
 /// There is no per-thread DPI awareness to set here; everything runs at the DPI of the process.
 /// </summary>
 internal static class DPIAwareAPI
 {
  internal static void SetThreadDPIContext(IntPtr hwnd)
  {
  }
 }

 /// <summary>
 /// Stands for the host's windows, which there is no Win32 to find. A hidden window of the add-in stands for
 /// the host's main window (one per process; its handle identifies the host window a pane belongs to). Panes are
 /// placed in the control the host program gives as DockHost; with none given, in the hidden window, which
 /// means a pane is shown as a window of its own.
 /// </summary>
 internal static class ParkingWindow
 {
  private static Control dockHost = null;
  private static Control window = null;

  internal static Control DockHost
  {
   get { return dockHost != null && !dockHost.IsDisposed ? dockHost : null; }
   set { dockHost = value; }
  }

  internal static void Initialize(IntPtr hostHandle)
  {
   if (window == null || window.IsDisposed)
   {
    window = new Control();
    window.CreateControl();
   }
  }

  internal static void Dispose()
  {
   if (window != null)
   {
    window.Dispose();
    window = null;
   }
  }

  /// <summary>
  /// True for the handle of the hidden window, which is no place to show a pane in.
  /// </summary>
  internal static bool IsParkingHandle(IntPtr hwnd)
  {
   return window != null && !window.IsDisposed && window.IsHandleCreated && window.Handle == hwnd;
  }

  internal static IntPtr AppWindowHandle
  {
   get
   {
    Initialize(IntPtr.Zero);
    return window.Handle;
   }
  }

  internal static IntPtr DocumentWindowHandle
  {
   get
   {
    Control host = DockHost;
    return host != null ? host.Handle : AppWindowHandle;
   }
  }
 }

 /// <summary>
 /// Settings of the framework kept under the add-in's registry key. This build keeps none there, so loading
 /// reads nothing.
 /// </summary>
 internal static class RegistrySettings
 {
  internal static void Load(string registryKeyName)
  {
  }
 }
}
