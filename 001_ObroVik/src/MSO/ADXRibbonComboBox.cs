/*
 * Builds the ribbon combo box in two layers: ADXRibbonCustomComboBox keeps the edited Text and an
 * owned ADXRibbonItemCollection, and ADXRibbonComboBox adds tips, ShowCaption and an OnChange
 * event to which the internal RaiseOnChange passes the new text. ADXRibbonItem is one list entry
 * with its own Id and Caption, and the collection keeps entries in the order Add receives them.
 */
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;

namespace ObroVik.MSO
{
 /// <summary>A combo-box ribbon control: an editable Text and a list of Items.</summary>
 public class ADXRibbonCustomComboBox : ADXRibbonControl
 {
  private string _text = string.Empty;
  /// <summary>
  /// Readonly and created here, so Items is never null and a combo box keeps the same list for its
  /// lifetime; callers fill it through Add rather than replace it.
  /// </summary>
  private readonly ADXRibbonItemCollection _items = new ADXRibbonItemCollection();

  public ADXRibbonCustomComboBox()
  {
  }

  public ADXRibbonCustomComboBox(IContainer container)
   : base(container)
  {
  }

  public string Text
  {
   get
   {
    return _text;
   }
   set
   {
    _text = value ?? string.Empty;
   }
  }

  public ADXRibbonItemCollection Items
  {
   get
   {
    return _items;
   }
  }
 }

 /// <summary>A ribbon combo box; a change of its text by the user raises OnChange.</summary>
 public class ADXRibbonComboBox : ADXRibbonCustomComboBox
 {
  private string _screenTip = string.Empty;
  private string _superTip = string.Empty;
  private bool _showCaption = true;

  public event ADXRibbonOnChange_EventHandler OnChange;

  public ADXRibbonComboBox()
  {
  }

  public ADXRibbonComboBox(IContainer container)
   : base(container)
  {
  }

  public string ScreenTip
  {
   get
   {
    return _screenTip;
   }
   set
   {
    _screenTip = value ?? string.Empty;
   }
  }

  public string SuperTip
  {
   get
   {
    return _superTip;
   }
   set
   {
    _superTip = value ?? string.Empty;
   }
  }

  public bool ShowCaption
  {
   get
   {
    return _showCaption;
   }
   set
   {
    _showCaption = value;
   }
  }

  internal void RaiseOnChange(IRibbonControl control, string text)
  {
   // Copied to a local so that a handler removed between the check and the call cannot leave a
   // null delegate to invoke.
   ADXRibbonOnChange_EventHandler handler = OnChange;
   if (handler != null)
    handler(this, control, text);
  }
 }

 /// <summary>An item of a combo box list.</summary>
 public class ADXRibbonItem : Component
 {
  private string _id = string.Empty;
  private string _caption = string.Empty;
  private System.Drawing.Color _imageTransparentColor = System.Drawing.Color.Empty;

  public ADXRibbonItem()
  {
  }

  public ADXRibbonItem(IContainer container)
  {
   // With a null container the item is still usable but is held by no container.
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

  public System.Drawing.Color ImageTransparentColor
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
 }

 /// <summary>The items of a combo box, in list order.</summary>
 public class ADXRibbonItemCollection : IEnumerable<ADXRibbonItem>
 {
  private readonly List<ADXRibbonItem> _items = new List<ADXRibbonItem>();

  public int Count
  {
   get
   {
    return _items.Count;
   }
  }

  public ADXRibbonItem this[int index]
  {
   get
   {
    return _items[index];
   }
  }

  public int Add(ADXRibbonItem item)
  {
   // Null is refused here so enumeration never yields null; duplicates are not checked, so the
   // same item can appear twice.
   if (item == null)
    throw new System.ArgumentNullException("item");
   _items.Add(item);
   // Returns the new item's index: the first Add on an empty collection returns 0, the third
   // returns 2.
   return _items.Count - 1;
  }

  public IEnumerator<ADXRibbonItem> GetEnumerator()
  {
   return _items.GetEnumerator();
  }

  IEnumerator IEnumerable.GetEnumerator()
  {
   return _items.GetEnumerator();
  }
 }
}
