/*
 * Hosts a Windows Forms form as a docked pane inside a PowerPoint window and works as the
 * pane-side partner of ADXPowerPointTaskPanesManager. The manager gives the pane itself and its
 * collection item through Initialize, copies window context in through SetContext, and then drives
 * AdxPPShow and AdxPPHide; the public Show and Hide reach those same paths, directly or through
 * the manager's TryShow. Many base-class hooks are overridden to take their answers from the
 * collection item (allowed drop positions, region states, splitter size, theme background), so
 * most of them assume Item is set. Each public event is raised inside an ADXEventRaising scope,
 * and small disposable argument classes carry data to and from the handlers.
 */
using System;
using System.Windows.Forms;
using System.Runtime.InteropServices;
using System.ComponentModel;
using ObroVik.Extensions;
using System.Collections;
using System.Reflection;

namespace ObroVik.PP 
{
	/// <summary>
	/// Represents a Windows Forms Form that can be shown in the pane region of the PowerPoint environment.
	/// When you no longer need the instance of the ADXPowerPointTaskPane class, call the Dispose method to free its resources.
	/// This class is CLS-compliant.
	/// </summary>
	[ToolboxItem(false)]
	[DesignTimeVisible(false)]
	[System.CLSCompliant(true)]
	public class ADXPowerPointTaskPane : ObroVik.Extensions.ADXForm 
	{
#region Public members

#region Show, Hide,Height, Width,Text, CurrentWindow, CurrentPowerPointWindowHandle

		/// <summary>
		/// Returns the handle of the host window in which the ADXPowerPointTaskPane pane is shown.
		/// </summary>
		[Browsable(false)]
		public IntPtr CurrentPowerPointWindowHandle
		{
			// The value is whatever SetHostHandle stored from the window property during the
			// latest AdxPPShow.
			get { return HostHandle; }
		}

		/// <summary>
		/// Displays the ADXPowerPointTaskPane.
		/// </summary>
		/// <remarks>Use the ADXPowerPointTaskPanesCollectionItem.DefaultRegionState property to specify the visual state of the region (normal, minimized, or hidden) to open if the region is invoked via a macro.
		/// To display a ADXPowerPointTaskPane, call its Show method. Before showing the form for the first time, Add-in Express creates it. If your code needs to access the form before doing a Show,
		/// have it check the ADXPowerPointTaskPane's FormCreated property to determine whether the form has been created, and if it hasn't, call CreateForm to create it explicitly.
		/// </remarks>
		public override void Show() 
		{
			try
			{
				Log.AddMessage("ADXPowerPointTaskPane.Show");
				// The flag is reset before any show attempt, even one that later fails, so
				// IsHiddenByDeveloper reports false once Show has been called.
				this.isHiddenByDeveloper = false;
				// Within this class LockVisible is true only while AdxPPShow raises
				// ADXBeforeTaskPaneShow; a Show from such a handler just sets Visible, which
				// AdxPPShow reads back afterwards.
				if (this.LockVisible)
					this.Visible = true;
				else
				{
					// The manager decides where and whether to show the pane; with no manager
					// (before Initialize or after Dispose) this throws, and the catch below
					// handles it.
					PowerPointTaskPanesManager.TryShow(this);
				}			
			}
			catch(Exception ex)
			{
				// Errors do not reach the caller; they go to ExceptionManager with a label built
				// from the runtime type, so a subclass named MyPane yields MyPane.Show.
				ExceptionManager.ProcessError(ex, this, this.GetType().Name + "."  + MethodBase.GetCurrentMethod().Name);
			}
		}

		/// <summary>
		/// Hides the ADXPowerPointTaskPane.
		/// </summary>
		/// <remarks>Only the developer can hide a ADXPowerPointTaskPane explicitly via code.
		/// The end-user cannot hide a ADXPowerPointTaskPane with the Close button
		/// (however, if ADXPowerPointTaskPanesCollectionItem.AllowedCloseByUser is set to true, the end-user can hide the region via the context menu)."/>
		/// </remarks>
		public override void Hide() 
		{
			// The flag is set before hiding, so it stays set even when AdxPPHide returns early
			// because the pane is already hidden.
			this.isHiddenByDeveloper = true;
			// Passing true makes AdxPPHide raise ADXAfterTaskPaneHide when the pane was visible.
			AdxPPHide(true);
		}

		#endregion Show, Hide,Height, Width,Text, CurrentWindow, CurrentPowerPointWindowHandle

		#region ADXPostMessage
		/// <summary>
		/// Posts a message to the ADXPowerPointTaskPane.
		/// </summary>
		/// <param name="wParam">First message parameter.</param>
		/// <param name="lParam">Second message parameter.</param>
		/// <remarks>
		/// Calling this method post the message to the ADXPowerPointTaskPane.
		/// The ADXPowerPointTaskPane's, ADXPostMessageReceived event is raised when the message is received.
		/// </remarks>
		public void ADXPostMessage(IntPtr wParam, IntPtr lParam) 
		{
			// The matching override OnADXPostMessageReceived wraps the same two values in
			// ADXPostMessageReceivedEventArgs for handlers.
			base.ADXPostMessage(wParam, lParam);
		}

