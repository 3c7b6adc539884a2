using System;
using System.Collections.Specialized;
using System.ComponentModel;

namespace ObroVik.MSO
{
 /// <summary>
 /// Controls added to the host's context menus named in ContextMenuNames. Before the host shows
 /// one of those menus it calls RaiseOnShow, which raises OnCreate of the dynamic menus directly in
 /// it (a nested dynamic menu raises its own when the host opens it) so the add-in can set their items' state.
 /// </summary>
 public class ADXRibbonContextMenu : ADXRibbonContainerControl
 {
  private readonly StringCollection _contextMenuNames = new StringCollection();

  public ADXRibbonContextMenu()
  {
  }

  public ADXRibbonContextMenu(IContainer container)
   : base(container)
  {
  }

  /// <summary>The host context menus (e.g. "ExcelWorkbook.ContextMenuCell") the controls go into.</summary>
  public StringCollection ContextMenuNames
  {
   get
   {
    return _contextMenuNames;
   }
  }

  /// <summary>True if the controls belong to the host context menu with this name.</summary>
  public bool AppliesTo(string contextMenuName)
  {
   foreach (string name in _contextMenuNames)
   {
    if (string.Equals(name, contextMenuName, StringComparison.OrdinalIgnoreCase))
     return true;
   }
   return false;
  }

  /// <summary>Called by the host before it shows the context menu.</summary>
  public void RaiseOnShow()
  {
   foreach (ADXRibbonControl control in Controls)
   {
    ADXRibbonMenu menu = control as ADXRibbonMenu;
    if (menu != null && menu.Visible)
     menu.RaiseOnCreate();
   }
  }
 }
}
