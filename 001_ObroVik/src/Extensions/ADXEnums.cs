using System.Runtime.InteropServices;

namespace ObroVik.Extensions
{
 /// <summary>
 /// Kind of host window an item is shown in; stored as an int in AppWindowProperty.ItemType.
 /// </summary>
 [ComVisible(false)]
 internal enum AdxItemType : int
 {
  Unknown = 0,
  PPMain = 1,
  PPDocument = 2
 }

 /// <summary>
 /// The numbers from ssNormal on equal those of ObroVik.PP.ADXRegionState, which is cast to and from this enum.
 /// </summary>
 [ComVisible(false)]
 internal enum AdxInternalRegionState : int
 {
  ssUnknown = 0,
  ssNormal = 1,
  ssMinimized = 2,
  ssHidden = 3
 }

 [ComVisible(false)]
 internal enum AdxVisualStyle : int
 {
  Default = 0,
  Office2007Plus = 1
 }

 /// <summary>
 /// Which panes count when looking for the current one: every visible pane, or only the active one.
 /// </summary>
 internal enum EmbeddedFormStates
 {
  Visible,
  Active
 }

 internal enum DragWindowLayouts : int
 {
  Left = 0,
  Right = 1,
  Top = 2,
  Bottom = 3
 }

 /// <summary>
 /// Whether handlers of an event may change the state of a region while it is raised.
 /// </summary>
 internal enum EventOptions
 {
  LockRegionState,
  AvailableRegionState
 }

 /// <summary>
 /// Host of an add-in module, as AddinModuleWrapper.HostType reports it (cast to int).
 /// </summary>
 internal enum HostType : int
 {
  vtUnknown = 0,
  vtExcel = 1,
  vtWord = 2,
  vtOutlook = 3,
  vtPowerPoint = 4
 }

 /// <summary>
 /// Whether a recorded key went down or up.
 /// </summary>
 internal enum AuditKeyState : int
 {
  Down = 0,
  Up = 1
 }

 /// <summary>
 /// Side of the host window a custom task pane is docked to; one byte in ADXCTPParams.
 /// </summary>
 internal enum AdxDockPosition : byte
 {
  Left = 0,
  Top = 1,
  Right = 2,
  Bottom = 3,
  Floating = 4
 }
}