		#endregion ADXPostMessage

#region PowerPointAppObj, PowerPointTaskPanesManager, AddinModule, Item, RegionState, WindowObj
		/// <summary>
		/// Returns a reference to the PowerPoint.Application in the context of which the add-in works. 
		/// </summary>
		[Browsable(false)]
		[Description("Returns a reference to the PowerPoint.Application in the context of which the add-in works.")]
		public object PowerPointAppObj
		{
			// Null until Initialize supplies a manager, and null again after Dispose releases it.
			get { return this.manager == null ? null : this.manager.PowerPointAppObj; }
		}
		/// <summary>
		/// Returns a reference to the PowerPoint Forms Manager
		/// </summary>
		[Browsable(false)]
		[Description("Returns a reference to the PowerPoint Forms Manager")]
		public ADXPowerPointTaskPanesManager PowerPointTaskPanesManager
		{
			get { return this.manager; }
		}
		/// <summary>
		/// Returns the add-in module.
		/// </summary>
		[Browsable(false)]
		[Description("Returns the add-in module.")]
		public object AddinModule
		{
			get { return this.manager == null ? null : this.manager.AddinModule; }
		}
		/// <summary>
		/// Returns a reference to the item of the ADXPowerPointTaskPanesManager.Items collection that controls the form. 
		/// </summary>
		[Browsable(false)]
		[Description("Returns a reference to the item of the ADXPowerPointTaskPanesManager.Items collection that controls the form.")]
		public ADXPowerPointTaskPanesCollectionItem Item
		{
			// Set by Initialize and cleared by Dispose; many overrides below dereference it
			// without a null check, so they depend on running between those two points.
			get { return this.item; }
		}
		/// <summary>
		/// Returns or sets the state of a region for a visible ADXPowerPointTaskPane.
		/// </summary>
		[Description("Returns or sets the state of a region for a visible ADXPowerPointTaskPane.")]
		[Browsable(false)]
		public ADXRegionState RegionState
		{
			get 
			{
				// ssUnknown means the base form has no state yet, so the item's configured default
				// is reported instead.
				AdxInternalRegionState state = this.GetRegionState();
				return state == AdxInternalRegionState.ssUnknown ?
					this.Item.DefaultRegionState : (ADXRegionState)state;
			}
			// Both directions convert by underlying number, so each ADXRegionState maps to the
			// AdxInternalRegionState with the same numeric value.
			set{ this.SetRegionState((AdxInternalRegionState)value); }
		}
		/// <summary>
		/// Returns an PowerPoint.DocumentWindow object (a COM object) representing the window in which the specified pane instance is shown. You must release this object after use (via Marshal.ReleaseComObject).
		/// </summary>
		[Description("Returns an PowerPoint.DocumentWindow object (a COM object) representing the window in which the specified pane instance is shown. You must release this object after use (via Marshal.ReleaseComObject).")]
		[Browsable(false)]
		public object WindowObj
		{
			// Looked up afresh on each read through GetWindowObj; null when no matching window is
			// found.
			get{ return this.GetWindowObj();}
		}
#endregion PowerPointAppObj, PowerPointTaskPanesManager, AddinModule, Item, RegionState, WindowObj

#region ADXBeforeTaskPaneShow
		/// <summary>
		/// Occurs before the ADXPowerPointTaskPane is displayed.
		/// </summary>
		[Category("Add-in Express")] 
		[Description("Occurs before the ADXPowerPointTaskPane is displayed.")]
		public event ADXBeforeTaskPaneShowEventHandler ADXBeforeTaskPaneShow;
		#endregion ADXBeforeTaskPaneShow

#region ADXAfterTaskPaneShow
		/// <summary>
		/// Occurs after the ADXPowerPointTaskPane is displayed.
		/// </summary>
		[Category("Add-in Express")] 
		[Description("Occurs after the ADXPowerPointTaskPane is displayed.")]
		public event ADXAfterTaskPaneShowEventHandler ADXAfterTaskPaneShow;
		#endregion ADXAfterTaskPaneShow

#region ADXAfterTaskPaneHide
		/// <summary>
		/// Occurs just after the ADXPowerPointTaskPane is hidded.
		/// </summary>
		[Category("Add-in Express")] 
		[Description("Occurs just after the ADXPowerPointTaskPane is hidded.")]
		public event ADXAfterTaskPaneHideEventHandler ADXAfterTaskPaneHide;
		#endregion ADXAfterTaskPaneHide

#region ADXEnter
		/// <summary>
		/// Occurs when the task pane is entered.
		/// </summary>
		[Category("Add-in Express")] 
		[Description("Occurs when the task pane is entered.")]
		public event ADXEnterEventHandler ADXEnter;
		#endregion ADXEnter

#region ADXLeave
		/// <summary>
		/// Occurs when the input focus leaves the task pane.
		/// </summary>
		[Category("Add-in Express")] 
		[Description("Occurs when the input focus leaves the task pane.")]
		public event ADXLeaveEventHandler ADXLeave;
		#endregion ADXLeave

#region ADXPostMessageReceived
		/// <summary>
		/// Occurs after the ADXPostMessage method is called.
		/// </summary>
		[Category("Add-in Express")] 
		[Description("Occurs after the ADXPostMessage method is called.")]
		public event ADXPostMessageReceivedEventHandler ADXPostMessageReceived;
		#endregion

#region ADXCloseButtonClick
		/// <summary>
		/// Occurs when the user clicks on the Close button.
		/// </summary>
		[Category("Add-in Express")] 
		[Description("Occurs when the user clicks on the Close button.")]
		public event ADXCloseButtonClickEventHandler ADXCloseButtonClick;
		#endregion ADXCloseButtonClick

#region ADXSplitterMove
		/// <summary>
		/// Carries the proposed region size to ADXSplitterMove handlers and returns their veto
		/// through Cancel; OnADXSplitterMove creates it with Cancel false and reads Cancel
		/// afterwards.
		/// </summary>
		public class ADXSplitterMoveEventArgs : IDisposable
		{
			internal ADXSplitterMoveEventArgs(System.Drawing.Size ARegionSize, bool ACancel)
			{
				newRegionSize = ARegionSize;
				cancel = ACancel;
			}
			private System.Drawing.Size newRegionSize = System.Drawing.Size.Empty;
			private bool cancel = false;
			public System.Drawing.Size NewRegionSize
			{
				get { return newRegionSize; }
			}
			public bool Cancel
			{
				get { return cancel; }
				set { cancel = value; }
			}

			#region IDisposable Members

			/// <summary>
			/// Dispose has no work; the interface lets the raiser hold the arguments in a using
			/// block.
			/// </summary>
			void IDisposable.Dispose()
			{ }

