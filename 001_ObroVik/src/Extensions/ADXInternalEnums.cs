/*
 * Interop layouts and small enums for task-pane parameters, update kinds and hook selection.
 */
using System;
using System.Runtime.InteropServices;

namespace ObroVik.Extensions
{
 /// <summary>
 /// Pack = 1 lays the fields out back to back with no padding bytes, so pType is followed directly
 /// by position.
 /// </summary>
 [StructLayout(LayoutKind.Sequential, Pack = 1)]
 internal struct ADXCTPParams
 {
  internal byte pType;
  internal AdxDockPosition position;
  internal int size;
  internal uint splitter;
  internal int hostVersion;
  /// <summary>
  /// By default a bool field in a marshaled struct becomes a 4-byte Win32 BOOL, not a single byte.
  /// </summary>
  internal bool visible;
  internal short themeIndex;
  internal short splitterSize;
 }

 internal enum ADXCTPUpdateParamType : byte
 {
  None = 0,
  UpdateSize = 1,
  SetSize = 2,
  SetSplitter = 3,
  ThemeChanged = 4
 }

 [StructLayout(LayoutKind.Sequential)]
 internal struct ADXCTPVisibleParams
 {
  internal int position;
  internal int appHandle;
  internal bool visible;
 }

 /// <summary>
 /// Bits combine: keyboard | mouse gives 0x03, and none (0) means no hook bit is set.
 /// </summary>
 [Flags]
 internal enum ADXEnabledHooks : byte
 {
  none = 0,
  keyboard = 0x01,
  mouse = 0x02,
  callWndProc = 0x04,
  retWndProc = 0x08,
  getMessage = 0x10,
  intResourceNet = 0x20
 }
}
