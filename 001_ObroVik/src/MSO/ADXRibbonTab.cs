using System.ComponentModel;

namespace ObroVik.MSO
{
 /// <summary>A ribbon tab; its Controls are groups.</summary>
 public class ADXRibbonTab : ADXRibbonContainerControl
 {
  public ADXRibbonTab()
  {
  }

  public ADXRibbonTab(IContainer container)
   : base(container)
  {
  }
 }
}
