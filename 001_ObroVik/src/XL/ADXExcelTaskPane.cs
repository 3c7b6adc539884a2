using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace ObroVik.XL
{
 /// <summary>
 /// An Excel task pane: a Form that its collection item creates for the host window. Show and Hide
 /// (or Visible) raise ADXBeforeTaskPaneShow, then ADXAfterTaskPaneShow, and ADXAfterTaskPaneHide.
 /// A before-show handler may set Visible to False to keep the pane hidden; while it runs, Visible
 /// reads the state the pane is about to take. When ADXExcelTaskPanesManager.DockHost is set the
 /// pane shows docked in it, else as a window of its own.
 /// </summary>
 public class ADXExcelTaskPane : Form
 {
  private object _addinModule = null;
  private ADXExcelTaskPanesCollectionItem _item = null;
  private bool _shown = false;
  private bool _inBeforeShow = false;
  private bool _pendingVisible = false;
  private Splitter _splitter = null;

  public event EventHandler<ADXBeforeTaskPaneShowEventArgs> ADXBeforeTaskPaneShow;
  public event EventHandler<ADXAfterTaskPaneShowEventArgs> ADXAfterTaskPaneShow;
  public event EventHandler<ADXAfterTaskPaneHideEventArgs> ADXAfterTaskPaneHide;

  public ADXExcelTaskPane()
  {
  }

  /// <summary>The add-in module that owns the pane's manager (typed Object: callers bind late).</summary>
  [Browsable(false)]
  public object AddinModule
  {
   get
   {
    return _addinModule;
   }
  }

  /// <summary>The collection item that created the pane; null for a pane made by hand.</summary>
  [Browsable(false)]
  public ADXExcelTaskPanesCollectionItem Item
  {
   get
   {
    return _item;
   }
  }

  internal void Attach(ADXExcelTaskPanesCollectionItem item, object addinModule)
  {
   _item = item;
   _addinModule = addinModule;
  }

  /// <summary>Whether the pane is shown; inside ADXBeforeTaskPaneShow, whether it is about to be.</summary>
  public new bool Visible
  {
   get
   {
    if (_inBeforeShow)
     return _pendingVisible;
    return _shown;
   }
   set
   {
    if (_inBeforeShow)
     _pendingVisible = value;
    else
     base.Visible = value;
   }
  }

  protected override void SetVisibleCore(bool value)
  {
   if (_inBeforeShow)
   {
    _pendingVisible = value;
    return;
   }
   if (value && !_shown)
   {
    _pendingVisible = true;
    _inBeforeShow = true;
    try
    {
     EventHandler<ADXBeforeTaskPaneShowEventArgs> before = ADXBeforeTaskPaneShow;
     if (before != null)
      before(this, new ADXBeforeTaskPaneShowEventArgs());
    }
    finally
    {
     _inBeforeShow = false;
    }
    if (!_pendingVisible)
     return;
    DockIntoHost();
    base.SetVisibleCore(true);
    _shown = true;
    EventHandler<ADXAfterTaskPaneShowEventArgs> after = ADXAfterTaskPaneShow;
    if (after != null)
     after(this, new ADXAfterTaskPaneShowEventArgs());
   }
   else if (!value && _shown)
   {
    base.SetVisibleCore(false);
    _shown = false;
    if (_splitter != null)
     _splitter.Visible = false;
    EventHandler<ADXAfterTaskPaneHideEventArgs> hidden = ADXAfterTaskPaneHide;
    if (hidden != null)
     hidden(this, new ADXAfterTaskPaneHideEventArgs());
   }
   else
   {
    base.SetVisibleCore(value);
   }
  }

  /// <summary>Puts the pane into DockHost, on the side its item's Position names, if a host gave one.</summary>
  private void DockIntoHost()
  {
   Control host = ADXExcelTaskPanesManager.DockHost;
   if (host == null || host.IsDisposed)
    return;
   DockStyle side = DockStyle.Right;
   ADXExcelSplitter splitter = ADXExcelSplitter.None;
   if (_item != null)
   {
    side = ToDockStyle(_item.Position);
    splitter = _item.Splitter;
   }
   if (Parent != host)
   {
    TopLevel = false;
    FormBorderStyle = FormBorderStyle.None;
    host.Controls.Add(this);
   }
   base.Dock = side;
   if (splitter == ADXExcelSplitter.Standard)
   {
    if (_splitter == null)
    {
     _splitter = new Splitter();
     host.Controls.Add(_splitter);
     // The splitter sits inside the pane in docking order so it resizes the pane.
     host.Controls.SetChildIndex(_splitter, host.Controls.GetChildIndex(this));
    }
    _splitter.Dock = side;
    _splitter.Visible = true;
   }
  }

  private static DockStyle ToDockStyle(ADXExcelTaskPanePosition position)
  {
   switch (position)
   {
    case ADXExcelTaskPanePosition.Left:
     return DockStyle.Left;
    case ADXExcelTaskPanePosition.Top:
     return DockStyle.Top;
    case ADXExcelTaskPanePosition.Bottom:
     return DockStyle.Bottom;
    default:
     return DockStyle.Right;
   }
  }

  protected override void Dispose(bool disposing)
  {
   if (disposing && _splitter != null)
   {
    _splitter.Dispose();
    _splitter = null;
   }
   base.Dispose(disposing);
  }
 }
}
