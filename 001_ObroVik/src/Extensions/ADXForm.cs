using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.Win32;

namespace ObroVik.Extensions
{
 /// <summary>
 /// A form that the framework embeds in a region of the host window. Without Win32 the region is a control:
 /// when the host window (AppWindowProperty.WindowHandle) is a control of the host program, a shown pane is
 /// placed in it, docked to the side of its layout; otherwise the pane is shown as a window of its own.
 /// Visible reports the pane's region state, not the window's: while LockVisible is set (during the before-show
 /// event) it only records the wanted visibility, and Show/Hide do the showing.
 /// </summary>
 public class ADXForm : Form
 {
  internal const string SizeKeyValue = "Size";

  private static readonly List<ADXForm> forms = new List<ADXForm>();

  internal AppWindowProperty fAppWindowProperty = new AppWindowProperty();
  internal ADXContainerControl fContainerPane = null;
  internal Color oldBackColor = Color.Empty;

  private IntPtr hostHandle = IntPtr.Zero;
  private int hostVersion = 0;
  private int dpi = 96;
  private bool lockVisible = false;
  private bool lockedVisible = false;
  private bool shown = false;
  private AdxInternalRegionState regionState = AdxInternalRegionState.ssUnknown;

  public ADXForm()
  {
   lock (forms)
    forms.Add(this);
  }

  protected override void Dispose(bool disposing)
  {
   lock (forms)
    forms.Remove(this);
   base.Dispose(disposing);
  }

  /// <summary>
  /// The forms placed in the given host window, in every add-in of the process.
  /// </summary>
  internal static ADXForm[] FormsInWindow(IntPtr windowHandle)
  {
   lock (forms)
    return forms.FindAll(f => f.AppWindowHandle == windowHandle).ToArray();
  }

  #region Show, Hide, Visible

  public new virtual void Show()
  {
   ShowInternal();
  }

  public new virtual void Hide()
  {
   HideInternal();
  }

  public new bool Visible
  {
   get { return lockVisible ? lockedVisible : shown && !IsDisposed; }
   set
   {
    if (lockVisible)
     lockedVisible = value;
    else if (value)
     Show();
    else
     Hide();
   }
  }

  internal bool LockVisible
  {
   get { return lockVisible; }
   set
   {
    if (value && !lockVisible)
     lockedVisible = Visible;
    lockVisible = value;
   }
  }

  /// <summary>
  /// Places the form in the host window and shows it there, or shows it as a window when there is no host
  /// control to place it in.
  /// </summary>
  internal void ShowInternal()
  {
   if (IsDisposed) return;
   Control host = HostControl;
   if (host != null)
   {
    if (TopLevel)
    {
     TopLevel = false;
     FormBorderStyle = FormBorderStyle.None;
    }
    Dock = DockStyleOf((ADXWindowLayout)fAppWindowProperty.Layout);
    if (Parent != host)
     host.Controls.Add(this);
    base.Show();
    BringToFront();
   }
   else
   {
    if (!TopLevel)
    {
     if (Parent != null) Parent.Controls.Remove(this);
     Dock = DockStyle.None;
     TopLevel = true;
    }
    if (!string.IsNullOrEmpty(fAppWindowProperty.Caption))
     Text = fAppWindowProperty.Caption;
    base.Show();
   }
   shown = true;
   if (regionState == AdxInternalRegionState.ssUnknown || regionState == AdxInternalRegionState.ssHidden)
    regionState = GetDefaultRegionState() == AdxInternalRegionState.ssHidden ? AdxInternalRegionState.ssNormal : GetDefaultRegionState();
  }

  internal void HideInternal()
  {
   shown = false;
   if (!IsDisposed)
   {
    base.Hide();
    if (Parent != null) Parent.Controls.Remove(this);
   }
  }

  private Control HostControl
  {
   get
   {
    IntPtr window = fAppWindowProperty.WindowHandle;
    if (window == IntPtr.Zero || ParkingWindow.IsParkingHandle(window)) return null;
    Control host = Control.FromHandle(window);
    return host == null || host.IsDisposed ? null : host;
   }
  }

  private static DockStyle DockStyleOf(ADXWindowLayout layout)
  {
   switch (layout)
   {
    case ADXWindowLayout.Left:
    case ADXWindowLayout.DockLeft:
     return DockStyle.Left;
    case ADXWindowLayout.Top:
    case ADXWindowLayout.DockTop:
     return DockStyle.Top;
    case ADXWindowLayout.Bottom:
    case ADXWindowLayout.DockBottom:
     return DockStyle.Bottom;
    case ADXWindowLayout.Client:
     return DockStyle.Fill;
    default:
     return DockStyle.Right;
   }
  }

