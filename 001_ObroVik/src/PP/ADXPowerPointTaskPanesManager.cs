/*
 * Manages PowerPoint task panes as a component: it gets its owning add-in module through SetOwner,
 * then does its real setup in DoAddinInitialize when the add-in initializes and tears it down from
 * Dispose. Setup wraps the host application, reads saved pane positions, raises ADXInitialize,
 * creates a message receiver window, connects to application events and installs a hook. After
 * that, window activation and host-visibility messages come back through ProcessShowTaskPanes and
 * DoWindowActivate to ShowForm. ShowForm finds or creates one pane instance per item and host
 * window and shows it. Static State flags shared by every instance record where initialization and
 * shutdown stand, and errors from all paths go through ExceptionManager to the ADXError event.
 */
using System;
using System.ComponentModel;
using System.Drawing.Design;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Security.Permissions;
using System.Windows.Forms.Design;
using System.Reflection.Emit;
using Microsoft.Win32;
using ObroVik.Extensions;

namespace ObroVik.PP {
	#region ADXPowerPointTaskPanesManager

	/// <summary>
	/// Add-in Express Task Pane Manager for PowerPoint.
	/// </summary>
	[ToolboxItem(false)]
	[DesignTimeVisible(true)]
	[ComVisible(true)]
	[Guid("ADE6F0D5-1005-406d-B1BF-F9879F000001")]
	[ADXToolBoxItem(typeof(ADXPowerPointTaskPanesManager), "Resources.ADXPowerPointTaskPanesManager.ico", "Resources.ADXPowerPointTaskPanesManager-11.ico")]
	[DefaultProperty("Items")]
	[Designer("ObroVik.PP.Design.ADXPowerPointTaskPanesManagerDesigner, ObroVik.PP.2005.Design")]
	[System.ComponentModel.Design.Serialization.DesignerSerializer("ObroVik.PP.Design.ADXPowerPointTaskPanesManagerCodeDomSerializer, ObroVik.PP.2005.Design", "System.ComponentModel.Design.Serialization.CodeDomSerializer, System.Design")]
	public sealed class ADXPowerPointTaskPanesManager : Component {

		/// <summary>
		/// Runs once for the type, before its first instance or static member is used.
		/// </summary>
		static ADXPowerPointTaskPanesManager() {
			Utils.UpdateTypeAttributes(typeof(ADXPowerPointTaskPanesManager));
		}

		internal bool DesignModeInternal {
			get { return this.DesignMode; }
		}

		/// <summary>
		/// Its flags are static, so they are shared by every manager in the process rather than
		/// kept per instance.
		/// </summary>
		internal class State {
			public static bool isShutdown = false;
			public static bool WasAddinInitialize = false;
			public static bool isAddinInitialize = false;

			/// <summary>
			/// Clears all three flags. DoAddinInitialize calls it before it sets isAddinInitialize,
			/// so each initialization starts from a clean state.
			/// </summary>
			public static void Restore() {
				State.isShutdown = false;
				State.WasAddinInitialize = false;
				State.isAddinInitialize = false;
			}
		}

		#region Private fields

		private bool disposed = false;
		/// <summary>
		/// Kept as a plain setting here. The default matches the DefaultValue attribute on
		/// VisualStyle, so the designer does not serialize it unless it is changed.
		/// </summary>
		private ADXPowerPointVisualStyle visualStyle = ADXPowerPointVisualStyle.Office2007Plus;
		private PowerPointApplicationWrapper _powerPointApplication = null;
		private ADXXReceiverWindow receiverWindow = null;
		private AddinModuleWrapper addinModuleWrapper = null;
		private ADXPowerPointTaskPanesCollection items = null;
		private System.ComponentModel.Container components = null;
		private ConnectionPointConnector addinModuleConnector = null;
		private AddinEvents addinModuleEvents = null;
		private ConnectionPointConnector powerPointApplicationConnector = null;
		private PowerPointApplicationEvents powerPointApplicationEventsImpl = null;
		private ADXPPHook powerPointHook = null;
		private Assembly callingAssembly = null;
		/// <summary>
		/// Set by the first DoWindowActivate call. Until then, activation is processed on every
		/// PowerPoint version.
		/// </summary>
		private bool WasFirstWindowActivateFlag = false;

		#endregion

		#region Constructors

		public ADXPowerPointTaskPanesManager() {
			this.InitializeClass();
		}

		public ADXPowerPointTaskPanesManager(System.ComponentModel.IContainer container) {
			// Adding the component to the container makes the container dispose it along with its
			// other components.
			if (container != null)
				container.Add(this);
			this.InitializeClass();
		}

		#endregion

		#region Protected members

		/// <summary>
		/// The flag is set before any teardown, so a second call does nothing. DoAddinBeginShutdown
		/// depends on this because it calls Dispose itself, and the container may call it again
		/// later.
		/// </summary>
		protected override void Dispose(bool disposing) {
			if (!this.disposed) {

				this.disposed = true;

				// Design-time instances never built the runtime objects, so they skip the runtime
				// teardown.
				if (!DesignMode) {
					this.FullFinalizeClass();
				}

				if (disposing) {
					//Release the managed resources you added in this derived class here.
					if (components != null) {
						components.Dispose();
					}
				}

				base.Dispose(true);
			}
		}
		#endregion

		#region Finalization

		private void SetCallingAssembly(Assembly assembly) {
			Log.AddMessage("SetCallingAssembly");
			this.callingAssembly = assembly;
		}

		private void ReleaseCallingAssembly() {
			Log.AddMessage("ReleaseCallingAssembly");
			this.callingAssembly = null;
		}

		#region Create/Dispose Items member

		/// <summary>
		/// Items exists from construction onward, including at design time, so the designer can
		/// serialize it.
		/// </summary>
		private void CreateItems() {
			Log.AddMessage("CreateItems");
			this.items = new ADXPowerPointTaskPanesCollection(this);
		}

		private void DisposeItems() {
			if (this.items != null) {
				Log.AddMessage("DisposeItems");
				this.items.Dispose();
				this.items = null;
			}
		}
		#endregion