			#endregion
		}
		public delegate void ADXSplitterMoveEventHandler(object sender, ADXPowerPointTaskPane.ADXSplitterMoveEventArgs e);
		/// <summary>
		/// Occurs when the user drags the splitter.
		/// </summary>
		[Category("Add-in Express")] 
		[Description("Occurs when the user drags the splitter.")]
		public event ADXSplitterMoveEventHandler ADXSplitterMove;
#endregion ADXSplitterMove

#region ADXDPIChanged
		/// <summary>
		/// Occurs when the host window has handled a new DPI. 
		/// Use this event to change the size, location and fonts of controls on the task pane.
		/// </summary>
		[Category("Add-in Express")]
		[Description("Occurs when the host window has handled a new DPI. Use this event to change the size, location and fonts of controls on the task pane.")]
		public event ADXDPIChangedEventHandler ADXDPIChanged = null;
#endregion ADXDPIChanged

#region ADXBeforeDPIChanged
		/// <summary>
		/// Occurs when the host window gets the WM_DPICHANGED message.
		/// </summary>
		[Category("Add-in Express")]
		[Description("Occurs when the host window gets the WM_DPICHANGED message.")]
		public event EventHandler ADXBeforeDPIChanged = null;
#endregion ADXBeforeDPIChanged

		#region DragOverMinimized;
		/// <summary>
		/// Extends the standard drag arguments with Expand; OnDragOverMinimized copies Effect and
		/// Expand back to its ref parameters after handlers run.
		/// </summary>
		public class ADXDragOverMinimizedEventArgs : DragEventArgs, IDisposable
		{
			internal ADXDragOverMinimizedEventArgs(IDataObject data, int keyState, int x, int y, DragDropEffects allowedEffect, DragDropEffects effect, bool expand)
				: base(data, keyState, x, y, allowedEffect, effect)
			{
				_expand = expand;
			}
			private bool _expand = false;
			public bool Expand
			{
				get { return _expand; }
				set { _expand = value; }
			}

			#region IDisposable Members

			void IDisposable.Dispose()
			{ }

			#endregion
		}
		/// <summary>
		/// Occurs when an object is dragged over the ADXPowerPointTaskPane and the ADXPowerPointTaskPane is minimised.
		/// </summary>
		[Category("Add-in Express")]
		[Description("Occurs when an object is dragged over the ADXPowerPointTaskPane and the ADXPowerPointTaskPane is minimised.")]
		public event DragOverMinimized_EventHandler ADXDragOverMinimized;

		[ComVisible(false)]
		public delegate void DragOverMinimized_EventHandler(object sender, ADXDragOverMinimizedEventArgs e);
		#endregion DragOverMinimized;
		
#region ADXBeforeDrag
		/// <summary>
		/// Occurs before the task pane is dropped onto another region.
		/// </summary>
		[Category("Add-in Express")] 
		[Description("Occurs before the task pane is dropped onto another region.")]
		public event EventHandler ADXBeforeDrag;
#endregion ADXBeforeDrag

#endregion Public members

#region Internal and private members
		/// <summary>
		/// Starts as Unknown and becomes the item's Position name as text once UpdateAdxLayoutKey
		/// runs with an item attached; AdxLayoutKey hands it to the base class.
		/// </summary>
		internal string adxLayoutKey = "Unknown";
		private System.ComponentModel.Container components = null;
		private ADXPowerPointTaskPanesCollectionItem item = null;
		private ADXPowerPointTaskPanesManager manager = null;
		/// <summary>
		/// Guards OnLoad so the base load logic runs at most once per instance.
		/// </summary>
		private bool wasLoad = false;
		/// <summary>
		/// True after Hide or MarkHiddenByDeveloper(true); false after Show or
		/// MarkHiddenByDeveloper(false).
		/// </summary>
		private bool isHiddenByDeveloper = false;
		private ADXPowerPointCachedTaskPanesCollection collection = null;
		public ADXPowerPointTaskPane()
		{
			InitializeComponent();
		}

		/// <summary>
		/// Outside the designer a visible pane is hidden first, which raises ADXAfterTaskPaneHide
		/// while manager and item are still attached; only then are those references cleared and
		/// the base form disposed.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			Log.AddMessage(string.Format("ADXPowerPointTaskPane.Dispose({0})",disposing));

			if (this.DesignMode == false)
			{
				if (this.Visible)
				{
					Hide();
				}
				// This order matters because Hide and AdxPPHide read Item, which ReleaseItem sets
				// to null.
				ReleaseFormsManager();
				ReleaseItem();
				ReleasePowerPointObjects();
				ReleaseCollection();

				if( disposing )
				{
					if(components != null)
					{
						components.Dispose();
						components = null;
					}
				}
				base.Dispose( disposing );
			}
			else
				base.Dispose( disposing );
		}

		/// <summary>
		/// Adds one drop target for the main application window when the item's
		/// AllowedDropPositions contain every bit of AllowedDropPosition; with Left and Top
		/// allowed, the Bottom call adds nothing and the Top call adds one entry. A zero window
		/// handle adds nothing.
		/// </summary>
		private void SetDragItems(ref ArrayList ADragItems, DragWindowLayouts dragWindowLayouts, ADXPowerPointAllowedDropPositions AllowedDropPosition)
		{
			if (((this.Item.AllowedDropPositions & AllowedDropPosition) == AllowedDropPosition))
			{
				AdxItemType itemType = AdxItemType.PPMain; 
				IntPtr hMain = this.fAppWindowProperty.WindowHandle;					
				if (!hMain.Equals(IntPtr.Zero))
				{
					AdxDragItemParams dp = new AdxDragItemParams();
					dp.Disabled = false;
					dp.DragLayout = dragWindowLayouts;
					dp.ItemType = itemType;
					dp.ItemHandle = hMain;
					dp.Reserved = IntPtr.Zero;
					ADragItems.Add(dp);
				}				
			}
		}