  /// <summary>
  /// Closing a pane shown as a window hides it instead: a pane lives as long as its item.
  /// </summary>
  protected override void OnFormClosing(FormClosingEventArgs e)
  {
   base.OnFormClosing(e);
   if (!e.Cancel && e.CloseReason == CloseReason.UserClosing)
   {
    e.Cancel = true;
    Hide();
   }
  }

  #endregion

  #region Host, region state, DPI

  internal IntPtr HostHandle
  {
   get { return hostHandle; }
  }

  internal void SetHostHandle(IntPtr hostHandle)
  {
   this.hostHandle = hostHandle;
  }

  internal void SetHostHandle(AppWindowProperty appWindowProperty)
  {
   this.hostHandle = appWindowProperty.HostHandle;
  }

  internal void InitProperties(AppWindowProperty appWindowProperty)
  {
   Utils.CopyAppWindowProperty(ref fAppWindowProperty, appWindowProperty);
  }

  /// <summary>
  /// The window the form sits in: its host control, or none.
  /// </summary>
  internal IntPtr AdxHandle
  {
   get { return Parent != null && Parent.IsHandleCreated ? Parent.Handle : IntPtr.Zero; }
  }

  internal IntPtr AppWindowHandle
  {
   get { return fAppWindowProperty.WindowHandle; }
  }

  internal AdxAppWindow AppWindow
  {
   get { return new AdxAppWindow(this); }
  }

  internal int HostVersion
  {
   get { return hostVersion; }
  }

  internal int DPI
  {
   get { return dpi; }
  }

  internal bool Injected
  {
   get { return shown && Parent != null; }
  }

  internal bool Active
  {
   get { return shown && (ContainsFocus || Form.ActiveForm == this); }
  }

  internal AdxInternalRegionState GetRegionState()
  {
   return shown ? regionState : AdxInternalRegionState.ssUnknown;
  }

  /// <summary>
  /// Not while an event that locks region states is raised, nor to a state the form does not allow. Hidden
  /// hides the pane; the other states only record it, as a region here has no minimized look.
  /// </summary>
  internal void SetRegionState(AdxInternalRegionState state)
  {
   if (ADXEventRaising.RegionStateLocked || state == AdxInternalRegionState.ssUnknown || !IsRegionStateAllowed(state))
    return;
   regionState = state;
   if (state == AdxInternalRegionState.ssHidden && shown)
    HideInternal();
  }

  /// <summary>
  /// Takes the host's version, builds the container of the region and, where the form wants it, takes the
  /// background color of the host's theme.
  /// </summary>
  internal void Initialize(int hostVersion)
  {
   this.hostVersion = hostVersion;
   oldBackColor = BackColor;
   CreateContainerPane();
   if (UseOfficeThemeBackColor())
    BackColor = GetBackColor();
  }

  /// <summary>
  /// A new DPI of the form's host window.
  /// </summary>
  internal void PerformDPI(IntPtr hwnd, int dpi)
  {
   if (hwnd != hostHandle || dpi == this.dpi) return;
   OnADXBeforeDPIChanged();
   this.dpi = dpi;
   OnADXDPIChanged(dpi, dpi / 96F);
  }

  #endregion

  #region Messages

  /// <summary>
  /// Queues the message to the form's message loop, where it raises OnADXPostMessageReceived.
  /// </summary>
  protected void ADXPostMessage(IntPtr wParam, IntPtr lParam)
  {
   if (IsHandleCreated)
    BeginInvoke((MethodInvoker)delegate { OnADXPostMessageReceived(wParam, lParam); });
   else
    OnADXPostMessageReceived(wParam, lParam);
  }

  protected override void OnEnter(EventArgs e)
  {
   base.OnEnter(e);
   OnADXEnter();
  }

  protected override void OnLeave(EventArgs e)
  {
   base.OnLeave(e);
   OnADXLeave();
  }

  #endregion

  #region Overridables

