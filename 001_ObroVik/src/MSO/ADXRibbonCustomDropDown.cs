using System.ComponentModel;
using System.Drawing;

namespace ObroVik.MSO
{
 /// <summary>A drop-down ribbon control whose Controls are its items (the base of the gallery).</summary>
 public class ADXRibbonCustomDropDown : ADXRibbonContainerControl
 {
  private Image _glyph = null;

  public ADXRibbonCustomDropDown()
  {
  }

  public ADXRibbonCustomDropDown(IContainer container)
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
 }

 /// <summary>A ribbon gallery; its Controls are the buttons it shows, each raising its own OnClick.</summary>
 public class ADXRibbonGallery : ADXRibbonCustomDropDown
 {
  public ADXRibbonGallery()
  {
  }

  public ADXRibbonGallery(IContainer container)
   : base(container)
  {
  }
 }
}
