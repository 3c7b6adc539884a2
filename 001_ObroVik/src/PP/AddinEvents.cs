using System;
using System.Reflection;

namespace ObroVik.PP
{
 /// <summary>
 /// Passes the events of the add-in module to the task panes manager: AddinInitialize, AddinStartupComplete
 /// and AddinBeginShutdown (EventHandler events of the module), and the module's disposal as its finalization.
 /// The module lives in the same process, so these are its .NET events, joined by name.
 /// </summary>
 internal class AddinEvents : IDisposable
 {
  private ADXPowerPointTaskPanesManager manager;
  private object addinModule;
  private readonly EventHandler initialize;
  private readonly EventHandler startupComplete;
  private readonly EventHandler beginShutdown;
  private readonly EventHandler finalize;

  internal AddinEvents(ADXPowerPointTaskPanesManager manager)
  {
   this.manager = manager;
   this.addinModule = manager.AddinModule;
   initialize = delegate(object sender, EventArgs e) { if (this.manager != null) this.manager.DoAddinInitialize(sender, e); };
   startupComplete = delegate(object sender, EventArgs e) { if (this.manager != null) this.manager.DoAddinStartupComplete(sender, e); };
   beginShutdown = delegate(object sender, EventArgs e) { if (this.manager != null) this.manager.DoAddinBeginShutdown(sender, e); };
   finalize = delegate(object sender, EventArgs e) { if (this.manager != null) this.manager.DoAddinFinalize(sender, e); };
   Join(true);
  }

  private void Join(bool add)
  {
   if (addinModule == null) return;
   Join("AddinInitialize", initialize, add);
   Join("AddinStartupComplete", startupComplete, add);
   Join("AddinBeginShutdown", beginShutdown, add);
   Join("Disposed", finalize, add);
  }

  private void Join(string eventName, EventHandler handler, bool add)
  {
   EventInfo info = addinModule.GetType().GetEvent(eventName, BindingFlags.Public | BindingFlags.Instance);
   if (info == null)
   {
    Log.AddWarning("AddinEvents: the add-in module has no event " + eventName);
    return;
   }
   Delegate d = Delegate.CreateDelegate(info.EventHandlerType, handler.Target, handler.Method);
   if (add)
    info.AddEventHandler(addinModule, d);
   else
    info.RemoveEventHandler(addinModule, d);
  }

  public void Dispose()
  {
   Join(false);
   addinModule = null;
   manager = null;
  }
 }
}
