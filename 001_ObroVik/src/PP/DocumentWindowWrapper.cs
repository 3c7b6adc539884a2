/*
 * Wraps a document window COM object, exposing the raw object and its Caption read by late
 * binding. Convert.ToString turns a null caption into an empty string.
 */
using System;
using System.Reflection;
using ObroVik.Extensions;

namespace ObroVik.PP
{
 internal class DocumentWindowWrapper : ObroVik.Extensions.COMObjectWrapper
 {
  public DocumentWindowWrapper(object WindowObject, bool NewRef, bool SelfReleasing)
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
