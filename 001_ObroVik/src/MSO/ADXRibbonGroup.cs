using System.ComponentModel;

namespace ObroVik.MSO
{
 /// <summary>A group of a ribbon tab; its Controls are buttons, menus, separators, check and combo boxes, labels.</summary>
 public class ADXRibbonGroup : ADXRibbonContainerControl
 {
  public ADXRibbonGroup()
  {
  }

  public ADXRibbonGroup(IContainer container)
   : base(container)
  {
  }
 }
}
