using System;
using System.Windows.Forms;

namespace ObroVik.Extensions
{
 /// <summary>
 /// Window functions of the framework. This build has no user32: windows are the WinForms controls of this
 /// process (a handle is a control's Handle), they have no window classes, and there is no message sending,
 /// locking or accessibility lookup. Such calls do nothing and report that nothing was done.
 /// </summary>
 internal static class WindowsAPI
 {
  internal delegate int EnumChildWindowsCallback(IntPtr hwnd, int lParam);

  internal static void LockWindowUpdate(IntPtr hwndLock)
  {
   APILockWindowUpdate(hwndLock);
  }

  /// <summary>
  /// No window can be locked here; false says no lock was taken.
  /// </summary>
  internal static bool APILockWindowUpdate(IntPtr hwndLock)
  {
   return false;
  }

  /// <summary>
  /// Windows have no classes here to tell the host's windows from others; the host's main window (see
  /// ParkingWindow) is the active window of the host.
  /// </summary>
  internal static IntPtr GetActiveWindow(string className)
  {
   return ParkingWindow.AppWindowHandle;
  }

  internal static IntPtr GetDesktopWindow()
  {
   return IntPtr.Zero;
  }

  internal static bool IsWindow(IntPtr hwnd)
  {
   if (hwnd == IntPtr.Zero) return false;
   Control control = Control.FromHandle(hwnd);
   return control != null && !control.IsDisposed;
  }

  internal static bool IsWindowVisible(IntPtr hwnd)
  {
   if (hwnd == IntPtr.Zero) return false;
   Control control = Control.FromHandle(hwnd);
   return control != null && !control.IsDisposed && control.Visible;
  }

  internal static IntPtr SendMessage(IntPtr hwnd, int msg, IntPtr wParam, IntPtr lParam)
  {
   return IntPtr.Zero;
  }

  internal static object GetAccessibleObjectFromHandle(IntPtr hwnd, int objId)
  {
   return null;
  }

  internal static bool EnumChildWindows(IntPtr hwndParent, EnumChildWindowsCallback callback, int lParam)
  {
   if (hwndParent == IntPtr.Zero) return false;
   Control parent = Control.FromHandle(hwndParent);
   if (parent == null) return false;
   return EnumChildControls(parent, callback, lParam);
  }

  private static bool EnumChildControls(Control parent, EnumChildWindowsCallback callback, int lParam)
  {
   foreach (Control child in parent.Controls)
   {
    if (!child.IsHandleCreated) continue;
    if (callback(child.Handle, lParam) == 0) return false;
    if (!EnumChildControls(child, callback, lParam)) return false;
   }
   return true;
  }

  internal static string GetClassName(IntPtr hwnd)
  {
   return string.Empty;
  }

  internal static string GetWindowText(IntPtr hwnd)
  {
   Control control = hwnd == IntPtr.Zero ? null : Control.FromHandle(hwnd);
   return control == null ? string.Empty : control.Text;
  }

  internal static int LOWORD(int value)
  {
   return value & 0xFFFF;
  }

  internal static int HIWORD(int value)
  {
   return (value >> 16) & 0xFFFF;
  }
 }

 internal static class WindowNativeMethods
 {
  internal const int OBJID_NATIVEOM = unchecked((int)0xFFFFFFF0);
  internal const int WM_DESTROY = 0x0002;
 }
}