		/// <summary>
		/// Only one exception manager is kept for the process. If one already exists it is left in
		/// place and a warning is logged, so a second manager does not replace the first one's
		/// error routing.
		/// </summary>
		private void CreateExceptionManager() {
			if (!DesignMode) {
				Log.AddMessage("CreateExceptionManager");
				if (ExceptionManager.Instance == null) {
					ExceptionManager.Instance = new ADXXPPExceptionManager(this);
				}
				else {
					Log.AddWarning("ExceptionManager.Instance != null");
				}
			}
		}

		private void DisposeExceptionManager() {
			if (ExceptionManager.Instance != null) {
				Log.AddMessage("DisposeExceptionManager");
				ExceptionManager.Instance.Dispose();
				ExceptionManager.Instance = null;
			}
		}

		/// <summary>
		/// Like the exception manager, this is a process-wide singleton. It is created only when
		/// none exists.
		/// </summary>
		private void CreateAdxAppWindowBehaviour() {
			if (AdxAppWindowBehaviour.Singleton == null) {
				AdxAppWindowBehaviour.Singleton = new AdxPowerPointAppWindowBehaviour();
			}
			else {
				Log.AddWarning("AdxAppWindowBehaviour.Singleton != null");
			}
		}
		private void DisposeAdxAppWindowBehaviour() {
			AdxAppWindowBehaviour.DisposeSingleton();
		}

		#region Create/Dispose PowerPointEvents member

		/// <summary>
		/// Requires PowerPointApplication to be set, because the connector attaches the event sink
		/// to the application's COM object. DoAddinInitialize calls this only after it has checked
		/// that the wrapper exists.
		/// </summary>
		private void CreatePowerPointEvents() {
			Log.AddMessage("CreatePowerPointEvents");
			this.powerPointApplicationEventsImpl = new PowerPointApplicationEvents(this);
			this.powerPointApplicationConnector = new ConnectionPointConnector(this.powerPointApplicationEventsImpl, this.PowerPointApplication.Object, new Guid(RequestedInterfaces.PowerPointAppEventsID));
		}
		/// <summary>
		/// Disconnects the connector before disposing the sink, so no event arrives at a disposed
		/// sink.
		/// </summary>
		private void DisposePowerPointEvents() {
			Log.AddMessage("DisposePowerPointEvents");
			if (this.powerPointApplicationConnector != null) {
				Log.AddMessage("powerPointApplicationConnector.Dispose();");
				this.powerPointApplicationConnector.Dispose();
				this.powerPointApplicationConnector = null;
			}
			if (this.powerPointApplicationEventsImpl != null) {
				Log.AddMessage("powerPointApplicationEvents.Dispose();");
				this.powerPointApplicationEventsImpl.Dispose();
				this.powerPointApplicationEventsImpl = null;
			}
		}
		#endregion

		#region Create/Dispose AddinModuleWrapper member

		private void CreateAddinModuleWrapper(object AddinModule) {
			Log.AddMessage("CreateAddinModuleWrapper");
			this.addinModuleWrapper = new AddinModuleWrapper(AddinModule);
		}

		private void DisposeAddinModuleWrapper() {
			Log.AddMessage("DisposeAddinModuleWrapper");
			if (this.addinModuleWrapper != null) {
				this.addinModuleWrapper.Dispose();
				this.addinModuleWrapper = null;
			}
		}
		#endregion

		#region Create/Dispose Hook member

		/// <summary>
		/// Runs once; a second call does nothing while a hook exists. It reads
		/// receiverWindow.Handle, so CreateReceiverWindow must run first. It reads AddinModule, so
		/// the owner must still be set.
		/// </summary>
		private void InitHook() {
			if (this.powerPointHook == null) {
				var useUnmanagedHook = Utils.EnableUnmanagedHooks(this.AddinModule);

        RegistrySettings.Load(AddinModuleWrapper.GetRegistryKeyName(this.AddinModule));

        // The hook gets the receiver window's handle, which is the window whose messages
        // CreateReceiverWindow routes to the close-button, visibility and command handlers.
        powerPointHook = new ADXPPHook((int)PowerPointVersion, this.receiverWindow.Handle, useUnmanagedHook);

				PowerPointHook.DPIChanged += this.OnHookDPIChanged;

				if (useUnmanagedHook) {
					// A failed subscription is only logged. The managed hook created above stays
					// in place and keeps working.
					try {
						powerPointHook.SubscribeToUnmanaged(this.AddinModule);
					}
					catch (Exception e) {
						Log.AddException(e.Message, "InitHook");
					}
				}
			}
		}

		/// <summary>
		/// Forwards a DPI change from the hook to every pane instance of every item. Null entries
		/// in an item's instance list are skipped.
		/// </summary>
		private void OnHookDPIChanged(IntPtr hwnd, int dpi) {
			foreach (ADXPowerPointTaskPanesCollectionItem ppi in Items) {
				foreach (ADXPowerPointTaskPane tp in ppi.TaskPaneInstances) {
					tp?.PerformDPI(hwnd, dpi);
				}
			}
		}

		/// <summary>
		/// Must run before ReleaseOwner. UnsubscribeFromUnmanaged is given AddinModule, which
		/// becomes null once the module wrapper is disposed.
		/// </summary>
		private void DisposeHook() {
			if (this.powerPointHook != null) {
				Log.AddMessage("DisposeHook");
				this.powerPointHook.UnsubscribeFromUnmanaged(this.AddinModule);
				PowerPointHook.DPIChanged -= this.OnHookDPIChanged;
				this.powerPointHook.Dispose();
				this.powerPointHook = null;
			}
		}
		#endregion

