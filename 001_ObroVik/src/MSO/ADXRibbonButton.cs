/*
 * Holds a ribbon button's display settings (tips, image and size) on top of the shared control
 * state, and passes a click to OnClick subscribers through the internal RaiseOnClick.
 */
using System.ComponentModel;
using System.Drawing;

namespace ObroVik.MSO
{
 /// <summary>A ribbon or menu button; a click on its Id raises OnClick.</summary>
 public class ADXRibbonButton : ADXRibbonControl
 {
  private string _screenTip = string.Empty;
  private string _superTip = string.Empty;
  private Image _glyph = null;
  private ADXRibbonXControlSize _size = ADXRibbonXControlSize.Regular;

  public event ADXRibbonOnAction_EventHandler OnClick;

  public ADXRibbonButton()
  {
  }

  public ADXRibbonButton(IContainer container)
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
    // A null value is stored as empty, so ScreenTip and SuperTip never return null; Glyph, unlike
    // them, may stay null.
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

  internal void RaiseOnClick(IRibbonControl control, bool pressed)
  {
   // The delegate is copied first so the null check and the call use the same invocation list,
   // even if a handler unsubscribes in between.
   ADXRibbonOnAction_EventHandler handler = OnClick;
   if (handler != null)
    handler(this, control, pressed);
  }
 }
}
