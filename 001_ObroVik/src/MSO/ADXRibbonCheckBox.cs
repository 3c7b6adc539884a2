/*
 * Holds a ribbon check box's tips and Pressed state on top of the shared control state;
 * RaiseOnClick, internal to the assembly, hands the pressed flag to OnClick subscribers.
 */
using System.ComponentModel;

namespace ObroVik.MSO
{
 /// <summary>A ribbon check box; a click sets Pressed and raises OnClick with the new state.</summary>
 public class ADXRibbonCheckBox : ADXRibbonControl
 {
  private string _screenTip = string.Empty;
  private string _superTip = string.Empty;
  private bool _pressed = false;

  public event ADXRibbonOnAction_EventHandler OnClick;

  public ADXRibbonCheckBox()
  {
  }

  public ADXRibbonCheckBox(IContainer container)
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

  public bool Pressed
  {
   get
   {
    return _pressed;
   }
   set
   {
    _pressed = value;
   }
  }

  /// <summary>
  /// The pressed argument goes to handlers as given; this method does not write it into Pressed.
  /// </summary>
  internal void RaiseOnClick(IRibbonControl control, bool pressed)
  {
   ADXRibbonOnAction_EventHandler handler = OnClick;
   if (handler != null)
    handler(this, control, pressed);
  }
 }
}