		#region Create/Dispose PowerPointApplicationWrapper member
		/// <summary>
		/// Creates the wrapper only when the host is PowerPoint. Otherwise the field stays null,
		/// and DoAddinInitialize stops on that null.
		/// </summary>
		private void CreatePowerPointApplicationWrapper() {
			if (this.AddinModuleWrapper.HostType == (int)HostType.vtPowerPoint) {
				Log.AddMessage("CreatePowerPointApplicationWrapper");
				this._powerPointApplication = new PowerPointApplicationWrapper(this.AddinModuleWrapper.HostApplication);
			}
		}

		private void DisposePowerPointApplicationWrapper() {
			Log.AddMessage("DisposePowerPointApplicationWrapper");
			if (this._powerPointApplication != null) {
				Log.AddMessage("DisposePowerPointApplicationWrapper");
				this._powerPointApplication.Dispose();
				this._powerPointApplication = null;
			}
		}
		#endregion

		#region Create/Dispose ReceiverWindow member
		/// <summary>
		/// Registers three message handlers on the window. Their handle reaches panes through
		/// AppWindowProp.ReceiverHandle in ShowForm, and reaches the hook in InitHook.
		/// </summary>
		private void CreateReceiverWindow() {
			Log.AddMessage("CreateReceiverWindow");
			this.receiverWindow = new ADXXReceiverWindow("ADXPpReceiverWindowCaption");
			this.receiverWindow.AddMessage(SubclassMessages.msgAdxCloseButtonClick.GetReceiver(this.OnRegionCloseButtonClick));
			this.receiverWindow.AddMessage(SubclassMessages.msgHostVisibleChanging.GetReceiver(this.OnHostVisibleChange));
			this.receiverWindow.AddMessage(SubclassMessages.msgAdxCommand.GetReceiver(this.OnCustomCommand));
		}
		private void DisposeReceiverWindow() {
			if (this.receiverWindow != null) {
				Log.AddMessage("DisposeReceiverWindow");
				this.receiverWindow.Dispose();
				this.receiverWindow = null;
			}
		}
		#endregion

		#region Create/Dispose AddinModuleEvents member

		/// <summary>
		/// Requires the module wrapper from SetOwner. The sink is attached to the module's COM
		/// object, and the add-in's initialize, startup and shutdown notifications reach the Do...
		/// methods through it.
		/// </summary>
		private void CreateAddinModuleEvents() {
			Log.AddMessage("CreateAddinModuleEvents");
			this.addinModuleEvents = new AddinEvents(this);
			this.addinModuleConnector = new ConnectionPointConnector(this.addinModuleEvents, this.AddinModuleWrapper.AddinModuleObj, new Guid(RequestedInterfaces.AddinEventsID));
		}

		private void DisposeAddinModuleEvents() {
			Log.AddMessage("DisposeAddinModuleEvents");
			if (this.addinModuleConnector != null) {
				Log.AddMessage("DisposeAddinModuleConnector");
				this.addinModuleConnector.Dispose();
				this.addinModuleConnector = null;
			}
			if (this.addinModuleEvents != null) {
				Log.AddMessage("DisposeAddinModuleEvents");
				this.addinModuleEvents.Dispose();
				this.addinModuleEvents = null;
			}
		}
		#endregion

		/// <summary>
		/// The calling assembly and the module wrapper are released before the module events are
		/// disconnected.
		/// </summary>
		private void ReleaseOwner() {
			using (new LogIndent("ReleaseOwner")) {
				this.ReleaseCallingAssembly();
				this.DisposeAddinModuleWrapper();
				this.DisposeAddinModuleEvents();
			}
		}

		/// <summary>
		/// Builds only what is needed at design time as well as at run time. Everything tied to the
		/// host waits for DoAddinInitialize.
		/// </summary>
		private void InitializeClass() {
			this.CreateItems();
			this.CreateExceptionManager();
			this.CreateAdxAppWindowBehaviour();
		}

		/// <summary>
		/// Items go first so that panes are disposed while the receiver window, hook and
		/// application wrapper still exist. DisposeHook comes before ReleaseOwner, and application
		/// events come after it. A failure anywhere stops the remaining steps and is handed to
		/// ExceptionManager.ProcessError.
		/// </summary>
		private void FullFinalizeClass() {
			Log.AddMessage("FullFinalizeClass");
			try {
				this.DisposeItems();
				if (!DesignMode) {
					this.DisposeReceiverWindow();
					this.DisposeHook();
					this.ReleaseOwner();
					this.DisposePowerPointEvents();
					this.DisposePowerPointApplicationWrapper();
				}
				this.DisposeExceptionManager();
				this.DisposeAdxAppWindowBehaviour();
				ParkingWindow.Dispose();
			}
			catch (Exception e) {
				ExceptionManager.ProcessError(e, this, GetType().Name + "." + MethodBase.GetCurrentMethod().Name);
			}
		}
		#endregion

		#region Public methods

		[Description("This member supports the Add-in Express infrastructure and is not intended to be used directly from your code.")]
		public void SetOwner(object AddinModule) {
			try {
				if (!DesignMode) {
					Log.AddSystemInfo("Start Time: " + DateTime.Now.ToString());
					Log.AddSystemInfo(Globals.ProductVersionAndPackage());
					Log.AddMessage("SetOwner");
					if (AddinModule == null) {
						throw new ArgumentException("Can not initialize owner to null");
					}
					if (this.AddinModuleWrapperInitialized) {
						throw new Exception("Effort set initialized owner");
					}
					this.CreateAddinModuleWrapper(AddinModule);
					if (!this.AddinModuleWrapper.CheckAddinModuleTypeCompatibility("ADXAddinModule", "ADXPowerPointModule", "ADXPowerPointAddin", "ADXAddin")) {
						this.DisposeAddinModuleWrapper();
						return;
					}
					// Records the assembly whose code called SetOwner, as the CLR reports it at
					// this point. CallingAssembly exposes it later.
					this.SetCallingAssembly(Assembly.GetCallingAssembly());
					this.CreateAddinModuleEvents();
				}
			}
			catch (Exception e) {
				ExceptionManager.ProcessError(e, this, GetType().Name + "." + MethodBase.GetCurrentMethod().Name);
			}
		}
		#endregion

		#region Public properties

