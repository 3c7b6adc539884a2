using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace ObroVik.XL
{
 /// <summary>
 /// Manages the add-in's Excel task panes. SetOwner ties it to the add-in module: when the module is
 /// connected to Excel (after its AddinInitialize) the manager raises ADXInitialize and its enabled
 /// items create their panes; after AddinBeginShutdown the panes are closed.
 /// </summary>
 public class ADXExcelTaskPanesManager : Component
 {
  private readonly ADXExcelTaskPanesCollection _items;
  private ObroVik.MSO.ADXAddinModule _owner = null;
  private bool _initialized = false;

  /// <summary>
  /// The host's control that shown panes dock into (TopLevel off, docked on their Position side);
  /// null: a pane shows as a window of its own.
  /// </summary>
  public static Control DockHost;

  public event EventHandler<ADXInitializeEventArgs> ADXInitialize;

  public ADXExcelTaskPanesManager()
  {
   _items = new ADXExcelTaskPanesCollection(this);
  }

  public ADXExcelTaskPanesManager(IContainer container)
   : this()
  {
   if (container != null)
    container.Add(this);
  }

  public ADXExcelTaskPanesCollection Items
  {
   get
   {
    return _items;
   }
  }

  public object Owner
  {
   get
   {
    return _owner;
   }
  }

  /// <summary>
  /// Whether panes show while Excel runs under automation (started by a program, no user). Not public:
  /// an add-in sets it by reflection at ADXInitialize. Here no host runs under automation, so it is kept only.
  /// </summary>
  private bool ShowInAutomation { get; set; }

  /// <summary>True once the owner module has been connected to Excel.</summary>
  public bool IsInitialized
  {
   get
   {
    return _initialized;
   }
  }

  /// <summary>Ties the manager to its add-in module (an ObroVik.MSO.ADXAddinModule).</summary>
  public void SetOwner(object addinModule)
  {
   ObroVik.MSO.ADXAddinModule module = addinModule as ObroVik.MSO.ADXAddinModule;
   if (module == null)
    throw new ArgumentException("The owner must be an ADXAddinModule.", "addinModule");
   if (_owner == module)
    return;
   if (_owner != null)
   {
    _owner.ComponentsInitialize -= Owner_AddinInitialize;
    _owner.ComponentsShutdown -= Owner_AddinBeginShutdown;
   }
   _owner = module;
   _owner.ComponentsInitialize += Owner_AddinInitialize;
   _owner.ComponentsShutdown += Owner_AddinBeginShutdown;
  }

  private void Owner_AddinInitialize(object sender, EventArgs e)
  {
   if (_owner.HostType != ObroVik.MSO.ADXOfficeHostApp.ohaExcel)
    return;
   _initialized = true;
   EventHandler<ADXInitializeEventArgs> handler = ADXInitialize;
   if (handler != null)
    _owner.Raise(delegate { handler(this, new ADXInitializeEventArgs(_owner.HostApplication)); });
   foreach (ADXExcelTaskPanesCollectionItem item in _items)
   {
    if (item.Enabled)
     item.CreateInstance();
   }
  }

  private void Owner_AddinBeginShutdown(object sender, EventArgs e)
  {
   foreach (ADXExcelTaskPanesCollectionItem item in _items)
    _owner.Raise(item.DestroyInstance);
   _initialized = false;
  }

  /// <summary>The item whose TaskPaneClassName is this name; null if none.</summary>
  public ADXExcelTaskPanesCollectionItem FindItem(string taskPaneClassName)
  {
   foreach (ADXExcelTaskPanesCollectionItem item in _items)
   {
    if (string.Equals(item.TaskPaneClassName, taskPaneClassName, StringComparison.Ordinal))
     return item;
   }
   return null;
  }

  protected override void Dispose(bool disposing)
  {
   if (disposing && _owner != null)
   {
    _owner.ComponentsInitialize -= Owner_AddinInitialize;
    _owner.ComponentsShutdown -= Owner_AddinBeginShutdown;
    _owner = null;
   }
   base.Dispose(disposing);
  }
 }

 /// <summary>The items of an ADXExcelTaskPanesManager.</summary>
 public class ADXExcelTaskPanesCollection : IEnumerable<ADXExcelTaskPanesCollectionItem>
 {
  private readonly List<ADXExcelTaskPanesCollectionItem> _items = new List<ADXExcelTaskPanesCollectionItem>();
  private readonly ADXExcelTaskPanesManager _manager;

  internal ADXExcelTaskPanesCollection(ADXExcelTaskPanesManager manager)
  {
   _manager = manager;
  }

  public int Count
  {
   get
   {
    return _items.Count;
   }
  }

  public ADXExcelTaskPanesCollectionItem this[int index]
  {
   get
   {
    return _items[index];
   }
  }

  public int Add(ADXExcelTaskPanesCollectionItem item)
  {
   if (item == null)
    throw new ArgumentNullException("item");
   item.SetManager(_manager);
   _items.Add(item);
   return _items.Count - 1;
  }

  public IEnumerator<ADXExcelTaskPanesCollectionItem> GetEnumerator()
  {
   return _items.GetEnumerator();
  }

  IEnumerator IEnumerable.GetEnumerator()
  {
   return _items.GetEnumerator();
  }
 }
}