		/// <summary>
		/// Builds the drag target list: up to four entries, one per side in the order Bottom, Top,
		/// Left, Right, all pointing at the same main window handle. A hidden pane, or an item that
		/// forbids drag and drop, adds nothing.
		/// </summary>
		internal override void SetDragItems(ref ArrayList ADragItems)
		{
			if (!this.Visible)	return;
			if (!this.Item.IsDragDropAllowed)	return;
			using (PowerPointContextArgs args = new PowerPointContextArgs(this.PowerPointTaskPanesManager))
			{
			}
			SetDragItems(ref ADragItems, DragWindowLayouts.Bottom, ADXPowerPointAllowedDropPositions.Bottom);
			SetDragItems(ref ADragItems, DragWindowLayouts.Top, ADXPowerPointAllowedDropPositions.Top);
			SetDragItems(ref ADragItems, DragWindowLayouts.Left, ADXPowerPointAllowedDropPositions.Left);
			SetDragItems(ref ADragItems, DragWindowLayouts.Right, ADXPowerPointAllowedDropPositions.Right);
		}

		/// <summary>
		/// Disabled is set when the manager rejects this layout for the item. LayoutSize takes the
		/// current size of that side of the host window; when that is zero or less, it uses the
		/// manager's stored size for the position, converted to pixels at the pane's DPI and
		/// divided by 100.
		/// </summary>
		internal override void GetDragLayoutParams(ref  AdxDragLayoutParams lParams)
		{
			if (!this.Visible)	return;
			if (!this.Item.IsDragDropAllowed)	return;
			lParams.Disabled = !this.PowerPointTaskPanesManager.CheckAllowedDropPosition(this.Item,lParams.Layout);
			ADXPowerPointTaskPanePosition pos = this.PowerPointTaskPanesManager.GetPosition(lParams.ItemType, lParams.Layout);
			int layoutSize = Utils.GetSize(lParams.AppHandle, lParams.Layout);
			if (layoutSize > 0)
				lParams.LayoutSize = layoutSize;
			else
				lParams.LayoutSize = Utils.ToPixels(this.PowerPointTaskPanesManager.GetPositionSize(pos), this.DPI) / 100;
		}

		/// <summary>
		/// The base logic runs before the public ADXBeforeDrag event, whose handlers receive null
		/// as EventArgs.
		/// </summary>
		protected override void OnADXBeforeDrag() 
		{
			base.OnADXBeforeDrag();
			if (ADXBeforeDrag != null) ADXBeforeDrag.Invoke(this, null);
		}

		/// <summary>
		/// Moves the pane to the dropped side only when the manager allows that layout for the
		/// item. Window updates stay locked on the manager's host window during the change and are
		/// unlocked in finally, even if setting Position throws; the form is activated only when
		/// the position actually changes.
		/// </summary>
		internal override void SetDragForm(AdxItemType AItemType, ADXWindowLayout ALayout)
		{
			if (this.PowerPointTaskPanesManager.CheckAllowedDropPosition(this.Item,ALayout))
			{
				OnADXBeforeDrag();
				// On hosts at v2010 or later this lock does nothing; see AdxLockWindowUpdate.
				AdxLockWindowUpdate(this.PowerPointTaskPanesManager.HostHandle);
				try
				{
					ADXPowerPointTaskPanePosition pos = this.PowerPointTaskPanesManager.GetPosition(AItemType, ALayout);
					if (this.Item.Position != pos)
					{
						this.Item.Position = pos;
						this.Activate();
					}
				}
				finally
				{
					AdxLockWindowUpdate(IntPtr.Zero);
				}
			}
		}

		internal void SetSplitterSize(int size)
		{						
			// SendMessage blocks until the pane's own window procedure has handled the command
			// carrying the new size.
			WindowsAPI.SendMessage(this.AdxHandle, (int)SubclassMessages.msgAdxCommand, (IntPtr)322, (IntPtr)size);
		}

		protected override int GetSplitterSize()
		{
			// Falls back to 4 when no item is attached, for example before Initialize or after
			// Dispose.
			return this.Item != null ? this.Item.SplitterSize : 4;
		}
		
		internal override bool IsDragDropAllowed()
		{
			return this.Item.IsDragDropAllowed;
		}

		internal override bool IsRegionStateAllowed(AdxInternalRegionState state)
		{
			// With an item, each of the three named states maps to its own Allowed flag and any
			// other state is allowed; without an item, the base rule applies.
			if (this.Item != null)
			{
				switch (state)
				{
					case AdxInternalRegionState.ssNormal:
						return this.Item.IsNormalStateAllowed;
					case AdxInternalRegionState.ssMinimized:
						return this.Item.IsMinimizedStateAllowed;
					case AdxInternalRegionState.ssHidden:
						return this.Item.IsHiddenStateAllowed;
					default:
						return true;
				}
			}
			return base.IsRegionStateAllowed(state);
		}

		internal override bool UseOfficeThemeBackColor()
		{
			return this.Item.UseOfficeThemeForBackground;
		}

		internal override bool IsExpandFromMinimizedState()
		{
			return this.Item.RestoreFromMinimizedState;
		}

		internal override void OnADXEnter()
		{
			// The handler list is copied to a local first, so a handler removed on another thread
			// between the check and the call still gets a non-null delegate.
			ADXEnterEventHandler eh = this.ADXEnter;
			if (eh != null)
			{
				try
				{
					using (ADXEnterEventArgs args = new ADXEnterEventArgs())
					{
						using (ADXEventRaising raising = new ADXEventRaising("ADXEnter", EventOptions.LockRegionState))
						{
							eh(this, args);
						}
					}
				}
				catch (Exception e)
				{
					// Handler exceptions are only logged here, not passed to ExceptionManager as
					// the show and hide events are.
					Log.AddException("OnADXEnter: " + e.Message, e.StackTrace + " " + e.Source);
				}
			}
		}

		internal override void OnADXLeave()
		{
			ADXLeaveEventHandler eh = this.ADXLeave;
			if (eh != null)
			{
				try
				{
					using (ADXLeaveEventArgs args = new ADXLeaveEventArgs())
					{
						using (ADXEventRaising raising = new ADXEventRaising("ADXLeave", EventOptions.LockRegionState))
						{
							eh(this, args);
						}
					}
				}
				catch (Exception e)
				{
					Log.AddException("OnADXLeave: " + e.Message, e.StackTrace + " " + e.Source);
				}
			}
		}

