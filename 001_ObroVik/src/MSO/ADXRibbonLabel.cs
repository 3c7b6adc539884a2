using System.ComponentModel;

namespace ObroVik.MSO
{
 /// <summary>A text label in a ribbon group.</summary>
 public class ADXRibbonLabel : ADXRibbonControl
 {
  public ADXRibbonLabel()
  {
  }

  public ADXRibbonLabel(IContainer container)
   : base(container)
  {
  }
 }

 /// <summary>A vertical separator between the controls of a ribbon group.</summary>
 public class ADXRibbonSeparator : ADXRibbonControl
 {
  public ADXRibbonSeparator()
  {
  }

  public ADXRibbonSeparator(IContainer container)
   : base(container)
  {
  }
 }

 /// <summary>A separator line between the items of a menu; its Caption is shown as a heading.</summary>
 public class ADXRibbonMenuSeparator : ADXRibbonControl
 {
  public ADXRibbonMenuSeparator()
  {
  }

  public ADXRibbonMenuSeparator(IContainer container)
   : base(container)
  {
  }
 }
}
