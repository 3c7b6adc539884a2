using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;

namespace ObroVik.MSO
{
 /// <summary>
 /// The add-in module: a Component that holds the add-in's ribbon controls, keyboard shortcuts,
 /// application-event and task-pane components, and the entry a host calls. A host connects it
 /// (ConnectToHost), tells it the ribbon is built (RibbonBeforeCreate, RibbonLoaded), that start-up
 /// is complete (StartupComplete) and that it shuts down (BeginShutdown), and passes clicks, changes
 /// and keys to it (ClickControl, ChangeControl, ProcessShortcut, ProcessKey). An exception thrown
 /// by a handler during a host call raises OnError and is not passed back to the host.
 /// </summary>
 public class ADXAddinModule : Component
 {
  private static ADXAddinModule _currentInstance = null;
  private object _hostApplication = null;
  private ADXOfficeHostApp _hostType = 0;
  private ADXOfficeHostApp _supportedApps = ADXOfficeHostApp.ohaExcel;
  private string _addinName = string.Empty;
  private bool _handleShortcuts = false;
  private IRibbonUI _ribbon = null;

  public event EventHandler AddinInitialize;
  public event EventHandler AddinStartupComplete;
  public event EventHandler AddinBeginShutdown;
  public event ADXError_EventHandler OnError;
  public event ADXRibbonBeforeCreate_EventHandler OnRibbonBeforeCreate;
  public event ADXRibbonLoaded_EventHandler OnRibbonLoaded;

  // Raised after AddinInitialize / AddinBeginShutdown so the module's components (the Excel task
  // panes manager) start after, and stop after, the add-in's own handlers.
  internal event EventHandler ComponentsInitialize;
  internal event EventHandler ComponentsShutdown;

  public ADXAddinModule()
  {
   _currentInstance = this;
  }

  /// <summary>The module the host has loaded (the last one connected or created).</summary>
  public static ADXAddinModule CurrentInstance
  {
   get
   {
    return _currentInstance;
   }
  }

  /// <summary>The host's application object, as passed to ConnectToHost.</summary>
  public object HostApplication
  {
   get
   {
    return _hostApplication;
   }
  }

  /// <summary>Which host the module is connected to (0 before ConnectToHost).</summary>
  public ADXOfficeHostApp HostType
  {
   get
   {
    return _hostType;
   }
  }

  /// <summary>The ribbon the host reported loaded; null before RibbonLoaded.</summary>
  public IRibbonUI Ribbon
  {
   get
   {
    return _ribbon;
   }
  }

  public string AddinName
  {
   get
   {
    return _addinName;
   }
   set
   {
    _addinName = value;
   }
  }

  public bool HandleShortcuts
  {
   get
   {
    return _handleShortcuts;
   }
   set
   {
    _handleShortcuts = value;
   }
  }

  public ADXOfficeHostApp SupportedApps
  {
   get
   {
    return _supportedApps;
   }
   set
   {
    _supportedApps = value;
   }
  }

  /// <summary>The container that holds the module's components; derived modules return their own.</summary>
  public virtual IContainer GetContainer()
  {
   return this.Container;
  }

  /// <summary>
  /// Removes the module's commands from the host: the ribbon controls are disabled and hidden, the
  /// shortcuts stop acting, and the ribbon is asked to redraw.
  /// </summary>
  public virtual void UninstallControls()
  {
   foreach (object component in GetComponents())
   {
    ADXRibbonControl control = component as ADXRibbonControl;
    if (control != null)
    {
     control.Visible = false;
     control.Enabled = false;
    }
    ADXKeyboardShortcut shortcut = component as ADXKeyboardShortcut;
    if (shortcut != null)
     shortcut.Enabled = false;
   }
   if (_ribbon != null)
    _ribbon.Invalidate();
  }

  /// <summary>
  /// Office registers an add-in in the registry; here there is no COM registration, so this only
  /// checks that the type is an add-in module.
  /// </summary>
  public static void ADXRegister(Type t)
  {
   CheckModuleType(t);
  }

  public static void ADXUnregister(Type t)
  {
   CheckModuleType(t);
  }