		internal override void OnADXPostMessageReceived(IntPtr wParam, IntPtr lParam)
		{
			ADXPostMessageReceivedEventHandler eh = this.ADXPostMessageReceived;
			if (eh != null)
			{
				try
				{
					using (ADXPostMessageReceivedEventArgs args = new ADXPostMessageReceivedEventArgs(wParam, lParam))
					{
						using (ADXEventRaising raising = new ADXEventRaising("ADXPostMessageReceived", EventOptions.LockRegionState))
						{
							eh(this, args);
						}
					}
				}
				catch (Exception e)
				{
					Log.AddException("OnADXPostMessageEvent: " + e.Message, e.StackTrace + " " + e.Source);
				}
			}				
		}

		internal override Microsoft.Win32.RegistryKey AdxRegistryKey()
		{
			return ADXPowerPointTaskPanesManager.AdxRegistryKey();
		}

		internal override AdxInternalRegionState GetDefaultRegionState()
		{
			return (AdxInternalRegionState)this.Item.DefaultRegionState;
		}

		/// <summary>
		/// Chooses the background by host version number: 11, 12 and 14 use the painter background
		/// darkened by 5 through Utils.DarkerColor, 15 and 16 use it unchanged, and any other
		/// version, or a missing container or painter, keeps the form's BackColor.
		/// </summary>
		internal override System.Drawing.Color GetBackColor()
		{
			if (fContainerPane != null && fContainerPane.Painter != null)
			{
				WindowColor wc = this.fContainerPane.Painter.WndColor;
				switch(this.HostVersion)
				{
					case 11:
					case 12:
					case 14:
						return Utils.DarkerColor(wc.Background, 5);
					case 15:
					case 16:
						return wc.Background;
					default:
						return this.BackColor;
				}
			}
			return this.BackColor;
		}

		/// <summary>
		/// Maps the manager's two named styles onto the base enum; any other value, or no manager,
		/// defers to the base class.
		/// </summary>
		internal override AdxVisualStyle GetVisualStyle()
		{
			if (this.manager != null)
			{
				switch(this.manager.VisualStyle)
				{
					case ADXPowerPointVisualStyle.Default:
						return AdxVisualStyle.Default;
					case ADXPowerPointVisualStyle.Office2007Plus:
						return AdxVisualStyle.Office2007Plus;
					default:
						return base.GetVisualStyle();
				}
			}
			return base.GetVisualStyle();
		}

		/// <summary>
		/// GetBackColor later reads this container's Painter through fContainerPane.
		/// </summary>
		internal override void CreateContainerPane()
		{
			this.fContainerPane = new ADXContainerControlPP(this);
		}

		/// <summary>
		/// Finds the document area by child window class: first an mdiClass child of the
		/// application window, then, when a PPTFrameClass child exists under it, the mdiClass
		/// window inside that frame. Hosts newer than v2010 get the native object model straight
		/// from that window; older hosts search its children for a paneClassDC window whose text
		/// lowercases to slide. The result is a COM object the caller must release.
		/// </summary>
		private object GetWindowObj() 
		{
			object result = null;
			IntPtr hShow = this.AppWindow.Handle;
			hShow = Utils.FindAnyChildWindow(hShow, String.Empty, "mdiClass", false);
			if (!hShow.Equals(IntPtr.Zero))
			{					
				IntPtr hFrame = Utils.FindAnyChildWindow(hShow, String.Empty, "PPTFrameClass", true);
				if (!hFrame.Equals(IntPtr.Zero))
					hShow = Utils.FindAnyChildWindow(hFrame, String.Empty, "mdiClass", true);
			}
			if (!hShow.Equals(IntPtr.Zero))
			{					
				if (this.HostVersion > (int)ADXPowerPointVersion.v2010)
					result = WindowsAPI.GetAccessibleObjectFromHandle(hShow, WindowNativeMethods.OBJID_NATIVEOM);
				else
					WindowsAPI.EnumChildWindows(hShow, delegate(IntPtr hwnd, int lParam)
						{				
							if (WindowsAPI.GetClassName(hwnd) == "paneClassDC" 
								&& WindowsAPI.GetWindowText(hwnd).ToLower() == "slide")
							{							
								result = WindowsAPI.GetAccessibleObjectFromHandle(hwnd, WindowNativeMethods.OBJID_NATIVEOM);
								// Returning 0 stops EnumChildWindows at the first window that
								// yields an object; returning 1 continues the search.
								if (result != null)
									return 0;
							}
							return 1;
						}, 0);
			}
			return result;
		}

		/// <summary>
		/// Win32 LockWindowUpdate is called only on hosts older than v2010; newer hosts report
		/// success without locking. Passing IntPtr.Zero unlocks.
		/// </summary>
		internal override bool AdxLockWindowUpdate(IntPtr HwndLock) 
		{
			if(this.HostVersion < (int)ADXPowerPointVersion.v2010)
				return WindowsAPI.APILockWindowUpdate(HwndLock);
			else
				return true;
		}

		internal override string AdxLayoutKey()
		{
			return this.adxLayoutKey;
		}

		internal override IntPtr PositionInZOrder
		{
			get { return new IntPtr(1); }
		}

		/// <summary>
		/// True only while at least one handler is attached to ADXDragOverMinimized.
		/// </summary>
		internal override bool EnableOverDragMinimizeEvent()
		{
			return this.ADXDragOverMinimized != null;
		}

		internal override void DoAppWindowProcessWM_PARENTNOTIFY(IntPtr hwnd, int uMsg, IntPtr wParam, IntPtr lParam)
		{
			// For WM_PARENTNOTIFY the low word of wParam names the child event; only child
			// destruction is handled here.
			if (WindowsAPI.LOWORD((int)wParam) == WindowNativeMethods.WM_DESTROY)
			{
				AppWindowProperty awProperty = this.fAppWindowProperty;
				// The pane is hidden only when the destroyed child matches the window handle
				// stored for this pane. The handle of the destroyed child comes from lParam.
				if (awProperty.WindowHandle == lParam)
				{
					if (this.manager != null)
					{
						// The manager receives the host handle from the stored window property and
						// the window that got the notification.
						this.manager.DoHideFormWhenWindowIsDestroyed(awProperty.HostHandle, hwnd);
					}
				}
			}
		}

