/*
 * Wraps a presentation COM object, exposing the raw object and its Name by late binding. Dispose
 * adds nothing to the base cleanup. Convert.ToString turns a null name into an empty string.
 */
using System;
using System.Reflection;

namespace ObroVik.PP
{
 internal class PresentationWrapper : ObroVik.Extensions.COMObjectWrapper
 {
  public PresentationWrapper(object PresentationObject, bool NewRef, bool SelfReleasing)
   : base(PresentationObject, NewRef, SelfReleasing)
  {
  }
  public override void Dispose()
  {
   base.Dispose();
  }
  public string Name
  {
   get
   {
    return Convert.ToString(comObject.GetType().InvokeMember("Name",
     BindingFlags.GetProperty, null, comObject, new object[] { }));
   }
  }
  public object Object
  {
   get { return comObject; }
  }
 }
}
