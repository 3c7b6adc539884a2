/*
 * Event data raised before a task pane instance is created. A handler can set Cancel or choose a
 * TaskPaneClassType for the given Item.
 */
using System;

namespace ObroVik.PP
{
 public class ADXBeforeTaskPaneInstanceCreateEventArgs : System.EventArgs, IDisposable
 {
  private bool cancel = false;
  private ADXPowerPointTaskPanesCollectionItem item = null;
  private Type taskPaneClassType = null;
  internal ADXBeforeTaskPaneInstanceCreateEventArgs(ADXPowerPointTaskPanesCollectionItem item)
  {
   this.item = item;
  }
  /// <summary>
  /// Dispose drops only the item reference; Cancel and the chosen type stay readable.
  /// </summary>
  void IDisposable.Dispose()
  {
   item = null;
  }
  public bool Cancel
  {
   get
   {
    return cancel;
   }
   set
   {
    cancel = value;
   }
  }
  public ADXPowerPointTaskPanesCollectionItem Item
  {
   get
   {
    return item;
   }
  }
  public Type TaskPaneClassType
  {
   get
   {
    return taskPaneClassType;
   }
   set
   {
    // IsSubclassOf is false for ADXPowerPointTaskPane itself, so only derived types pass. A null
    // value throws NullReferenceException before the check.
    if (value.IsSubclassOf(typeof(ADXPowerPointTaskPane)))
     taskPaneClassType = value;
    else
     throw new Exception(value.Name + " is not an ObroVik.PP.ADXPowerPointTaskPane");
   }
  }
 }
}
