using System;

namespace ObroVik.MSO
{
 /// <summary>
 /// The host ribbons a control appears on; combined as flags. A host shows a control when its own
 /// ribbon's flag is set.
 /// </summary>
 [Flags]
 public enum ADXRibbons : long
 {
  msrExcelWorkbook = 524288,
  msrPowerPointPresentation = 4194304
 }

 /// <summary>The size of a ribbon control. The Large value has three spellings in use.</summary>
 public enum ADXRibbonXControlSize
 {
  Regular = 0,
  Large = 1,
  RibbonXControlSizeLarge = 1,
  ADXRibbonXControlSizeLarge = 1
 }

 /// <summary>The size of the items of a menu. The Large value has three spellings in use.</summary>
 public enum ADXRibbonXItemSize
 {
  Normal = 0,
  Large = 1,
  RibbonXItemSizeLarge = 1,
  ADXRibbonXItemSizeLarge = 1
 }
}