  private static void CheckModuleType(Type t)
  {
   if (t == null)
    throw new ArgumentNullException("t");
   if (!typeof(ADXAddinModule).IsAssignableFrom(t))
    throw new ArgumentException(t.FullName + " is not an ADXAddinModule.", "t");
  }

  #region host entry

  /// <summary>
  /// Connects the module to a host: sets HostApplication, HostType and CurrentInstance and raises
  /// AddinInitialize; then the task-pane managers set up with SetOwner initialise.
  /// </summary>
  public void ConnectToHost(object hostApplication, ADXOfficeHostApp hostType)
  {
   _hostApplication = hostApplication;
   _hostType = hostType;
   _currentInstance = this;
   Raise(delegate
   {
    if (AddinInitialize != null)
     AddinInitialize(this, EventArgs.Empty);
   });
   if (ComponentsInitialize != null)
    ComponentsInitialize(this, EventArgs.Empty);
  }

  /// <summary>The host is about to build the ribbon with the given id (e.g. "Microsoft.Excel.Workbook").</summary>
  public void RibbonBeforeCreate(string ribbonId)
  {
   Raise(delegate
   {
    if (OnRibbonBeforeCreate != null)
     OnRibbonBeforeCreate(this, ribbonId);
   });
  }

  /// <summary>The host has loaded the ribbon; the host's ribbon object is passed if it has one.</summary>
  public void RibbonLoaded()
  {
   RibbonLoaded(null);
  }

  public void RibbonLoaded(IRibbonUI ribbon)
  {
   _ribbon = ribbon ?? new RibbonUI();
   Raise(delegate
   {
    if (OnRibbonLoaded != null)
     OnRibbonLoaded(this, _ribbon);
   });
  }

  public void StartupComplete()
  {
   Raise(delegate
   {
    if (AddinStartupComplete != null)
     AddinStartupComplete(this, EventArgs.Empty);
   });
  }

  public void BeginShutdown()
  {
   Raise(delegate
   {
    if (AddinBeginShutdown != null)
     AddinBeginShutdown(this, EventArgs.Empty);
   });
   if (ComponentsShutdown != null)
    ComponentsShutdown(this, EventArgs.Empty);
  }

  /// <summary>
  /// Raises OnClick of the enabled ribbon or context-menu control with this Id (a button, or a
  /// check box whose Pressed becomes <paramref name="pressed"/>). Returns false if there is none.
  /// </summary>
  public bool ClickControl(string id, bool pressed = false)
  {
   ADXRibbonControl control = FindControl(id);
   if (control == null || !IsEnabled(control))
    return false;
   IRibbonControl ribbonControl = new RibbonControl(control.Id, _hostApplication);
   ADXRibbonButton button = control as ADXRibbonButton;
   if (button != null)
   {
    Raise(delegate { button.RaiseOnClick(ribbonControl, pressed); });
    return true;
   }
   ADXRibbonCheckBox checkBox = control as ADXRibbonCheckBox;
   if (checkBox != null)
   {
    checkBox.Pressed = pressed;
    Raise(delegate { checkBox.RaiseOnClick(ribbonControl, pressed); });
    return true;
   }
   return false;
  }

  /// <summary>Sets the text of the combo box with this Id and raises its OnChange.</summary>
  public bool ChangeControl(string id, string text)
  {
   ADXRibbonComboBox comboBox = FindControl(id) as ADXRibbonComboBox;
   if (comboBox == null || !IsEnabled(comboBox))
    return false;
   comboBox.Text = text;
   IRibbonControl ribbonControl = new RibbonControl(comboBox.Id, _hostApplication);
   Raise(delegate { comboBox.RaiseOnChange(ribbonControl, text); });
   return true;
  }

  /// <summary>
  /// Raises Action of the enabled keyboard shortcut for the connected host whose ShortcutText names
  /// the same keys as <paramref name="shortcutText"/> (e.g. "CTRL+SHIFT+A"). Only when HandleShortcuts.
  /// </summary>
  public bool ProcessShortcut(string shortcutText)
  {
   Keys keyData;
   if (!ADXKeyboardShortcut.TryParseShortcut(shortcutText, out keyData))
    return false;
   return ProcessKey(keyData);
  }