  protected virtual int GetSplitterSize()
  {
   return 4;
  }
  protected virtual void OnADXBeforeDrag()
  {
  }
  protected virtual void OnADXDPIChanged(int dpi, float dpiFactor)
  {
  }
  protected virtual void OnADXBeforeDPIChanged()
  {
  }
  internal virtual void SetDragItems(ref ArrayList dragItems)
  {
  }
  internal virtual void GetDragLayoutParams(ref AdxDragLayoutParams layoutParams)
  {
  }
  internal virtual void SetDragForm(AdxItemType itemType, ADXWindowLayout layout)
  {
  }
  internal virtual bool IsDragDropAllowed()
  {
   return false;
  }
  internal virtual bool IsRegionStateAllowed(AdxInternalRegionState state)
  {
   return true;
  }
  internal virtual bool UseOfficeThemeBackColor()
  {
   return false;
  }
  internal virtual bool IsExpandFromMinimizedState()
  {
   return false;
  }
  internal virtual void OnADXEnter()
  {
  }
  internal virtual void OnADXLeave()
  {
  }
  internal virtual void OnADXPostMessageReceived(IntPtr wParam, IntPtr lParam)
  {
  }
  internal virtual RegistryKey AdxRegistryKey()
  {
   return null;
  }
  internal virtual AdxInternalRegionState GetDefaultRegionState()
  {
   return DefaultRegionState;
  }
  internal virtual Color GetBackColor()
  {
   return BackColor;
  }
  internal virtual AdxVisualStyle GetVisualStyle()
  {
   return AdxVisualStyle.Default;
  }
  internal virtual void CreateContainerPane()
  {
  }
  internal virtual bool AdxLockWindowUpdate(IntPtr hwndLock)
  {
   return WindowsAPI.APILockWindowUpdate(hwndLock);
  }
  internal virtual string AdxLayoutKey()
  {
   return "Unknown";
  }
  internal virtual IntPtr PositionInZOrder
  {
   get { return IntPtr.Zero; }
  }
  internal virtual bool EnableOverDragMinimizeEvent()
  {
   return false;
  }
  internal virtual void DoAppWindowProcessWM_PARENTNOTIFY(IntPtr hwnd, int uMsg, IntPtr wParam, IntPtr lParam)
  {
  }
  internal virtual bool OnADXSplitterMove(Size newSize)
  {
   return true;
  }
  internal virtual void OnDragOverMinimized(IDataObject dataObject, int keyState, Point pt, ref DragDropEffects effect, ref bool expand)
  {
  }
  internal virtual AdxInternalRegionState DefaultRegionState
  {
   get { return AdxInternalRegionState.ssNormal; }
  }

  #endregion
 }

 /// <summary>
 /// The host window a form is placed in, seen from that form.
 /// </summary>
 internal class AdxAppWindow
 {
  private readonly ADXForm owner;

  internal AdxAppWindow(ADXForm owner)
  {
   this.owner = owner;
  }
  internal IntPtr Handle
  {
   get { return owner.AppWindowHandle; }
  }
  internal ADXForm Owner
  {
   get { return owner; }
  }
 }

 /// <summary>
 /// What the forms do when their host window changes; one per process, set by the component that shows them.
 /// </summary>
 internal class AdxAppWindowBehaviour
 {
  private static AdxAppWindowBehaviour singleton = null;

  internal static AdxAppWindowBehaviour Singleton
  {
   get { return singleton; }
   set { singleton = value; }
  }

  internal static void DisposeSingleton()
  {
   singleton = null;
  }

  /// <summary>
  /// The host window is being destroyed: its forms are hidden.
  /// </summary>
  public virtual void WM_DESTROY(IntPtr hwnd, int uMsg, IntPtr wParam, IntPtr lParam, AdxAppWindow appWindow)
  {
   HideAllFormsInAllAddins(appWindow.Handle);
  }

  protected void HideAllFormsInAllAddins(IntPtr windowHandle)
  {
   foreach (ADXForm form in ADXForm.FormsInWindow(windowHandle))
   {
    form.HideInternal();
   }
  }
 }

 /// <summary>
 /// The frame around a form in its region (caption, splitter), with the colors it paints in.
 /// </summary>
 internal class ADXContainerControl
 {
  private readonly ADXPainter painter;

  internal ADXContainerControl(ADXForm form, int hostVersion)
  {
   this.painter = new ADXPainter(hostVersion);
  }
  internal ADXPainter Painter
  {
   get { return painter; }
  }
 }

 internal class ADXPainter
 {
  private readonly WindowColor wndColor;

  internal ADXPainter(int hostVersion)
  {
   wndColor = new WindowColor(hostVersion);
  }
  internal WindowColor WndColor
  {
   get { return wndColor; }
  }
 }

 /// <summary>
 /// Colors of a region: the task pane background of the host's default theme (white for 2013 and later, the
 /// light window color before).
 /// </summary>
 internal class WindowColor
 {
  private readonly Color background;

  internal WindowColor(int hostVersion)
  {
   background = hostVersion >= 15 ? Color.White : SystemColors.Control;
  }
  internal Color Background
  {
   get { return background; }
  }
 }
}
