using System.ComponentModel;
using System.Drawing;

namespace ObroVik.MSO
{
 /// <summary>
 /// A ribbon or context menu; its Controls are buttons, galleries, menus and menu separators. A
 /// Dynamic menu raises OnCreate each time before the host shows it (RaiseOnCreate).
 /// </summary>
 public class ADXRibbonMenu : ADXRibbonContainerControl
 {
  private Image _glyph = null;
  private bool _dynamic = false;
  private ADXRibbonXControlSize _size = ADXRibbonXControlSize.Regular;
  private ADXRibbonXItemSize _itemSize = ADXRibbonXItemSize.Normal;

  public event ADXRibbonCreateMenu_EventHandler OnCreate;

  public ADXRibbonMenu()
  {
  }

  public ADXRibbonMenu(IContainer container)
   : base(container)
  {
  }

  public Image Glyph
  {
   get
   {
    return _glyph;
   }
   set
   {
    _glyph = value;
   }
  }

  public bool Dynamic
  {
   get
   {
    return _dynamic;
   }
   set
   {
    _dynamic = value;
   }
  }

  public ADXRibbonXControlSize Size
  {
   get
   {
    return _size;
   }
   set
   {
    _size = value;
   }
  }

  public ADXRibbonXItemSize ItemSize
  {
   get
   {
    return _itemSize;
   }
   set
   {
    _itemSize = value;
   }
  }

  /// <summary>
  /// Called by the host before it shows the menu: a Dynamic menu raises OnCreate so the add-in can
  /// set its items' state. A handler's exception goes to the module's OnError.
  /// </summary>
  public void RaiseOnCreate()
  {
   if (!_dynamic)
    return;
   ADXRibbonCreateMenu_EventHandler handler = OnCreate;
   if (handler == null)
    return;
   ADXAddinModule.RaiseInCurrent(delegate { handler(this, new ADXRibbonCreateMenuEventArgs(this)); });
  }
 }
}
