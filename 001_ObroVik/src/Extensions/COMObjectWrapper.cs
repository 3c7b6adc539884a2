using System;
using System.Runtime.InteropServices;

namespace ObroVik.Extensions
{
 /// <summary>
 /// Holds a host object for late-bound calls. With newRef the wrapper takes a reference of its own; a
 /// self-releasing wrapper releases its reference on Dispose. Objects that are not COM objects (the .NET
 /// stand-ins of the host) carry no reference count, so there is nothing to take or release for them.
 /// </summary>
 internal class COMObjectWrapper : IDisposable
 {
  protected object comObject;
  private readonly bool selfReleasing;

  public COMObjectWrapper(object comObject, bool newRef, bool selfReleasing)
  {
   this.selfReleasing = selfReleasing;
   if (newRef && comObject != null && Marshal.IsComObject(comObject))
   {
    // Asking for the object through its IUnknown again raises the count of its runtime wrapper by one.
    IntPtr unknown = Marshal.GetIUnknownForObject(comObject);
    try
    {
     comObject = Marshal.GetObjectForIUnknown(unknown);
    }
    finally
    {
     Marshal.Release(unknown);
    }
   }
   this.comObject = comObject;
  }

  public virtual void Dispose()
  {
   if (comObject != null && selfReleasing && Marshal.IsComObject(comObject))
   {
    Marshal.ReleaseComObject(comObject);
   }
   comObject = null;
  }
 }
}