		/// <summary>
		/// Unlike the other raisers, this one takes its arguments from the caller, so the caller
		/// can read CloseForm and DisableItem once handlers finish; handler errors go to
		/// ExceptionManager.
		/// </summary>
		internal void OnADXCloseButtonClick(ADXCloseButtonClickEventArgs args) 
		{					
			ADXCloseButtonClickEventHandler eh = this.ADXCloseButtonClick;
			if (eh != null)
			{
				try
				{
					using (ADXEventRaising raising = new ADXEventRaising("ADXCloseButtonClick", EventOptions.LockRegionState))
					{
						eh(this, args);
					}
				}
				catch(Exception ex)
				{
					ExceptionManager.ProcessError(ex, this, this.GetType().Name + "."  + MethodBase.GetCurrentMethod().Name);
				}
			}
		}

		/// <summary>
		/// With a subscriber, returns true unless a handler set Cancel; if a handler throws, the
		/// error is reported and result stays true, so the move goes ahead. With no subscriber, the
		/// base decision applies.
		/// </summary>
		internal override bool OnADXSplitterMove(System.Drawing.Size newSize)
		{
			if (this.ADXSplitterMove != null)
			{
				bool result = true;
				try
				{
					using (ADXSplitterMoveEventArgs args = new ADXSplitterMoveEventArgs(newSize, false))
					{
						using (ADXEventRaising raising = new ADXEventRaising("ADXSplitterMove", EventOptions.LockRegionState))
						{
							this.ADXSplitterMove(this, args);
						}
						// Cancel is read after the raising scope closes but while the arguments
						// are still in scope.
						result = !args.Cancel;
					}
				}
				catch(Exception ex)
				{
					ExceptionManager.ProcessError(ex, this, this.GetType().Name + "."  + MethodBase.GetCurrentMethod().Name);
				}
				return result;
			}
			return base.OnADXSplitterMove(newSize); 
		}

		/// <summary>
		/// Handlers see Move as the only allowed effect. effect and expand are written back only
		/// when the handler returns normally; after an exception they keep the caller's values.
		/// </summary>
		internal override void OnDragOverMinimized(IDataObject dataObject, int keyState, System.Drawing.Point pt, ref DragDropEffects effect, ref bool expand)
		{
			if (this.ADXDragOverMinimized != null)
			{
				try
				{
					using (ADXDragOverMinimizedEventArgs args = new ADXDragOverMinimizedEventArgs(dataObject, keyState, pt.X, pt.Y, DragDropEffects.Move, effect, expand))
					{
						using (ADXEventRaising raising = new ADXEventRaising("ADXDragOverMinimized", EventOptions.LockRegionState))
						{
							this.ADXDragOverMinimized(this, args);
						}
						effect = args.Effect;
						expand = args.Expand;
					}
				}
				catch (Exception ex)
				{
					ADXExceptionManager.DoError(ex, this, this.GetType().Name + "."  + MethodBase.GetCurrentMethod().Name);
				}
			}
		}

		/// <summary>
		/// Raised without the try and ADXEventRaising wrapper the other events use, so a handler
		/// exception propagates to the base-class caller.
		/// </summary>
		protected override void OnADXDPIChanged(int dpi, float dpiFactor)
		{
			if (this.ADXDPIChanged != null)
				this.ADXDPIChanged(this, new ADXDPIChangedEventArgs(dpi, dpiFactor));
		}

		protected override void OnADXBeforeDPIChanged()
		{
			if (this.ADXBeforeDPIChanged != null)
				this.ADXBeforeDPIChanged(this, new EventArgs());
		}

		/// <summary>
		/// The key is the enum name of Item.Position; the ItemType argument does not affect it.
		/// With no item, the key keeps its previous value, initially Unknown.
		/// </summary>
		internal void UpdateAdxLayoutKey(AdxItemType ItemType)
		{
			if (this.Item != null)
			{
				this.adxLayoutKey = this.Item.Position.ToString();
			}
		}

		/// <summary>
		/// Runs after ADXBeforeTaskPaneShow, so a handler's changes to the item's Splitter or to
		/// the form's Text reach the window property.
		/// </summary>
		internal void UpdateAppWindowPropertyAfterBeforeFormShowEvent(ref AppWindowProperty appWindowProperty)
		{
			appWindowProperty.Splitter = (int)this.Item.Splitter;
			appWindowProperty.Caption = this.Text;
		}

		/// <summary>
		/// Returns early when already hidden. While LockVisible is set it only clears Visible,
		/// which AdxPPShow then treats as a cancel; otherwise it hides through the base form,
		/// raises ADXAfterTaskPaneHide when asked and the pane had been visible, and releases
		/// PowerPoint objects.
		/// </summary>
		internal void AdxPPHide(bool raiseEvents)
		{
			try
			{
				Log.AddMessage("ADXPowerPointTaskPane.AdxPPHide");
				Log.AddIndent();
				if (!this.Visible)
				{
					Log.AddWarning("form is hidden");
					return;	
				}
				if (this.Item != null)
				{
					Log.AddMessage(this.Item.Position.ToString());
				}
				if(this.LockVisible)
					this.Visible = false;
				else
				{
					bool visible = Visible;
					base.Hide();
					if (raiseEvents && visible)
					{
						using (var args = new ADXAfterTaskPaneHideEventArgs())
                        {
							this.OnADXAfterFormHide(args);
						}
					}
					ReleasePowerPointObjects();
				}
				Log.RemoveIndent();
			}
			catch(Exception ex)
			{
				ExceptionManager.ProcessError(ex, this, this.GetType().Name + "."  + MethodBase.GetCurrentMethod().Name);
			}
		}

