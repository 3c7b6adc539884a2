/*
 * Carries an exception to error handlers, which may set Handled. Handled starts false, and Dispose
 * drops the exception reference.
 */
using System;

namespace ObroVik.PP
{
 public class ADXErrorEventArgs : System.EventArgs, IDisposable
 {
  private Exception _exception = null;
  private bool _handled = false;

  internal ADXErrorEventArgs(System.Exception exception)
  {
   _exception = exception;
  }
  void IDisposable.Dispose()
  {
   _exception = null;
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
}
