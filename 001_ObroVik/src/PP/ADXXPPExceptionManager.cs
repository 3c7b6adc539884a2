/*
 * Routes errors to the PowerPoint task panes manager. Each error is logged with its stack trace
 * and then passed to the manager; if no manager is set, a warning is logged instead.
 */
using System;

namespace ObroVik.PP
{
 internal class ADXXPPExceptionManager : ObroVik.Extensions.ExceptionManager
 {
  private ADXPowerPointTaskPanesManager _formsManager = null;
  internal ADXXPPExceptionManager(ADXPowerPointTaskPanesManager formsManager) : base()
  {
   Log.AddMessage("ADXXWdExceptionManager");
   _formsManager = formsManager;
  }
  internal override void InternalProcessError(Exception e, object sender, string whereHappened)
  {
   using (new ObroVik.Extensions.LogIndent("ADXXWdExceptionManager.InternalProcessError"))
   {
    Log.AddException(whereHappened + ": " + e.Message, e.StackTrace);
    if (_formsManager != null)
    {
     _formsManager.DoProcessError(e, sender, whereHappened);
    }
    else
    {
     Log.AddWarning("ADXXWdExceptionManager: _formsManager == null");
    }
   }
  }
  public override void Dispose()
  {
   // Instance is cleared only while it still points to this object; otherwise it is left as is and
   // a warning is logged.
   if (ObroVik.Extensions.ExceptionManager.Instance == this)
   {
    ObroVik.Extensions.ExceptionManager.Instance = null;
   }
   else
   {
    Log.AddWarning("ExceptionManager.Instance != this");
   }
   _formsManager = null;
  }

 }
}
