using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;

namespace ObroVik.MSO
{
 /// <summary>
 /// What every ribbon and context-menu control has: the Id a host passes back on a click, its
 /// caption, state and the ribbons it appears on. Created with the module's container, which then
 /// holds it.
 /// </summary>
 public abstract class ADXRibbonControl : Component
 {
  private string _id = string.Empty;
  private string _caption = string.Empty;
  private bool _enabled = true;
  private bool _visible = true;
  private ADXRibbons _ribbons = 0;
  private Color _imageTransparentColor = Color.Empty;

  protected ADXRibbonControl()
  {
  }

  protected ADXRibbonControl(IContainer container)
  {
   if (container != null)
    container.Add(this);
  }

  public string Id
  {
   get
   {
    return _id;
   }
   set
   {
    _id = value ?? string.Empty;
   }
  }

  public string Caption
  {
   get
   {
    return _caption;
   }
   set
   {
    _caption = value ?? string.Empty;
   }
  }

  public bool Enabled
  {
   get
   {
    return _enabled;
   }
   set
   {
    _enabled = value;
   }
  }

  public bool Visible
  {
   get
   {
    return _visible;
   }
   set
   {
    _visible = value;
   }
  }

  public ADXRibbons Ribbons
  {
   get
   {
    return _ribbons;
   }
   set
   {
    _ribbons = value;
   }
  }

  public Color ImageTransparentColor
  {
   get
   {
    return _imageTransparentColor;
   }
   set
   {
    _imageTransparentColor = value;
   }
  }

  public override string ToString()
  {
   return GetType().Name + " " + _id + " \"" + _caption + "\"";
  }
 }

 /// <summary>A ribbon control that nests others (tab, group, menu, drop-down, context menu).</summary>
 public abstract class ADXRibbonContainerControl : ADXRibbonControl
 {
  private readonly ADXRibbonControlCollection _controls;

  protected ADXRibbonContainerControl()
  {
   _controls = new ADXRibbonControlCollection(this);
  }

  protected ADXRibbonContainerControl(IContainer container)
   : base(container)
  {
   _controls = new ADXRibbonControlCollection(this);
  }

  /// <summary>The nested controls, in the order the host shows them.</summary>
  public ADXRibbonControlCollection Controls
  {
   get
   {
    return _controls;
   }
  }
 }

 /// <summary>The controls a ribbon container nests; accepts any ribbon control.</summary>
 public class ADXRibbonControlCollection : IEnumerable<ADXRibbonControl>
 {
  private readonly List<ADXRibbonControl> _items = new List<ADXRibbonControl>();
  private readonly ADXRibbonContainerControl _owner;

  internal ADXRibbonControlCollection(ADXRibbonContainerControl owner)
  {
   _owner = owner;
  }

  public ADXRibbonContainerControl Owner
  {
   get
   {
    return _owner;
   }
  }

  public int Count
  {
   get
   {
    return _items.Count;
   }
  }

  public ADXRibbonControl this[int index]
  {
   get
   {
    return _items[index];
   }
  }

  public int Add(ADXRibbonControl control)
  {
   if (control == null)
    throw new ArgumentNullException("control");
   if (control == _owner)
    throw new ArgumentException("A control cannot contain itself.", "control");
   _items.Add(control);
   return _items.Count - 1;
  }

  public bool Contains(ADXRibbonControl control)
  {
   return _items.Contains(control);
  }

  public IEnumerator<ADXRibbonControl> GetEnumerator()
  {
   return _items.GetEnumerator();
  }

  IEnumerator IEnumerable.GetEnumerator()
  {
   return _items.GetEnumerator();
  }
 }

 public delegate void ADXRibbonOnAction_EventHandler(object sender, IRibbonControl control, bool pressed);
 public delegate void ADXRibbonOnChange_EventHandler(object sender, IRibbonControl control, string text);
 public delegate void ADXRibbonCreateMenu_EventHandler(object sender, ADXRibbonCreateMenuEventArgs e);

 /// <summary>Passed to a dynamic menu's OnCreate before the host shows the menu.</summary>
 public class ADXRibbonCreateMenuEventArgs : System.EventArgs
 {
  private readonly ADXRibbonMenu _menu;

  public ADXRibbonCreateMenuEventArgs(ADXRibbonMenu menu)
  {
   _menu = menu;
  }

  public ADXRibbonMenu Menu
  {
   get
   {
    return _menu;
   }
  }
 }
}