		/// <summary>
		/// Stops with a logged warning when manager or item is missing. Otherwise it refreshes the
		/// layout key, host handle and properties, sets Visible under LockVisible, raises
		/// ADXBeforeTaskPaneShow, and copies splitter and caption into the property. If a handler
		/// left Visible false, the show is abandoned; otherwise ShowInternal displays the pane and
		/// ADXAfterTaskPaneShow follows.
		/// </summary>
		internal void AdxPPShow(AppWindowProperty appWindowProperty, bool raiseEvents)
		{
			try
			{
				Log.AddMessage("ADXPowerPointTaskPane.AdxWdShow");
				Log.AddIndent();
				if (this.PowerPointTaskPanesManager == null)
				{
					Log.AddWarning("PowerPointTaskPanesManager == null");
					return;	
				}
				if (this.Item == null)
				{
					Log.AddWarning("Item == null");
					return;	
				}
				UpdateAdxLayoutKey((AdxItemType)appWindowProperty.ItemType);			
				bool visibleFlag = true;
				// The caption is set here for InitProperties and again after the before-show
				// event, so a handler's change to Text is also picked up.
				appWindowProperty.Caption = this.Text;
				SetHostHandle(appWindowProperty);
				InitProperties(appWindowProperty);
				// While locked, Show and AdxPPHide only toggle Visible, so a Hide inside a
				// before-show handler acts as a veto rather than a real hide.
				this.LockVisible = true;
				this.Visible = true;
				if (raiseEvents)
				{
					using (var args = new ADXBeforeTaskPaneShowEventArgs())
                    {
						this.OnADXBeforeFormShow(args);
					}
				}
				UpdateAppWindowPropertyAfterBeforeFormShowEvent(ref appWindowProperty);			
				visibleFlag = this.Visible;
				// Cleared before ShowInternal so later Show and Hide calls take their full paths.
				this.LockVisible = false;
				if (visibleFlag)
				{
					ShowInternal();
					if (raiseEvents)
						using (var args = new ADXAfterTaskPaneShowEventArgs())
						{
								this.OnADXAfterFormShow(args);
						}
				}
				else
				{
					ReleasePowerPointObjects();
				}
				Log.RemoveIndent();
			}
			catch(Exception ex)
			{
				ExceptionManager.ProcessError(ex, this, this.GetType().Name + "."  + MethodBase.GetCurrentMethod().Name);
			}
		}

		/// <summary>
		/// Gives the manager a way to set the flag without calling Hide or Show.
		/// </summary>
		internal void MarkHiddenByDeveloper(bool value)
		{
			this.isHiddenByDeveloper = value;
		}
		internal bool IsHiddenByDeveloper
		{
			get { return this.isHiddenByDeveloper; }
		}

		/// <summary>
		/// Falls back to the base default when no item is attached.
		/// </summary>
		internal override AdxInternalRegionState DefaultRegionState
		{
			get
			{
				if (this.Item != null)
				{
					return (AdxInternalRegionState)this.Item.DefaultRegionState;
				}
				return base.DefaultRegionState;
			}
		}

		protected override void WndProc(ref System.Windows.Forms.Message m)
		{
			base.WndProc(ref m);
		}

		private void InitializeComponent()
		{ 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.AutoScroll = true;
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.Name = "ADXPowerPointTaskPane";
			this.ShowInTaskbar = false;
			this.Text = "ADXPowerPointTaskPane";
		}

		/// <summary>
		/// Base load logic, including Load handlers, runs only on the first load. wasLoad is set in
		/// finally, so a first load that throws is not retried; the exception goes to
		/// ExceptionManager.
		/// </summary>
		protected override void OnLoad(EventArgs e)
		{
			try
			{
				if (!this.wasLoad)
				{
					try
					{
						base.OnLoad(e);
					}
					finally
					{
						this.wasLoad = true;
					}
				}
			}
			catch(Exception ex)
			{
				ExceptionManager.ProcessError(ex, this, this.GetType().Name + "."  + MethodBase.GetCurrentMethod().Name);
			}
		}

		private void SetPowerPointObjects(PowerPointContextArgs contextArgs)
		{
		}

		private void ReleasePowerPointObjects()
		{
		}

		/// <summary>
		/// The stored collection is only kept here and cleared by Dispose through
		/// ReleaseCollection.
		/// </summary>
		internal void SetCollection(ADXPowerPointCachedTaskPanesCollection collection)
		{
			this.collection = collection;
		}
		private void ReleaseCollection()
		{
			this.collection = null;
		}

		#region OnADXBeforeFormShow, OnADXAfterFormShow, OnADXAfterFormHide
		private void OnADXBeforeFormShow(ADXBeforeTaskPaneShowEventArgs e)
		{
			ADXBeforeTaskPaneShowEventHandler eh = this.ADXBeforeTaskPaneShow;		
			if (eh != null)
			{
				try
				{
					// Both show events run in an AvailableRegionState scope, while after-hide and
					// the other events use LockRegionState.
					using (ADXEventRaising raising = new ADXEventRaising("ADXBeforeTaskPaneShow", EventOptions.AvailableRegionState))
					{
						eh(this, e);
					}
				}
				catch(Exception ex)
				{
					ExceptionManager.ProcessError(ex, this, this.GetType().Name + "."  + MethodBase.GetCurrentMethod().Name);
				}
			}
		}

		private void OnADXAfterFormShow(ADXAfterTaskPaneShowEventArgs e)
		{
			ADXAfterTaskPaneShowEventHandler eh = this.ADXAfterTaskPaneShow;		
			if (eh != null)
			{
				try
				{
					using (ADXEventRaising raising = new ADXEventRaising("ADXAfterTaskPaneShow", EventOptions.AvailableRegionState))
					{
						eh(this, e);
					}
				}
				catch(Exception ex)
				{
					ExceptionManager.ProcessError(ex, this, this.GetType().Name + "."  + MethodBase.GetCurrentMethod().Name);
				}
			}
		}

