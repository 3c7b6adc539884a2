using System;
using System.ComponentModel;

namespace ObroVik.MSO
{
 /// <summary>
 /// PowerPoint application events for the add-in, raised by the host through RaiseX methods. A
 /// handler's exception goes to the current add-in module's OnError.
 /// </summary>
 public class ADXPowerPointAppEvents : Component
 {
  public event EventHandler CommandBarsUpdate;
  public event ADXHostActiveObject_EventHandler WindowSelectionChange;

  public ADXPowerPointAppEvents()
  {
  }

  public ADXPowerPointAppEvents(IContainer container)
  {
   if (container != null)
    container.Add(this);
  }

  public void RaiseCommandBarsUpdate()
  {
   EventHandler handler = CommandBarsUpdate;
   if (handler != null)
    ADXAddinModule.RaiseInCurrent(delegate { handler(this, EventArgs.Empty); });
  }

  /// <summary>Raises WindowSelectionChange with the new selection.</summary>
  public void RaiseWindowSelectionChange(object selection)
  {
   ADXHostActiveObject_EventHandler handler = WindowSelectionChange;
   if (handler != null)
    ADXAddinModule.RaiseInCurrent(delegate { handler(this, selection); });
  }
 }
}
