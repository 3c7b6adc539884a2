/*
 * Event data with no members; only this assembly can create it.
 */
using System;

namespace ObroVik.PP
{
 public class ADXInitializeEventArgs : System.EventArgs, IDisposable
 {
  internal ADXInitializeEventArgs()
  {
  }
  void IDisposable.Dispose()
  {
  }
 }
}