		/// <summary>
		/// A control of the host program that shown panes are docked into (at their Position); with none
		/// set, a shown pane is a window of its own.
		/// </summary>
		public static System.Windows.Forms.Control DockHost {
			get { return ParkingWindow.DockHost; }
			set { ParkingWindow.DockHost = value; }
		}

		[Browsable(false)]
		[Description("Returns the add-in module the component is located on.")]
		public object AddinModule {
			// Null until SetOwner has succeeded, and null again after ReleaseOwner.
			get {
				if (this.AddinModuleWrapper != null) {
					return this.AddinModuleWrapper.AddinModuleObj;
				}
				else {
					return null;
				}
			}
		}

		[Browsable(false)]
		[Description("Returns a reference to PowerPoint.Application (a COM object).")]
		public object PowerPointAppObj {
			// Null before DoAddinInitialize, when the host is not PowerPoint, and after disposal.
			get {
				if (this.PowerPointApplication != null) {
					return this.PowerPointApplication.Object;
				}
				else {
					return null;
				}
			}
		}

		[Description("A collection of items that manage form embedding. Every item (of the ADXPowerPointTaskPanesCollectionItem type) specifies the form to be embedded as well as the position and other aspects of form embedding.")]
		[SupportedInVisualDesigner()]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Content)]
		public ADXPowerPointTaskPanesCollection Items {
			get {
				return this.items;
			}
			set {
				this.items = value;
			}
		}

		/// <summary>
		/// Gets or sets the visual style of PowerPoint task panes.
		/// </summary>
		[Category("Add-in Express")]
		[Description("Gets or sets the visual style of PowerPoint task panes.")]
		[DefaultValue(ADXPowerPointVisualStyle.Office2007Plus)]
		public ADXPowerPointVisualStyle VisualStyle {
			get { return this.visualStyle; }
			set { this.visualStyle = value; }
		}
		#endregion

		#region Events

		[Category("Add-in Express")]
		[Description("Occurs before the PowerPoint TaskPanes Manager is initialized.")]
		public event ADXInitializeEventHandler ADXInitialize;

		[Category("Add-in Express")]
		[Description("Occurs before a form instance (of the ADXPowerPointTaskPane Type) is created. Allows preventing the creation of the instance. ")]
		public event ADXBeforeTaskPaneInstanceCreateEventHandler ADXBeforeTaskPaneInstanceCreate;

		[Category("Add-in Express")]
		[Description("Occurs when the ADXPowerPointTaskPanesManager generates an exception.")]
		public event ADXErrorEventHandler ADXError;
		#endregion

		#region Internal members
		/// <summary>
		/// Maps each of the four sides to the flag of the same name. Unknown, and any value outside
		/// the enum, map to Unknown.
		/// </summary>
		internal static ADXPowerPointAllowedDropPositions ConvertPositionToAllowedDropPosition(ADXPowerPointTaskPanePosition Position) {
			switch (Position) {
				case ADXPowerPointTaskPanePosition.Bottom:
					return ADXPowerPointAllowedDropPositions.Bottom;
				case ADXPowerPointTaskPanePosition.Left:
					return ADXPowerPointAllowedDropPositions.Left;
				case ADXPowerPointTaskPanePosition.Right:
					return ADXPowerPointAllowedDropPositions.Right;
				case ADXPowerPointTaskPanePosition.Top:
					return ADXPowerPointAllowedDropPositions.Top;
				case ADXPowerPointTaskPanePosition.Unknown:
					return ADXPowerPointAllowedDropPositions.Unknown;
				default:
					return ADXPowerPointAllowedDropPositions.Unknown;
			}
		}

		/// <summary>
		/// Only items that allow drag and drop restore a saved position, so fixed items keep the
		/// Position they were given.
		/// </summary>
		internal void LoadPositionsFromRegistry() {
			foreach (ADXPowerPointTaskPanesCollectionItem Item in this.Items) {
				if (Item.IsDragDropAllowed) {
					Item.LoadPositionFromRegistry();
				}
			}
		}

		/// <summary>
		/// Tests the four sides in the order Bottom, Left, Right, Top. It returns true as soon as a
		/// side is allowed by the item and its layout equals WindowLayout. For example, with Left
		/// and Right allowed and WindowLayout Right, Bottom fails the flag test, Left passes it but
		/// its layout differs, and Right matches.
		/// </summary>
		internal bool CheckAllowedDropPosition(ADXPowerPointTaskPanesCollectionItem Item, ADXWindowLayout WindowLayout) {
			if (CompareAllowedDropPositionsAndWindowLayout(Item, WindowLayout, ADXPowerPointAllowedDropPositions.Bottom)) return true;
			else if (CompareAllowedDropPositionsAndWindowLayout(Item, WindowLayout, ADXPowerPointAllowedDropPositions.Left)) return true;
			else if (CompareAllowedDropPositionsAndWindowLayout(Item, WindowLayout, ADXPowerPointAllowedDropPositions.Right)) return true;
			else if (CompareAllowedDropPositionsAndWindowLayout(Item, WindowLayout, ADXPowerPointAllowedDropPositions.Top)) return true;
			else return false;
		}

		internal bool CompareAllowedDropPositionsAndWindowLayout(ADXPowerPointTaskPanesCollectionItem Item, ADXWindowLayout WindowLayout, ADXPowerPointAllowedDropPositions AllowedDropPosition) {
			// A flag test: for Left|Top and AllowedDropPosition Left, the AND gives Left, which
			// equals Left, so the side counts as allowed.
			if ((Item.AllowedDropPositions & AllowedDropPosition) == AllowedDropPosition) {
				ADXWindowLayout Layout = GetADXWindowLayout(AllowedDropPosition);
				if (Layout == WindowLayout) {
					return true;
				}
			}
			return false;
		}

		/// <summary>
		/// Only the four single sides have a layout. Unknown or a combined value throws, so callers
		/// must pass one side, as CheckAllowedDropPosition does.
		/// </summary>
		internal ADXWindowLayout GetADXWindowLayout(ADXPowerPointAllowedDropPositions AllowedDropPosition) {
			switch (AllowedDropPosition) {
				case ADXPowerPointAllowedDropPositions.Top:
					return ADXWindowLayout.Top;
				case ADXPowerPointAllowedDropPositions.Bottom:
					return ADXWindowLayout.Bottom;
				case ADXPowerPointAllowedDropPositions.Right:
					return ADXWindowLayout.Right;
				case ADXPowerPointAllowedDropPositions.Left:
					return ADXWindowLayout.Left;
				default:
					throw new Exception("GetAdxLayout: The ADXWindowLayout is not found.");
			}
		}

		/// <summary>
		/// Only the PPMain item type is mapped, and an unrecognised layout gives Unknown. Any other
		/// item type reaches the throw.
		/// </summary>
		internal ADXPowerPointTaskPanePosition GetPosition(AdxItemType ItemType, ADXWindowLayout WindowLayout) {
			switch (ItemType) {
				case AdxItemType.PPMain:
					switch (WindowLayout) {
						case ADXWindowLayout.Bottom:
							return ADXPowerPointTaskPanePosition.Bottom;
						case ADXWindowLayout.Left:
							return ADXPowerPointTaskPanePosition.Left;
						case ADXWindowLayout.Right:
							return ADXPowerPointTaskPanePosition.Right;
						case ADXWindowLayout.Top:
							return ADXPowerPointTaskPanePosition.Top;
						default:
							return ADXPowerPointTaskPanePosition.Unknown;
					}
			}
			throw new Exception("GetPosition: The ADXPowerPointTaskPanePosition is not found.");
		}

		/// <summary>
		/// Reads an int named after the position, such as "Left" followed by ADXForm.SizeKeyValue,
		/// from the shared key. A missing value, or one stored as another type, gives 0.
		/// </summary>
		internal int GetPositionSize(ADXPowerPointTaskPanePosition Position) {
			object Value = null;
			RegistryKey AdxKey = AdxRegistryKey();
			if (AdxKey != null) {
				Value = AdxKey.GetValue(Position.ToString() + ADXForm.SizeKeyValue, 0);
				if (Value != null && Value is int) return (int)Value;
				AdxKey.Close();
			}
			return 0;
		}

		/// <summary>
		/// CreateSubKey opens each level of the path under the current user's hive and creates it
		/// if missing, so the chain yields a key even on first run.
		/// </summary>
		internal static RegistryKey AdxRegistryKey() {
			return Registry.CurrentUser.CreateSubKey("Software").CreateSubKey("Microsoft").CreateSubKey("Office").CreateSubKey("PowerPoint").CreateSubKey("AddIns").CreateSubKey(Globals.ADXPPForm);
		}

		/// <summary>
		/// Per-add-in counterpart of AdxRegistryKey, under the add-in's own key. Returns null when
		/// there is no owner or the add-in has no key.
		/// </summary>
		internal RegistryKey AdxLocalRegistryKey() {
			if (this.AddinModule != null) {
				RegistryKey AddinKey = AddinModuleWrapper.GetRegistryKey(this.AddinModule);
				if (AddinKey != null) {
					return AddinKey.CreateSubKey(Globals.ADXPPForm);
				}
			}
			return null;
		}

		/// <summary>
		/// A pane that is already visible is left alone. Otherwise the context for the current
		/// state is built here and passed to ShowForm.
		/// </summary>
		internal void TryShow(ADXPowerPointTaskPane form) {
			if (!form.Visible) {
				using (PowerPointContextArgs ContextArgs = new PowerPointContextArgs(this)) {
					this.ShowForm(form.Item, ContextArgs);
				}
			}
		}

		/// <summary>
		/// Returns null when an ADXBeforeTaskPaneInstanceCreate handler cancels, and ShowForm then
		/// shows nothing. A handler may also change TaskPaneClassType before the pane is created.
		/// If creation itself yields null, it throws, and ShowForm's catch reports that.
		/// </summary>
		internal ADXPowerPointTaskPane CreateTaskPaneInstance(ADXPowerPointTaskPanesCollectionItem Item, IntPtr HostHandle) {
			ADXPowerPointTaskPane RetValue = null;
			using (ADXBeforeTaskPaneInstanceCreateEventArgs adx = new ADXBeforeTaskPaneInstanceCreateEventArgs(Item)) {
				this.OnADXBeforeFormInstanceCreate(adx);
				if (!adx.Cancel) {
					DPIAwareAPI.SetThreadDPIContext(HostHandle);
					RetValue = Item.CreateTaskPane(adx.TaskPaneClassType);
					if (RetValue == null) {
						Log.AddWarning(string.Format("A {0} task pane has not been created.", Item.AssemblyTaskPaneClassName));
						throw new Exception(string.Format("A {0} task pane has not been created.", Item.TaskPaneClassName));
					}
				}
			}
			return RetValue;
		}

		internal void ShowForm(ADXPowerPointTaskPanesCollectionItem Item, PowerPointContextArgs ContextArgs) {
			Log.AddMessage("DoShowForm");
			// An item is shown only with a known position, a pane class name and Enabled set. For
			// example, an item disabled by the close button handler is skipped here.
			bool PropertiesIsSetToShowUpForm = ((Item.Position != ADXPowerPointTaskPanePosition.Unknown) && (Item.TaskPaneClassName.Length > 0) && Item.Enabled);
			if (!PropertiesIsSetToShowUpForm) {
				Log.AddMessage("!PropertiesIsSetToShowUpForm");
			}
			else {
				try {
					AppWindowProperty AppWindowProp = new AppWindowProperty();
					// The item fills in the target window for this context. A zero WindowHandle
					// means there is nothing to attach to, and the item is skipped.
					Item.SetAppWindowProperty(ContextArgs, ref AppWindowProp);
					AppWindowProp.ReceiverHandle = this.ReceiverWindowHandle;
					if (AppWindowProp.WindowHandle != IntPtr.Zero) {
						DPIAwareAPI.SetThreadDPIContext(AppWindowProp.HostHandle);
						// One pane instance is kept per item and host window: an existing instance
						// is reused, and a new one is made only when none is found.
						ADXPowerPointTaskPane ExistingForm = Item.FindForm(ContextArgs.HostHandle);
						if (ExistingForm == null) ExistingForm = this.CreateTaskPaneInstance(Item, ContextArgs.HostHandle);
						if (ExistingForm != null) {
							ExistingForm.SetHostHandle(ContextArgs.HostHandle);
							if (this.CheckDocumentWindow(AppWindowProp.WindowHandle)) {
								// A pane the developer hid, one already visible, or one injected
								// already is not shown again, so repeated activation does not show
								// it twice and a pane closed with the close button stays closed.
								if (!ExistingForm.Visible && !ExistingForm.IsHiddenByDeveloper && !ExistingForm.Injected) {
									ExistingForm.SetContext(ContextArgs, AppWindowProp);
									ExistingForm.AdxPPShow(AppWindowProp, true);
								}
							}
						}
					}
				}
				catch (Exception e) {
					ExceptionManager.ProcessError(e, this, GetType().Name + "." + MethodBase.GetCurrentMethod().Name);
				}
			}
		}

		internal bool CheckDocumentWindow(IntPtr appWindow) {
			// Without window classes (GetClassName gives nothing) no child can be found by class, and
			// every app window counts as a document window.
			if ((int)PowerPointVersion < (int)ADXPowerPointVersion.v2010 || WindowsAPI.GetClassName(appWindow).Length == 0)
				return true;
			else
				return Utils.FindChildWindow(appWindow, string.Empty, "mdiClass", string.Empty, false) != IntPtr.Zero;
		}

		internal void ShowForms(PowerPointContextArgs Context) {
			foreach (ADXPowerPointTaskPanesCollectionItem Item in this.Items) {
				this.ShowForm(Item, Context);
			}
		}

		/// <summary>
		/// Returns the first pane in any item whose window handle matches, or null when none
		/// matches.
		/// </summary>
		internal ADXPowerPointTaskPane FindFormByHandle(IntPtr formHandle) {
			for (int i = 0; i < this.Items.Count; i++) {
				foreach (ADXPowerPointTaskPane tp in this.Items[i].TaskPaneInstances) {
					if (tp.Handle == formHandle) {
						return tp;
					}
				}
			}
			return null;
		}

		internal delegate void GetTaskPaneInstanceAction(ADXPowerPointTaskPanesCollectionItem item, ADXPowerPointTaskPane form);

		/// <summary>
		/// Passing a null action does nothing, and null slots in an instance list are skipped. The
		/// count is read on each pass, so the loop reflects the list as it is at that moment.
		/// </summary>
		internal void EnumTaskPaneInstances(GetTaskPaneInstanceAction action) {
			if (action == null)
				return;
			foreach (ADXPowerPointTaskPanesCollectionItem item in this.Items) {
				for (int i = 0; i < item.TaskPaneInstances.Count; i++) {
					ADXPowerPointTaskPane form = item.TaskPaneInstances[i];
					if (form != null)
						action(item, form);
				}
			}
		}

		internal AdxItemType GetAdxItemType(ADXPowerPointTaskPanesCollectionItem Item) {
			return AdxItemType.PPDocument;
		}
		/// <summary>
		/// Ignores ItemType and maps Position to the layout of the same side. Unknown throws.
		/// </summary>
		internal ADXWindowLayout GetAdxLayout(ADXPowerPointTaskPanesCollectionItem Item, AdxItemType ItemType) {
			switch ((int)Item.Position) {
				case (int)ADXPowerPointTaskPanePosition.Top:
					return ADXWindowLayout.Top;
				case (int)ADXPowerPointTaskPanePosition.Bottom:
					return ADXWindowLayout.Bottom;
				case (int)ADXPowerPointTaskPanePosition.Right:
					return ADXWindowLayout.Right;
				case (int)ADXPowerPointTaskPanePosition.Left:
					return ADXWindowLayout.Left;
				default:
					throw new Exception("GetAdxLayout: The accordance not found.");
			}
		}

		/// <summary>
		/// Builds a context from the currently active presentation and window; either may be null
		/// and is passed on as null. The wrappers are disposed in the finally block only after
		/// DoWindowActivate has finished with them.
		/// </summary>
		internal void ProcessShowTaskPanes() {
			object PresentationObj = null;
			object WindowObj = null;
			PresentationWrapper Presentation = this._powerPointApplication.GetActivePresentation();
			DocumentWindowWrapper DocumentWindow = this._powerPointApplication.GetActiveWindow();
			try {
				if (Presentation != null) {
					PresentationObj = Presentation.Object;
				}
				if (DocumentWindow != null) {
					WindowObj = DocumentWindow.Object;
				}
				using (PowerPointContextArgs ContextArgs = new PowerPointContextArgs(this, PresentationObj, WindowObj)) {
					this.DoWindowActivate(ContextArgs);
				}
			}
			finally {
				if (Presentation != null) {
					Presentation.Dispose();
				}
				if (DocumentWindow != null) {
					DocumentWindow.Dispose();
				}
			}
		}

		/// <summary>
		/// Runs when the add-in initializes. The steps are ordered: the application wrapper must
		/// exist before the version and events can be used, the receiver window before the hook,
		/// and positions are loaded before ADXInitialize handlers and the first show. The finally
		/// block runs on the early returns too, so WasAddinInitialize becomes true even when the
		/// host is not PowerPoint.
		/// </summary>
		internal void DoAddinInitialize(object sender, System.EventArgs ea) {
			Log.AddMessage("DoAddinInitialize");
			try {
				ObroVik.Extensions.Log.AddinName = AddinModuleWrapper.GetAddinName(this.AddinModule);
				State.Restore();
				State.isAddinInitialize = true;
				this.CreatePowerPointApplicationWrapper();
				if (this._powerPointApplication == null) {
					Log.AddMessage("This application is not PowerPoint");
					return;
				}
				// An unknown version stops setup after the application wrapper is created and
				// before anything else is built.
				if (this.PowerPointVersion == ADXPowerPointVersion.vUnknown)
					return;
				this.LoadPositionsFromRegistry();
				this.OnADXInitialize();
				this.CreateReceiverWindow();
				this.CreatePowerPointEvents();
				this.InitHook();
				this.ProcessShowTaskPanes();
			}
			catch (Exception e) {
				ExceptionManager.ProcessError(e, this, GetType().Name + "." + MethodBase.GetCurrentMethod().Name);
			}
			finally {
				State.isAddinInitialize = false;
				State.WasAddinInitialize = true;
			}
		}

		/// <summary>
		/// Does nothing further when the PowerPoint version is unknown.
		/// </summary>
		internal void DoAddinStartupComplete(object sender, EventArgs ea) {
			Log.AddMessage("DoAddinStartupComplete");
			if (this.PowerPointVersion == ADXPowerPointVersion.vUnknown)
				return;
			System.Windows.Forms.Form form = new System.Windows.Forms.Form();
			form.Dispose();
		}

		/// <summary>
		/// isShutdown is true only while the forms are deleted. It is cleared again before Dispose,
		/// which then tears down the rest through FullFinalizeClass.
		/// </summary>
		internal void DoAddinBeginShutdown(object sender, EventArgs e) {
			Log.AddMessage("DoAddinBeginShutdown");
			try {
				State.isShutdown = true;
				this.DeleteAllForms();
			}
			finally {
				State.isShutdown = false;
				this.Dispose();
			}
		}

		internal void DoAddinFinalize(object sender, EventArgs e) {
			Log.AddMessage("DoAddinFinalize");
		}

		/// <summary>
		/// Each item drops the pane instances whose host window no longer exists, before panes are
		/// shown for a new context.
		/// </summary>
		private void DeleteFormsForNotVisibleHostHandle() {
			Log.AddMessage("DeleteFormsForNotVisibleHostHandle");
			for (int i = 0; i < this.Items.Count; i++) {
				this.Items[i].DeleteFormsForNotExistingHostHandle();
			}
		}

		/// <summary>
		/// Window updates are locked during showing, which happens only before 2010 (see
		/// AdxLockWindowUpdate). Passing IntPtr.Zero in the finally block unlocks again even if
		/// showing throws.
		/// </summary>
		internal void DoProcessContextWindow(PowerPointContextArgs contextArgs) {
			this.DeleteFormsForNotVisibleHostHandle();
			ParkingWindow.Initialize(contextArgs.HostHandle);
			try {
				this.AdxLockWindowUpdate(contextArgs.HostHandle);
				this.ShowForms(contextArgs);
			}
			finally {
				this.AdxLockWindowUpdate(IntPtr.Zero);
			}
		}

		internal void DoProtectedWindowAactivate(PowerPointContextArgs contextArgs) {
			Log.AddMessage("DoProtectedWindowAactivate");
			this.DoProcessContextWindow(contextArgs);
		}

		/// <summary>
		/// The first activation is always processed. After that, activations are processed only on
		/// 2010 and later, and on older versions they are ignored.
		/// </summary>
		internal void DoWindowActivate(PowerPointContextArgs contextArgs) {
			if (!this.WasFirstWindowActivateFlag) {
				this.WasFirstWindowActivateFlag = true;
				this.DoProcessContextWindow(contextArgs);
			}
			else {
        if ((int)PowerPointVersion >= (int)ADXPowerPointVersion.v2010)
        {
          this.DoProcessContextWindow(contextArgs);
        }
			}
		}

		internal void DoHideFormWhenWindowIsDestroyed(IntPtr HostHandle, IntPtr WindowHandle) {
			for (int i = 0; i < this.Items.Count; i++) {
				this.Items[i].HideFormsByHostHandle(HostHandle);
			}
		}

		/// <summary>
		/// Lets the pane's ADXCloseButtonClick handlers decide. CloseForm hides the pane and marks
		/// it hidden by the developer, so ShowForm will not show it again. DisableItem clears
		/// Enabled, so ShowForm skips the whole item from then on.
		/// </summary>
		internal IntPtr OnRegionCloseButtonClick(IntPtr formHandle, IntPtr param) {
			ADXPowerPointTaskPane RegionForm = FindFormByHandle(formHandle);
			try {
				using (ADXCloseButtonClickEventArgs adx = new ADXCloseButtonClickEventArgs()) {
					RegionForm.OnADXCloseButtonClick(adx);
					if (adx.CloseForm) {
						RegionForm.MarkHiddenByDeveloper(true);
						RegionForm.AdxPPHide(true);
					}
					if (adx.DisableItem) {
						RegionForm.Item.Enabled = false;
					}
				}
			}
			catch (Exception e) {
				ExceptionManager.ProcessError(e, this, GetType().Name + "." + MethodBase.GetCurrentMethod().Name);
			}
			return IntPtr.Zero;
		}

		/// <summary>
		/// A nonzero wParam triggers a full re-show for the active window. A zero value is ignored.
		/// </summary>
		internal IntPtr OnHostVisibleChange(IntPtr wParam, IntPtr hostHandle) {
			if (wParam != IntPtr.Zero)
				this.ProcessShowTaskPanes();
			return IntPtr.Zero;
		}
		IntPtr OnCustomCommand(IntPtr wParam, IntPtr lParam) {
			return IntPtr.Zero;
		}

		/// <summary>
		/// ADXError handlers see the exception first. Only when none sets Handled does it go on to
		/// ADXExceptionManager.DoError.
		/// </summary>
		internal void DoProcessError(Exception e, object sender, string whereHappened) {
			Log.AddWarning(string.Format("ProcessError {0}", whereHappened));
			using (ADXErrorEventArgs adx = new ADXErrorEventArgs(e)) {
				this.OnADXError(adx);
				if (!adx.Handled) {
					ADXExceptionManager.DoError(e, this, whereHappened);
				}
			}
		}

		/// <summary>
		/// Maps each known version to the frame window class name written below. Every other value,
		/// including vUnknown, throws.
		/// </summary>
		internal string WindowClassName {
			get {
				switch (PowerPointVersion) {
					case ADXPowerPointVersion.v2000:
						return "PP9FrameClass";
					case ADXPowerPointVersion.v2002:
						return "PP10FrameClass";
					case ADXPowerPointVersion.v2003:
						return "PP11FrameClass";
					case ADXPowerPointVersion.v2007:
						return "PP12FrameClass";
					case ADXPowerPointVersion.v2010:
						return "PPTFrameClass";
					case ADXPowerPointVersion.v2013:
					case ADXPowerPointVersion.v2016:
						return "PPTFrameClass";
					default:
						throw new Exception("Unknown PowerPoint version");
				}
			}
		}

		internal PowerPointApplicationWrapper PowerPointApplication {
			get { return this._powerPointApplication; }
		}

		/// <summary>
		/// vUnknown before DoAddinInitialize has created the application wrapper, or when the host
		/// is not PowerPoint. Several methods compare this value by its integer order.
		/// </summary>
		internal ADXPowerPointVersion PowerPointVersion {
			get {
				if (this.PowerPointApplication != null) {
					return this.PowerPointApplication.PowerPointVersion;
				}
				else {
					return ADXPowerPointVersion.vUnknown;
				}
			}
		}

		/// <summary>
		/// IntPtr.Zero when there is no application wrapper.
		/// </summary>
		internal IntPtr HostHandle {
			get {
				if (this.PowerPointApplication != null) {
					return this.PowerPointApplication.HostHandle;
				}
				else {
					return IntPtr.Zero;
				}
			}
		}

		internal Assembly CallingAssembly {
			get { return this.callingAssembly; }
		}

		/// <summary>
		/// Reads the shared static flag, so it reflects every instance in the process, not only
		/// this one.
		/// </summary>
		internal bool WasAddinInitialize {
			get { return State.WasAddinInitialize; }
		}

		ADXXReceiverWindow ReceiverWindow {
			get { return this.receiverWindow; }
		}

		internal IntPtr ReceiverWindowHandle {
			get { return this.receiverWindow != null ? this.receiverWindow.Handle : IntPtr.Zero; }
		}

		private bool AddinModuleWrapperInitialized {
			get { return this.addinModuleWrapper != null; }
		}

		private AddinModuleWrapper AddinModuleWrapper {
			get { return this.addinModuleWrapper; }
		}

		internal ADXPPHook PowerPointHook {
			get { return this.powerPointHook; }
		}
		#endregion

		#region System routine

		/// <summary>
		/// Two passes: first every item hides its forms that are not active, then every item hides
		/// all of its forms.
		/// </summary>
		private void HideAllForms() {
			for (int i = 0; i < this.Items.Count; i++) {
				this.Items[i].HideAllNotActiveForms();
			}
			for (int i = 0; i < this.Items.Count; i++) {
				this.Items[i].HideAllForms();
			}
		}

		/// <summary>
		/// Forms are hidden before they are deleted.
		/// </summary>
		private void DeleteAllForms() {
			this.HideAllForms();
			for (int i = 0; i < this.Items.Count; i++) {
				this.Items[i].DeleteAllForms();
			}
		}

		/// <summary>
		/// From 2010 on this does nothing and reports success. Before 2010 it uses the Win32
		/// LockWindowUpdate call, which allows only one locked window at a time and unlocks when
		/// given a null handle.
		/// </summary>
		private bool AdxLockWindowUpdate(IntPtr HwndLock) {
			if ((int)PowerPointVersion < (int)ADXPowerPointVersion.v2010)
				return WindowsAPI.APILockWindowUpdate(HwndLock);
			else
				return true;
		}

		private void OnADXBeforeFormInstanceCreate(ADXBeforeTaskPaneInstanceCreateEventArgs e) {
			// The handler list is copied to a local, so unsubscribing on another thread cannot
			// null it between the check and the call. Exceptions from handlers are handed to
			// ProcessError instead of propagating to the caller.
			ADXBeforeTaskPaneInstanceCreateEventHandler ADXEvent = ADXBeforeTaskPaneInstanceCreate;
			if (ADXEvent != null) {
				try {
					using (new ADXEventRaising("ADXBeforeTaskPaneInstanceCreate", EventOptions.LockRegionState)) {
						ADXEvent(this, e);
					}
				}
				catch (Exception ex) {
					ExceptionManager.ProcessError(ex, this, GetType().Name + "." + MethodBase.GetCurrentMethod().Name);
				}
			}
		}

		/// <summary>
		/// Raised during DoAddinInitialize, after positions are loaded and before the receiver
		/// window, events and hook exist.
		/// </summary>
		private void OnADXInitialize() {
			ADXInitializeEventHandler ADXEvent = ADXInitialize;
			if (ADXEvent != null) {
				try {
					using (ADXInitializeEventArgs adx = new ADXInitializeEventArgs()) {
						using (new ADXEventRaising("ADXInitialize", EventOptions.LockRegionState)) {
							ADXEvent(this, adx);
						}
					}
				}
				catch (Exception e) {
					ExceptionManager.ProcessError(e, this, GetType().Name + "." + MethodBase.GetCurrentMethod().Name);
				}
			}
		}

		/// <summary>
		/// Receives errors from DoProcessError. Handlers can set Handled to stop the default
		/// handling.
		/// </summary>
		private void OnADXError(ADXErrorEventArgs e) {
			ADXErrorEventHandler ADXEvent = ADXError;
			if (ADXEvent != null) {
				try {
					using (new ADXEventRaising("ADXError", EventOptions.LockRegionState)) {
						ADXEvent(this, e);
					}
				}
				catch (Exception ex) {
					ExceptionManager.ProcessError(ex, this, GetType().Name + "." + MethodBase.GetCurrentMethod().Name);
				}
			}
		}

		#endregion
	}
	#endregion
}
