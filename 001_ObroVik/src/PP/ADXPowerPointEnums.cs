using System;

namespace ObroVik.PP
{
 /// <summary>
 /// State of the region of a visible pane. The numbers equal those of ObroVik.Extensions.AdxInternalRegionState.
 /// </summary>
 public enum ADXRegionState
 {
  Normal = 1,
  Minimized = 2,
  Hidden = 3
 }

 /// <summary>
 /// The numbers equal those of ObroVik.Extensions.ADXInternalRegionBorderStyle.
 /// </summary>
 public enum ADXRegionBorderStyle
 {
  None = 0,
  FixedSingle = 1
 }

 /// <summary>
 /// Sides of the document window a pane can be dragged to; combined as flags.
 /// </summary>
 [Flags]
 public enum ADXPowerPointAllowedDropPositions
 {
  Unknown = 0,
  Left = 1,
  Top = 2,
  Right = 4,
  Bottom = 8
 }

 /// <summary>
 /// Side of the document window a pane is shown at.
 /// </summary>
 public enum ADXPowerPointTaskPanePosition
 {
  Unknown = 0,
  Left = 1,
  Top = 2,
  Right = 3,
  Bottom = 4
 }

 /// <summary>
 /// With None there is no splitter and the pane can only be resized from code.
 /// </summary>
 public enum ADXPowerPointSplitter
 {
  None = 0,
  Standard = 1
 }

 public enum ADXPowerPointVisualStyle
 {
  Default = 0,
  Office2007Plus = 1
 }
}