  /// <summary>As ProcessShortcut, for a key with its modifiers (e.g. Keys.Control | Keys.Shift | Keys.A).</summary>
  public bool ProcessKey(Keys keyData)
  {
   if (!_handleShortcuts || keyData == Keys.None)
    return false;
   foreach (object component in GetComponents())
   {
    ADXKeyboardShortcut shortcut = component as ADXKeyboardShortcut;
    if (shortcut == null || !shortcut.Enabled)
     continue;
    if (_hostType != 0 && (shortcut.SupportedApps & _hostType) == 0)
     continue;
    if (shortcut.KeyData != keyData)
     continue;
    Raise(delegate { shortcut.RaiseAction(); });
    return true;
   }
   return false;
  }

  #endregion

  /// <summary>The module's components, as the container holds them.</summary>
  public IEnumerable<IComponent> GetComponents()
  {
   IContainer container = GetContainer();
   List<IComponent> list = new List<IComponent>();
   if (container != null)
   {
    foreach (IComponent component in container.Components)
     list.Add(component);
   }
   return list;
  }

  /// <summary>Finds a ribbon or context-menu control by Id among the components and the controls they nest.</summary>
  public ADXRibbonControl FindControl(string id)
  {
   if (string.IsNullOrEmpty(id))
    return null;
   foreach (IComponent component in GetComponents())
   {
    ADXRibbonControl found = FindControl(component as ADXRibbonControl, id);
    if (found != null)
     return found;
   }
   return null;
  }

  /// <summary>
  /// True if the control and every group, menu, gallery or context menu it sits in are enabled:
  /// a host cannot reach a control inside a disabled one.
  /// </summary>
  public bool IsEnabled(ADXRibbonControl control)
  {
   return IsEnabled(control, GetComponents(), 0);
  }

  private static bool IsEnabled(ADXRibbonControl control, IEnumerable<IComponent> components, int depth)
  {
   if (control == null || !control.Enabled)
    return false;
   if (depth > 32)
    return true;
   foreach (IComponent component in components)
   {
    ADXRibbonContainerControl parent = component as ADXRibbonContainerControl;
    if (parent != null && parent.Controls.Contains(control) && !IsEnabled(parent, components, depth + 1))
     return false;
   }
   return true;
  }

  private static ADXRibbonControl FindControl(ADXRibbonControl control, string id)
  {
   if (control == null)
    return null;
   if (string.Equals(control.Id, id, StringComparison.Ordinal))
    return control;
   ADXRibbonContainerControl parent = control as ADXRibbonContainerControl;
   if (parent != null)
   {
    foreach (ADXRibbonControl child in parent.Controls)
    {
     ADXRibbonControl found = FindControl(child, id);
     if (found != null)
      return found;
    }
   }
   return null;
  }

  /// <summary>Runs a handler call; an exception goes to OnError and stops there.</summary>
  internal void Raise(Action action)
  {
   try
   {
    action();
   }
   catch (Exception ex)
   {
    ReportError(ex);
   }
  }

  /// <summary>Runs a handler call for the current module (OnError on failure); rethrows if there is none.</summary>
  internal static void RaiseInCurrent(Action action)
  {
   ADXAddinModule module = _currentInstance;
   if (module != null)
    module.Raise(action);
   else
    action();
  }

  internal void ReportError(Exception ex)
  {
   ADXError_EventHandler handler = OnError;
   if (handler == null)
   {
    System.Diagnostics.Trace.WriteLine(ex.ToString());
    return;
   }
   try
   {
    handler(new ADXErrorEventArgs(ex));
   }
   catch (Exception inner)
   {
    System.Diagnostics.Trace.WriteLine(inner.ToString());
   }
  }

  /// <summary>The ribbon object handed to OnRibbonLoaded when the host passes none; nothing to redraw.</summary>
  private class RibbonUI : IRibbonUI
  {
   public void Invalidate()
   {
   }
  }

  private class RibbonControl : IRibbonControl
  {
   public RibbonControl(string id, object context)
   {
    Id = id;
    Context = context;
   }
   public string Id { get; private set; }
   public object Context { get; private set; }
  }
 }
}
