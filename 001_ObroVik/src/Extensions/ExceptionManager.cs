using System;

namespace ObroVik.Extensions
{
 /// <summary>
 /// One process-wide handler of errors caught inside the framework. A component installs its own manager as
 /// Instance; with none installed, errors get the default handling of ADXExceptionManager.
 /// </summary>
 internal abstract class ExceptionManager : IDisposable
 {
  private static ExceptionManager instance = null;

  protected ExceptionManager()
  {
  }

  internal static ExceptionManager Instance
  {
   get { return instance; }
   set { instance = value; }
  }

  internal static void ProcessError(Exception e, object sender, string whereHappened)
  {
   ExceptionManager manager = instance;
   if (manager != null)
    manager.InternalProcessError(e, sender, whereHappened);
   else
    ADXExceptionManager.DoError(e, sender, whereHappened);
  }

  internal abstract void InternalProcessError(Exception e, object sender, string whereHappened);

  public virtual void Dispose()
  {
  }
 }

 /// <summary>
 /// Default handling of an error nobody handled: it is logged and reported on the standard error stream. It is
 /// not shown in a message box, which would stop a host that has no one to close it.
 /// </summary>
 internal static class ADXExceptionManager
 {
  internal static void DoError(Exception e, object sender, string whereHappened)
  {
   string source = sender == null ? string.Empty : sender.GetType().FullName + ": ";
   Log.AddException(source + whereHappened + ": " + e.Message, e.ToString());
   Console.Error.WriteLine("{0}{1}: {2}", source, whereHappened, e);
  }
 }
}
