using System;

namespace ObroVik.MSO
{
 /// <summary>
 /// Carries an exception raised by an add-in's handler during a host call to the module's OnError.
 /// </summary>
 public class ADXErrorEventArgs : System.EventArgs
 {
  private Exception _exception = null;
  private bool _handled = false;

  public ADXErrorEventArgs(Exception exception)
  {
   _exception = exception;
  }

  public Exception Exception
  {
   get
   {
    return _exception;
   }
  }
  public bool Handled
  {
   get
   {
    return _handled;
   }
   set
   {
    _handled = value;
   }
  }
 }

 public delegate void ADXError_EventHandler(ADXErrorEventArgs e);
}