		private void OnADXAfterFormHide(ADXAfterTaskPaneHideEventArgs e)
		{
			ADXAfterTaskPaneHideEventHandler eh = this.ADXAfterTaskPaneHide;
			if (eh != null)
			{
				try
				{
					using (ADXEventRaising raising = new ADXEventRaising("ADXAfterTaskPaneHide", EventOptions.LockRegionState))
					{
						eh(this, e);
					}
				}
				catch(Exception ex)
				{
					ExceptionManager.ProcessError(ex, this, this.GetType().Name + "."  + MethodBase.GetCurrentMethod().Name);
				}
			}
		}
		#endregion OnADXBeforeFormShow, OnADXAfterFormShow, OnADXAfterFormHide

		/// <summary>
		/// The manager and item must be stored before the pane is shown, since AdxPPShow stops
		/// without them; the host version number is then passed to the base Initialize.
		/// </summary>
		internal void Initialize(ADXPowerPointTaskPanesManager formsManager, ADXPowerPointTaskPanesCollectionItem item)
		{
			SetFormsManager(formsManager);
			SetItem(item);
			Initialize((int)formsManager.PowerPointVersion);
		}

		/// <summary>
		/// The copied window property ends up in fAppWindowProperty, which SetDragItems and the
		/// WM_PARENTNOTIFY handling read.
		/// </summary>
		internal void SetContext(PowerPointContextArgs contextArgs, AppWindowProperty appWindowProperty)
		{
			this.SetPowerPointObjects(contextArgs);
			Utils.CopyAppWindowProperty(ref this.fAppWindowProperty, appWindowProperty);
		}

		private void ReleaseContext()
		{
			this.ReleasePowerPointObjects();
		}
		private void SetFormsManager(ADXPowerPointTaskPanesManager formsManager)
		{
			this.manager = formsManager;
		}

		private void ReleaseFormsManager()
		{
			this.manager = null;
		}
		private void SetItem(ADXPowerPointTaskPanesCollectionItem item)
		{
			this.item = item;
		}
		private void ReleaseItem()
		{
			this.item = null;;
		}
#endregion Internal and private members
	}

#region ADXBeforeTaskPaneShowEventArgs, ADXAfterTaskPaneShowEventArgs, ADXAfterTaskPaneHideEventArgs

	/// <summary>
	/// Carries no data; it implements IDisposable only so the raiser can hold it in a using block,
	/// as do the next two classes.
	/// </summary>
	public class ADXBeforeTaskPaneShowEventArgs : EventArgs, IDisposable
	{
		internal ADXBeforeTaskPaneShowEventArgs()
			: base()
		{}
		void IDisposable.Dispose()
		{}
    }

	public class ADXAfterTaskPaneShowEventArgs : EventArgs, IDisposable
	{
		internal ADXAfterTaskPaneShowEventArgs()
			: base()
		{}
		void IDisposable.Dispose()
		{}
    }

	public class ADXAfterTaskPaneHideEventArgs : EventArgs, IDisposable
	{
		internal ADXAfterTaskPaneHideEventArgs()
			: base()
		{}
		void IDisposable.Dispose()
		{}
	}

	#endregion ADXBeforeTaskPaneShowEventArgs, ADXAfterTaskPaneShowEventArgs, ADXAfterTaskPaneHideEventArgs

	#region ADXEnterEventArgs, ADXLeaveEventArgs
	/// <summary>
	/// Unlike the show and hide argument classes, this class and ADXLeaveEventArgs do not derive
	/// from EventArgs.
	/// </summary>
	public class ADXEnterEventArgs : IDisposable
	{
		internal ADXEnterEventArgs()
			: base()
		{}
		void IDisposable.Dispose()
		{}
	}

	public class ADXLeaveEventArgs : IDisposable
	{
		internal ADXLeaveEventArgs()
			: base()
		{}
		void IDisposable.Dispose()
		{}
	}

	#endregion ADXEnterEventArgs, ADXLeaveEventArgs

	#region ADXPostMessageReceivedEventArgs
	/// <summary>
	/// Class ADXPostMessageReceivedEventArgs.
	/// </summary>
	public class ADXPostMessageReceivedEventArgs : IDisposable
	{
		/// <summary>
		/// Both values start as IntPtr.Zero and are set once by the constructor; the public
		/// properties only read them.
		/// </summary>
		private IntPtr _wParam = IntPtr.Zero;
		private IntPtr _lParam = IntPtr.Zero;
		internal ADXPostMessageReceivedEventArgs(IntPtr wParam, IntPtr lParam)
			: base()
		{
			_wParam = wParam;
			_lParam = lParam;
		}
		void IDisposable.Dispose()
		{ }
		public IntPtr WParam
		{
			get { return _wParam; }
		}
		public IntPtr LParam
		{
			get { return _lParam; }
		}
	}
	#endregion ADXPostMessageReceivedEventArgs

	#region ADXCloseButtonClickEventArgs
	/// <summary>
	/// Class ADXCloseButtonClickEventArgs.
	/// </summary>
	public class ADXCloseButtonClickEventArgs : IDisposable
	{
		internal ADXCloseButtonClickEventArgs()
			: base()
		{ }
		/// <summary>
		/// CloseForm starts true and DisableItem false; handlers change them on the instance the
		/// caller passed to OnADXCloseButtonClick.
		/// </summary>
		private bool _closeForm = true;
		private bool _disableItem = false;
		public bool CloseForm
		{
			get { return this._closeForm; }
			// The comparison only skips writing a value that is already stored; the result matches
			// a plain assignment.
			set { if (value != this._closeForm) this._closeForm = value; }
		}
		
		/// <summary>
		/// The following applies to the PowerPoint and Excel environments only. 
		/// In a PowerPoint add-in, set this property to true to disable a corresponding item in the ADXPowerPointTaskPanesManager.Items's and ADXPowerPointTaskPanes.Items's collections.
		/// In an Excel add-in, the corresponding item is the one in the ADXRegions.Items collection.
		/// </summary>
		public bool DisableItem
		{
			get { return this._disableItem; }
			set { if (value != this._disableItem) this._disableItem = value; }
		}

		#region IDisposable Members

		void IDisposable.Dispose()
		{ }

		#endregion
	}
	#endregion ADXCloseButtonClickEventArgs
}
