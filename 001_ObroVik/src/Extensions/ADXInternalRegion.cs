/*
 * Border styles and region kinds as int enums; the border style is hidden from COM.
 */
namespace ObroVik.Extensions
{
 [System.Runtime.InteropServices.ComVisible(false)]
 internal enum ADXInternalRegionBorderStyle : int
 {
  None = 0,
  FixedSingle = 1
 }

 internal enum ADXIntRegionType : int
 {
  Unknown = 0,
  Supergrid = 1,
  TaskView = 2,
  ReadingPane = 3,
  NavigationPane = 4,
  TodoBar = 5,
  Notes = 6,
  Journal = 7,
  WebView = 8
 }
}
