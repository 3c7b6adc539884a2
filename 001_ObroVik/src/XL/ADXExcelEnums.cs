namespace ObroVik.XL
{
 /// <summary>Where an Excel task pane is docked in the host window.</summary>
 public enum ADXExcelTaskPanePosition
 {
  Left = 0,
  Top = 1,
  Bottom = 2,
  Right = 3
 }

 /// <summary>Whether a docked pane has a splitter the user can drag to resize it.</summary>
 public enum ADXExcelSplitter
 {
  None = 0,
  Standard = 1
 }

 /// <summary>The border drawn around a task pane.</summary>
 public enum ADXRegionBorderStyle
 {
  None = 0,
  Single = 1
 }
}
