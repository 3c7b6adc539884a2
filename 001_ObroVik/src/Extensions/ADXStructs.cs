using System;

namespace ObroVik.Extensions
{
 /// <summary>
 /// Where and how a pane is embedded: the host window, the window the pane is placed in, and the look of its region.
 /// Passed by value and copied with Utils.CopyAppWindowProperty.
 /// </summary>
 internal struct AppWindowProperty
 {
  internal IntPtr HostHandle;
  internal IntPtr WindowHandle;
  internal IntPtr ReceiverHandle;
  internal int ItemType;
  internal int Offset;
  internal int Layout;
  internal int ContainerType;
  internal int HostVersion;
  internal int Splitter;
  internal bool AlwaysShowHeader;
  internal bool CloseButton;
  internal bool SplitterButton;
  internal ADXInternalRegionBorderStyle RegionBorder;
  internal string Caption;
 }

 /// <summary>
 /// One drop target offered while a pane is dragged.
 /// </summary>
 internal struct AdxDragItemParams
 {
  internal bool Disabled;
  internal DragWindowLayouts DragLayout;
  internal AdxItemType ItemType;
  internal IntPtr ItemHandle;
  internal IntPtr Reserved;
 }

 /// <summary>
 /// The layout a dragged pane would take; the pane fills in Disabled and LayoutSize.
 /// </summary>
 internal struct AdxDragLayoutParams
 {
  internal bool Disabled;
  internal ADXWindowLayout Layout;
  internal AdxItemType ItemType;
  internal IntPtr AppHandle;
  internal int LayoutSize;
 }
}
