using System;

namespace ObroVik.MSO
{
 /// <summary>
 /// The Office applications an add-in (or one of its components) supports; combined as flags.
 /// </summary>
 [Flags]
 public enum ADXOfficeHostApp
 {
  ohaExcel = 1,
  ohaPowerPoint = 2
 }
}
