using System;
using System.ComponentModel;
using System.Reflection;

namespace ObroVik.XL
{
 /// <summary>
 /// One Excel task pane of a manager: the pane's class (TaskPaneClassName, a type of the add-in's
 /// assembly) and how it is shown. Once the manager is connected to the host the item creates its
 /// pane, which TaskPaneInstance returns (null for a class that cannot be found or created).
 /// </summary>
 public class ADXExcelTaskPanesCollectionItem : Component
 {
  private ADXExcelTaskPanesManager _manager = null;
  private ADXExcelTaskPane _instance = null;
  private bool _creationFailed = false;
  private string _taskPaneClassName = string.Empty;
  private bool _enabled = true;
  private bool _isHiddenStateAllowed = true;
  private bool _isMinimizedStateAllowed = true;
  private bool _useOfficeThemeForBackground = false;
  private ADXExcelTaskPanePosition _position = ADXExcelTaskPanePosition.Right;
  private ADXExcelSplitter _splitter = ADXExcelSplitter.Standard;
  private ADXRegionBorderStyle _regionBorder = ADXRegionBorderStyle.None;

  public ADXExcelTaskPanesCollectionItem()
  {
  }

  public ADXExcelTaskPanesCollectionItem(IContainer container)
  {
   if (container != null)
    container.Add(this);
  }

  public ADXExcelTaskPanesManager Manager
  {
   get
   {
    return _manager;
   }
  }

  internal void SetManager(ADXExcelTaskPanesManager manager)
  {
   _manager = manager;
  }

  /// <summary>The pane, created on first use once the manager is connected; null before or if its class is missing.</summary>
  public ADXExcelTaskPane TaskPaneInstance
  {
   get
   {
    if (_instance == null && _enabled && _manager != null && _manager.IsInitialized)
     CreateInstance();
    return _instance;
   }
  }

  /// <summary>The full name of the pane's class, e.g. "PelreZo.TaskPaneChartGeneral".</summary>
  public string TaskPaneClassName
  {
   get
   {
    return _taskPaneClassName;
   }
   set
   {
    if (_taskPaneClassName != value)
     _creationFailed = false;
    _taskPaneClassName = value ?? string.Empty;
   }
  }

  /// <summary>A disabled item shows no pane: disabling hides a shown one.</summary>
  public bool Enabled
  {
   get
   {
    return _enabled;
   }
   set
   {
    _enabled = value;
    if (!value && _instance != null && !_instance.IsDisposed && _instance.Visible)
     _instance.Hide();
   }
  }

  public bool IsHiddenStateAllowed
  {
   get
   {
    return _isHiddenStateAllowed;
   }
   set
   {
    _isHiddenStateAllowed = value;
   }
  }

  public bool IsMinimizedStateAllowed
  {
   get
   {
    return _isMinimizedStateAllowed;
   }
   set
   {
    _isMinimizedStateAllowed = value;
   }
  }

  public bool UseOfficeThemeForBackground
  {
   get
   {
    return _useOfficeThemeForBackground;
   }
   set
   {
    _useOfficeThemeForBackground = value;
   }
  }

  public ADXExcelTaskPanePosition Position
  {
   get
   {
    return _position;
   }
   set
   {
    _position = value;
   }
  }

  public ADXExcelSplitter Splitter
  {
   get
   {
    return _splitter;
   }
   set
   {
    _splitter = value;
   }
  }

  public ADXRegionBorderStyle RegionBorder
  {
   get
   {
    return _regionBorder;
   }
   set
   {
    _regionBorder = value;
   }
  }

  /// <summary>
  /// Creates the pane from TaskPaneClassName, looked up in the owner module's assembly and then in
  /// the loaded assemblies. A missing class or a failing constructor leaves the instance null and
  /// goes to the module's OnError once.
  /// </summary>
  internal void CreateInstance()
  {
   if (_instance != null || _creationFailed || string.IsNullOrEmpty(_taskPaneClassName))
    return;
   object owner = _manager == null ? null : _manager.Owner;
   try
   {
    Type paneType = FindPaneType(_taskPaneClassName, owner);
    if (paneType == null)
     throw new TypeLoadException("Task pane class " + _taskPaneClassName + " not found.");
    if (!typeof(ADXExcelTaskPane).IsAssignableFrom(paneType))
     throw new InvalidCastException(_taskPaneClassName + " is not an ADXExcelTaskPane.");
    ADXExcelTaskPane pane = (ADXExcelTaskPane)Activator.CreateInstance(paneType, true);
    pane.Attach(this, owner);
    if (_regionBorder == ADXRegionBorderStyle.None)
     pane.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
    _instance = pane;
   }
   catch (Exception ex)
   {
    _creationFailed = true;
    ObroVik.MSO.ADXAddinModule module = owner as ObroVik.MSO.ADXAddinModule;
    Exception error = ex is TargetInvocationException && ex.InnerException != null ? ex.InnerException : ex;
    if (module != null)
     module.ReportError(error);
    else
     System.Diagnostics.Trace.WriteLine(error.ToString());
   }
  }

  private static Type FindPaneType(string className, object owner)
  {
   if (owner != null)
   {
    Type type = owner.GetType().Assembly.GetType(className, false);
    if (type != null)
     return type;
   }
   foreach (Assembly assembly in AppDomain.CurrentDomain.GetAssemblies())
   {
    Type type = assembly.GetType(className, false);
    if (type != null)
     return type;
   }
   return null;
  }

  /// <summary>Closes the pane (at the host's shutdown).</summary>
  internal void DestroyInstance()
  {
   if (_instance == null)
    return;
   ADXExcelTaskPane pane = _instance;
   _instance = null;
   if (!pane.IsDisposed)
   {
    if (pane.Visible)
     pane.Hide();
    pane.Dispose();
   }
  }

  protected override void Dispose(bool disposing)
  {
   if (disposing)
    DestroyInstance();
   base.Dispose(disposing);
  }
 }
}
