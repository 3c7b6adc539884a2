/*
 * Wraps a protected-view window COM object. Its Caption, read by late binding, is what
 * PowerPointContextArgs uses to search for the host window by name.
 */
using System;
using System.Reflection;
using ObroVik.Extensions;

namespace ObroVik.PP
{
 internal class ProtectedWindowWrapper : ObroVik.Extensions.COMObjectWrapper
 {
  public ProtectedWindowWrapper(object WindowObject, bool NewRef, bool SelfReleasing)
   : base(WindowObject, NewRef, SelfReleasing)
  {
  }
  public object Object
  {
   get { return comObject; }
  }
  public string Caption
  {
   get
   {
    return Convert.ToString(comObject.GetType().InvokeMember("Caption",
     BindingFlags.GetProperty, null, comObject, new object[] { }));
   }
  }
 }
}
