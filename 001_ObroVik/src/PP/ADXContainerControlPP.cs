using ObroVik.Extensions;

namespace ObroVik.PP
{
 /// <summary>
 /// The region frame of a PowerPoint task pane, painted in the colors of the pane's PowerPoint version.
 /// </summary>
 internal class ADXContainerControlPP : ADXContainerControl
 {
  internal ADXContainerControlPP(ADXPowerPointTaskPane taskPane)
   : base(taskPane, taskPane.HostVersion)
  {
  }
 }
}
