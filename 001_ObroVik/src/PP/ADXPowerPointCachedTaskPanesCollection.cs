using System;
using System.Collections;
using System.Collections.Generic;

namespace ObroVik.PP
{
 /// <summary>
 /// The panes an item has created, one per host window. Removing a pane deletes it (disposes the form).
 /// </summary>
 internal class ADXPowerPointCachedTaskPanesCollection : IEnumerable<ADXPowerPointTaskPane>, IDisposable
 {
  private List<ADXPowerPointTaskPane> instances = new List<ADXPowerPointTaskPane>();

  internal ADXPowerPointCachedTaskPanesCollection()
  {
  }

  /// <summary>
  /// The list itself, shared with the read-only ADXPowerPointTaskPaneInstancesCollection.
  /// </summary>
  internal List<ADXPowerPointTaskPane> Instances
  {
   get { return instances; }
  }

  internal int Count
  {
   get { return instances.Count; }
  }

  internal ADXPowerPointTaskPane this[int index]
  {
   get { return instances[index]; }
  }

  internal void Add(ADXPowerPointTaskPane taskPane)
  {
   instances.Add(taskPane);
   taskPane.SetCollection(this);
  }

  /// <summary>
  /// The pane leaves the list before it is disposed, so its Dispose (which may hide it and raise events) sees
  /// it gone.
  /// </summary>
  internal void RemoveAt(int index)
  {
   ADXPowerPointTaskPane taskPane = instances[index];
   instances.RemoveAt(index);
   if (taskPane != null && !taskPane.IsDisposed)
    taskPane.Dispose();
  }

  public IEnumerator<ADXPowerPointTaskPane> GetEnumerator()
  {
   return instances.GetEnumerator();
  }

  IEnumerator IEnumerable.GetEnumerator()
  {
   return GetEnumerator();
  }

  public void Dispose()
  {
   while (instances.Count > 0)
    RemoveAt(instances.Count - 1);
  }
 }

 /// <summary>
 /// The panes created for an item, one per host window in which the item has shown a pane.
 /// </summary>
 public class ADXPowerPointTaskPaneInstancesCollection : IEnumerable<ADXPowerPointTaskPane>, IDisposable
 {
  private List<ADXPowerPointTaskPane> instances;

  internal ADXPowerPointTaskPaneInstancesCollection(List<ADXPowerPointTaskPane> instances)
  {
   this.instances = instances;
  }

  public int Count
  {
   get { return instances == null ? 0 : instances.Count; }
  }

  public ADXPowerPointTaskPane this[int index]
  {
   get { return instances[index]; }
  }

  public IEnumerator<ADXPowerPointTaskPane> GetEnumerator()
  {
   return (instances ?? new List<ADXPowerPointTaskPane>()).GetEnumerator();
  }

  IEnumerator IEnumerable.GetEnumerator()
  {
   return GetEnumerator();
  }

  public void Dispose()
  {
   instances = null;
  }
 }
}
