using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Reflection;
using Microsoft.Win32;
using ObroVik.Extensions;

namespace ObroVik.PP
{
	/// <summary>
	/// Represents a collection of ADXPowerPointTaskPane that would be displayed over an active document window or embedded in Microsoft PowerPoint.
	/// </summary>
	[ToolboxItem(false)]
	[DesignTimeVisible(false)]
	[System.Runtime.InteropServices.ComVisible(false)]
    [Designer("ObroVik.PP.Design.ADXPowerPointTaskPanesItemDesigner, ObroVik.PP.2005.Design")]
    [System.ComponentModel.Design.Serialization.DesignerSerializer("ObroVik.PP.Design.ADXPowerPointTaskPanesCollectionItemCodeDomSerializer, ObroVik.PP.2005.Design", "System.ComponentModel.Design.Serialization.CodeDomSerializer, System.Design")]
    [ToolboxBitmap(typeof(ADXPowerPointTaskPanesCollectionItem), "ADXPowerPointTaskPanesCollectionItem.bmp")]
	public sealed class ADXPowerPointTaskPanesCollectionItem : Component
	{
		static ADXPowerPointTaskPanesCollectionItem()
		{
			Utils.UpdateTypeAttributes(typeof(ADXPowerPointTaskPanesCollectionItem));
		}
		#region ADXPowerPointTaskPanesCollectionItem INTERNAL_USE_ONLY

		internal bool disposed = false;
		
		#region Properties

		private bool isHiddenStateAllowed = true;
		private bool isNormalStateAllowed = true;
		private bool isMinimizedStateAllowed = true;

		private int splitterSize = 4;
		private ADXRegionState defaultRegionState = ADXRegionState.Normal;
		private bool restoreFromMinimizedState = false;

		private bool isDragDropAllowed = false;
		private bool useOfficeThemeForBackground = true;

		private ADXPowerPointAllowedDropPositions allowedDropPositions = ADXPowerPointAllowedDropPositions.Unknown;

		private ADXRegionBorderStyle _regionBorder = ADXRegionBorderStyle.FixedSingle;

		private ADXPowerPointCachedTaskPanesCollection taskPaneInstances = null;
		private ADXPowerPointTaskPanesCollection collection = null;

		private ADXPowerPointTaskPanePosition _position = ADXPowerPointTaskPanePosition.Unknown;
		private bool enabled = true;
		private bool alwaysShowHeader = false;
		private bool closeButtonOnHeader = false;

		private ADXPowerPointSplitter splitter = ADXPowerPointSplitter.Standard;
		private string tag = string.Empty;
		private string taskPaneClassName = "";

		private ADXPowerPointTaskPaneInstancesCollection taskPaneInstancesCollection = null;

		#endregion

		/// <summary>
		/// Component.DesignMode needs a site, and a new component has none, so this constructor
		/// always creates the instance lists.
		/// </summary>
		public ADXPowerPointTaskPanesCollectionItem()
		{
			if (!DesignMode)
			{
				CreateTaskPaneInstances();
			}
		}
		
		/// <summary>
		/// Adding to the container first gives the component a site, so DesignMode can be true by
		/// the time it is checked.
		/// </summary>
		public ADXPowerPointTaskPanesCollectionItem(IContainer container)
		{
			if (container != null)
			{
				container.Add(this);
			}
			if (!DesignMode)
			{
				CreateTaskPaneInstances();
			}
		}

		internal void SetCollection(ADXPowerPointTaskPanesCollection collection)
		{
			this.collection = collection;
		}
		
		internal void ReleaseCollection()
		{
			if (this.collection != null)
			{
				this.collection.Remove(this);
			}
			this.collection = null;
		}

		/// <summary>
		/// Order matters: detaching from the collection runs DeleteAllForms while the instance
		/// lists still exist, and only then are the lists disposed. The disposed flag stops the
		/// collection's Clear, or a second call, from repeating this.
		/// </summary>
		protected override void Dispose(bool disposing)
		{
			if (!this.disposed)
			{
				this.disposed = true;
				ReleaseCollection();
				DisposeTaskPaneInstances();
				base.Dispose(disposing);
			}
		}
		
		/// <summary>
		/// The public instances collection wraps the cached collection's Instances, so both are
		/// always created and disposed together.
		/// </summary>
		private void CreateTaskPaneInstances()
		{
			this.taskPaneInstances = new ADXPowerPointCachedTaskPanesCollection();
			this.taskPaneInstancesCollection = new ADXPowerPointTaskPaneInstancesCollection(this.taskPaneInstances.Instances);
		}

		private void DisposeTaskPaneInstances()
		{
			if (this.taskPaneInstances != null)
			{
				this.taskPaneInstances.Dispose();
				this.taskPaneInstances = null;
			}
			if (this.taskPaneInstancesCollection != null)
			{
				this.taskPaneInstancesCollection.Dispose();
				this.taskPaneInstancesCollection = null;
			}
		}
		
		/// <summary>
		/// Creates an instance of the ADXPowerPointTaskPane or finds existing an instance and shows it.
		/// </summary>
		[Browsable(false)]
		[Description("Creates an instance of the ADXPowerPointTaskPane or finds existing an instance and shows it.")]
		public void ShowTaskPane()
		{
			Log.AddMessage("ADXPowerPointTaskPane.CreateTaskPaneInstance");

			try
			{
				using (PowerPointContextArgs ContextArguments = new PowerPointContextArgs(this.FormsManager))
				{
					// A pane the developer hid is unmarked first, so ShowForm can display it again
					// for this host window. Errors are reported through ExceptionManager, not
					// thrown.
					ADXPowerPointTaskPane taskPane = FindForm(ContextArguments.HostHandle);
					if (taskPane != null)
					{
						taskPane.MarkHiddenByDeveloper(false);
					}
					FormsManager.ShowForm(this, ContextArguments);
				}
			}
			catch (Exception error)
			{
				ExceptionManager.ProcessError(error, this, this.GetType().Name + "." + MethodBase.GetCurrentMethod().Name);
			}
		}

		/// <summary>
		/// Returns the ADXPowerPointTaskPanesCollection which is the parent of the ADXPowerPointTaskPanesCollectionItem.
		/// </summary>
		[Browsable(false)]
		[Description("Returns the ADXPowerPointTaskPanesCollection which is the parent of the ADXPowerPointTaskPanesCollectionItem.")]
		public ADXPowerPointTaskPanesCollection Collection
		{
			get
			{
				return this.collection;
			}
		}

		/// <summary>
		/// Visible needs only a visible pane, and Active also needs the pane to be active. The pane
		/// must belong to the active window, either as the window itself or as its PowerPoint
		/// window. Returns null when none matches.
		/// </summary>
		internal ADXPowerPointTaskPane GetCurrentTaskPaneInstance(EmbeddedFormStates EmbeddedFormState)
		{
			IntPtr activeHandle = WindowsAPI.GetActiveWindow(Globals.PowerPointWindowClassName);
			foreach (ADXPowerPointTaskPane taskPane in this.TaskPaneInstances)
			{
				if (((EmbeddedFormState == EmbeddedFormStates.Visible) && (taskPane.Visible)) ||
					((EmbeddedFormState == EmbeddedFormStates.Active) && (taskPane.Visible) && (taskPane.Active)))
				{
					if ((activeHandle == taskPane.Handle) || (activeHandle == taskPane.CurrentPowerPointWindowHandle))
					{
						return taskPane;
					}
				}
			}
			return null;
		}

		/// <summary>
		/// Creates an instance of the ADXExcelTaskPane and shows it. If the instance exists, fires an exception.
		/// </summary>
		[Browsable(false)]
		[Description("Creates an instance of the ADXExcelTaskPane and shows it. If the instance exists, fires an exception.")]
		public ADXPowerPointTaskPane CreateTaskPaneInstance()
		{
			Log.AddMessage("ADXPowerPointTaskPane.CreateTaskPaneInstance");

			// There is at most one pane per host window: an existing one is reused, and only when
			// none exists is a new one created. Any error gives null.
			using (PowerPointContextArgs ContextArguments = new PowerPointContextArgs(this.FormsManager))
			{
				try
				{
					ADXPowerPointTaskPane taskPane = FindForm(ContextArguments.HostHandle);
					if (taskPane == null)
						taskPane = FormsManager.CreateTaskPaneInstance(this, ContextArguments.HostHandle);
					if (taskPane != null)
						taskPane.SetHostHandle(ContextArguments.HostHandle);

					return taskPane;
				}
				catch (Exception error)
				{
					ExceptionManager.ProcessError(error, this, this.GetType().Name + "." + MethodBase.GetCurrentMethod().Name);
					return null;
				}
			}
		}
		
		/// <summary>
		/// Returns the current ADXPowerPointTaskPane instance which is currently shown (or hidden).
		/// </summary>
        [Browsable(false)]
		[Description("Returns the current ADXPowerPointTaskPane instance which is currently shown (or hidden).")]
		public ADXPowerPointTaskPane TaskPaneInstance
		{
			// Returns null in design mode. Below version 14 the first instance is returned,
			// whatever window is active. From 14 on, the pane must match the active window.
			get
			{
				if (!DesignMode)
				{
					if (this.PowerPointVersion < (int)ADXPowerPointVersion.v2010)
					{
						if (taskPaneInstances.Count > 0)
						{
							return taskPaneInstances[0];
						}
						else
							return null;
					}
					else
					{
						IntPtr activeHandle = WindowsAPI.GetActiveWindow(FormsManager.WindowClassName);
						// When no window of the manager's class is active, the main window is
						// found through the active document window's caption instead.
						if (activeHandle == IntPtr.Zero)
						{
							DocumentWindowWrapper activeWindow = FormsManager.PowerPointApplication.GetActiveWindow();
							try
							{
								if (activeWindow != null)
								{
									activeHandle = Utils.FindMainWindowInProcess(WindowsAPI.GetDesktopWindow(), activeWindow.Caption, Utils.PowerPointWindowClass((int)FormsManager.PowerPointVersion), false);
								}
							}
							finally{
								// The wrapper is disposed even when the window search throws.
								if (activeWindow != null)
								{
									activeWindow.Dispose();
								}
							}
						}
						foreach (ADXPowerPointTaskPane taskPane in taskPaneInstances)
						{
							if ((activeHandle == taskPane.Handle) || (activeHandle == taskPane.CurrentPowerPointWindowHandle))
							{
								return taskPane;
							}
						}
						return null;
					}
				}
				else
				{
					return null;
				}
			}
		}

		/// <summary>
		/// Returns the collection of created TaskPane instances.
		/// </summary>
		[Browsable(false)]
		[Description("Returns the collection of created TaskPane instances.")]
		public ADXPowerPointTaskPaneInstancesCollection TaskPaneInstances
		{
			get { return this.taskPaneInstancesCollection; }
		}
		#endregion

		///<summary>
		/// Specifies the region in which an instance of the advanced task pane will be shown.
		/// The pane is defined in the TaskPaneClassName property. 
		///</summary>
		[DefaultValue(ADXPowerPointTaskPanePosition.Unknown)]
		[Browsable(true)]
		[Description("Specifies the region in which an instance of the advanced task pane will be shown. The pane is defined in the TaskPaneClassName property.")]
        [SupportedInVisualDesigner]
		public ADXPowerPointTaskPanePosition Position
		{
			get { return this._position; }
			set
			{
				// Work is done only on a real change. The new position joins the allowed drop
				// positions while drag-drop is on, and visible panes are re-shown there. The
				// registry is written only after the add-in has initialized.
				if (this._position != value)
				{
					this._position = value;
					this.AddCurrentPositionToAllowedDropPositions();

					if (!DesignMode)
					{
						this.FormsHideShow();
						if ((FormsManager != null) && (FormsManager.WasAddinInitialize))
						{
							this.SavePositionToRegistry();
						}
					}
				}
			}
		}

		///<summary>
		/// If False and an only instance of an ADXPowerPointTaskPane is shown in Position, the header isn't shown.
		///</summary>
		[DefaultValue(false)]
		[Browsable(true)]
		[Description("If False and an only instance of an ADXPowerPointTaskPane is shown in Position, the header isn't shown.")]
        [SupportedInVisualDesigner]
		public bool AlwaysShowHeader
		{
			get { return this.alwaysShowHeader; }
			set
			{
				if (this.alwaysShowHeader != value)
				{
					this.alwaysShowHeader = value;

					// The header stays on while drag-drop is allowed, the default state is
					// Minimized, or the close button is shown, so setting false is overridden in
					// those cases.
					if (IsDragDropAllowed)
					{
						alwaysShowHeader = true;
					}

					if (defaultRegionState == ADXRegionState.Minimized)
					{
						alwaysShowHeader = true;
					}
					if (this.closeButtonOnHeader)
					{
						alwaysShowHeader = true;
					}
				}
			}
		}

		///<summary>
		/// If true, the close button will be displayed for every instance of ADXPowerPointTaskPane which class name is specified in the TaskPaneClassName property.
		/// When the user clicks the button, the corresponding ADXPowerPointTaskPane fires the ADXCloseButtonClick event.
		///</summary>
		[DefaultValue(false)]
		[Browsable(true)]
		[Description("If true, the close button will be displayed for every instance of ADXPowerPointTaskPane which class name is specified in the TaskPaneClassName property. When the user clicks the button, the corresponding ADXPowerPointTaskPane fires the ADXCloseButtonClick event.")]
		public bool CloseButton
		{
			get { return this.closeButtonOnHeader; }
			set
			{
				if (this.closeButtonOnHeader != value)
				{
					this.closeButtonOnHeader = value;
					if (this.closeButtonOnHeader)
					{
						// Enabling the close button forces the header on, but disabling it leaves
						// the header as it is.
						this.AlwaysShowHeader = true;
					}
				}
			}
		}

		///<summary>
		/// If false, the hidden state will be unavailable through the user interface for the region showing an instance of ADXPowerPointTaskPane whose class name
		/// is specified in the TaskPaneClassName property.
		///</summary>
		[DefaultValue(true)]
		[Browsable(true)]
		[Description("If false, the hidden state will be unavailable through the user interface for the region showing an instance of ADXPowerPointTaskPane whose class name is specified in the TaskPaneClassName property.")]
		public bool IsHiddenStateAllowed
		{
			get { return this.isHiddenStateAllowed; }
			set
			{
				if (isHiddenStateAllowed != value)
				{
					// At least one of the three states must stay allowed. A request to disallow
					// the last one is ignored without error.
					if (!value && !isNormalStateAllowed && !isMinimizedStateAllowed)
						return;
					
					this.isHiddenStateAllowed = value;
					// The default state moves off the state just disallowed.
					if (!this.isHiddenStateAllowed && this.defaultRegionState == ADXRegionState.Hidden)
					{
						this.defaultRegionState = ADXRegionState.Minimized;
					}
				}
			}
		}
		
		///<summary>
		/// If false, the normal state is unavailable through the user interface in the minimized mode, and this property is set to false for other taskpanes in the same region too.
		///</summary>
		[DefaultValue(true)]
		[Browsable(true)]
		[Description("If false, the normal state is unavailable through the user interface in the minimized mode, and this property is set to false for other taskpanes in the same region too.")]
		public bool IsNormalStateAllowed
		{
			get { return this.isNormalStateAllowed; }
			set
			{
				if (isNormalStateAllowed != value)
				{
					if (!value && !isHiddenStateAllowed && !isMinimizedStateAllowed)
						return;
					
					this.isNormalStateAllowed = value;
					if (!this.isNormalStateAllowed && this.defaultRegionState == ADXRegionState.Normal)
					{
						this.defaultRegionState = ADXRegionState.Minimized;
					}
				}
			}
		}
		
		///<summary>
		/// If false, the Minimized state will be unavailable through the user interface for the region showing an instance of ADXPowerPointTaskPane
		/// whose class name is specified in the FormClassName property.
		///</summary>
		[DefaultValue(true)]
		[Browsable(true)]
		[Description("If false, the Minimized state will be unavailable through the user interface for the region showing an instance of ADXPowerPointTaskPane whose class name is specified in the FormClassName property.")]
		public bool IsMinimizedStateAllowed
		{
			get { return this.isMinimizedStateAllowed; }
			set
			{
				if (isMinimizedStateAllowed != value)
				{
					if (!value && !isHiddenStateAllowed && !isNormalStateAllowed)
						return;

					this.isMinimizedStateAllowed = value;
					// The default state moves off the state just disallowed.
					if (!this.isMinimizedStateAllowed && this.defaultRegionState == ADXRegionState.Minimized)
					{
						this.defaultRegionState = ADXRegionState.Normal;
					}
				}
			}
		}
		
		///<summary>
		/// Returns or sets the class name of an ADXPowerPointTaskPane instances of which will be created and shown by the ADXPowerPointTaskPanesCollectionItem.
		///</summary>
		[Editor("ObroVik.PP.Design.ADXPpProgIdEditor, ObroVik.PP.2005.Design", typeof(System.Drawing.Design.UITypeEditor))]
		[TypeConverter("ObroVik.PP.Design.ADXForCheckingPurposesConverter, ObroVik.PP.2005.Design")]
		[DefaultValue("")]
		[Browsable(true)]
		[Description("Returns or sets the class name of an ADXPowerPointTaskPane instances of which will be created and shown by the ADXPowerPointTaskPanesCollectionItem.")]
        [SupportedInVisualDesigner]
		public string TaskPaneClassName
		{
			get { return this.taskPaneClassName; }
			set
			{
				// Outside design mode, changing the class discards every existing pane, so panes
				// of the new class are created on the next show.
				if (!Globals.CompareADXStrings(this.taskPaneClassName, value))
				{
					Log.AddMessage("ADXPowerPointTaskPanesCollectionItem.SetFormClassName");
					this.taskPaneClassName = value;
					if (!DesignMode)
					{
						DeleteAllForms();
					}
				}
			}
		}
		
		///<summary>
		/// If false, no ADXPowerPointTaskPane instances will be created and shown.
		///</summary>
		[DefaultValue(true)]
		[Browsable(true)]
		[Description("If false, no ADXPowerPointTaskPane instances will be created and shown.")]
        [SupportedInVisualDesigner]
		public bool Enabled
		{
			get { return this.enabled; }
			set
			{
				// Toggling either way removes all existing panes.
				if (this.enabled != value)
				{
					Log.AddMessage("ADXPowerPointTaskPanesCollectionItem.SetEnabled");
					this.enabled = value;
					if (!DesignMode)
					{
						DeleteAllForms();
					}
				}
			}
		}
		
		///<summary>
		/// Specifies the splitter. If this property is set to None, the corresponding ADXPowerPointTaskPane can be resized programmatically.
		///</summary>
		[DefaultValue(ADXPowerPointSplitter.Standard)]
		[Browsable(true)]
		[Description("Specifies the splitter. If this property is set to None, the corresponding ADXPowerPointTaskPane can be resized programmatically.")]
		public ADXPowerPointSplitter Splitter
		{
			get { return this.splitter; }
			set 
			{ 
				Log.AddMessage("ADXPowerPointTaskPanesCollectionItem.SetSplitter");
				this.splitter = value; 
			}
		}
		
		///<summary>
		/// Returns or sets the splitter size for instances of an ADXPowerPointTaskPane specified in the TaskPaneClassName property.
		///</summary>
		[DefaultValue(4)]
		[Browsable(true)]
		[Description("Returns or sets the splitter size for instances of an ADXPowerPointTaskPane specified in the TaskPaneClassName property.")]
		public int SplitterSize
		{
			get { return this.splitterSize; }
			set
			{
				if (this.splitterSize != value)
				{
					this.splitterSize = value;
					// The value is clamped to 4..20 after storing, so 25 becomes 20 and 1 becomes
					// 4. The clamped size is then pushed to every existing pane.
					if (splitterSize > 20) splitterSize = 20;
					if (splitterSize < 4) splitterSize = 4;

					Log.AddMessage("ADXPowerPointTaskPanesCollectionItem.SetSplitterSize");
					for (int i = 0; this.taskPaneInstances != null && i < this.taskPaneInstances.Count; i++)
					{
						ADXPowerPointTaskPane taskPane = taskPaneInstances[i];
						if (taskPane != null)
							taskPane.SetSplitterSize(this.splitterSize);
					}
				}
			}
		}

		///<summary>
		///Returns or sets a value of the ADXRegionState type that specify the default state of the region to which the forms created by the current ADXPowerPointTaskPanesCollectionItem will be embedded.
		/// The value specified by this property is applied only once - if no task panes were ever embedded in the regions specified by the current
		///ADXPowerPointTaskPanesCollectionItem when your add-in is run on a given PC for the very first time. In all other circumstances, the state of the region is controlled
		/// by the user.
		///</summary>
		[DefaultValue(ADXRegionState.Normal)]
        [RefreshProperties(RefreshProperties.Repaint)]
		[Browsable(true)]
		[Description("Returns or sets a value of the ADXRegionState type that specify the default state of the region to which the forms created by the current ADXPowerPointTaskPanesCollectionItem will be embedded. The value specified by this property is applied only once - if no Add-in Express forms were ever embedded in the regions specified by the current ADXPowerPointTaskPanesCollectionItem when your add-in is run on a given PC for the very first time. In all other circumstances, the state of the region is controlled by the user.")]
		public ADXRegionState DefaultRegionState
		{
			get { return this.defaultRegionState; }
			set
			{
				if (this.defaultRegionState != value)
				{
					this.defaultRegionState = value;

					// A Hidden default falls back to Minimized when Hidden is not allowed. A
					// Minimized default turns the header on through the property, so its rules
					// apply as well.
					if (!isHiddenStateAllowed && this.defaultRegionState == ADXRegionState.Hidden)
						this.defaultRegionState = ADXRegionState.Minimized;

					if (defaultRegionState == ADXRegionState.Minimized)
					{
						AlwaysShowHeader = true;
					}
				}
			}
		}

		///<summary>
		///Returns or sets a string value that can be used to store data associated with the ADXPowerPointTaskPanesCollectionItem.
		///</summary>
		[DefaultValue("")]
		[Browsable(true)]
		[Description("Returns or sets a string value that can be used to store data associated with the ADXPowerPointTaskPanesCollectionItem.")]
		public string Tag
		{
			get { return this.tag; }
			set { this.tag = value; }
		}

		///<summary>
		///Returns or sets a Boolean value specifying the display of the pane created by the current ADXPowerPointTaskPanesCollectionItem when
		///the region is reduced to the size of the form caption (i.e. when it is in the minimized state) and the user clicks on the form caption.
		///If the value is true, the region will be restored to the normal state. If the value is false, the form will pop-up overlaying the
		///adjoining part of the PowerPoint window, in which the form is embedded.
		///</summary>
		[DefaultValue(false)]
		[Browsable(true)]
		[Description("Returns or sets a Boolean value specifying the display of the pane created by the current ADXPowerPointTaskPanesCollectionItem when the region is reduced to the size of the form caption (i.e. when it is in the minimized state) and the user clicks on the form caption. If the value is true, the region will be restored to the normal state. If the value is false, the form will pop-up overlaying the adjoining part of the PowerPoint window, in which the form is embedded.")]
		public bool RestoreFromMinimizedState
		{
			get { return this.restoreFromMinimizedState; }
			set
			{
				if (this.restoreFromMinimizedState != value)
				{
					Log.AddMessage("SetExpandFromMinimizedState");
					this.restoreFromMinimizedState = value;

					if (!DesignMode)
					{
					}
				}
			}
		}
		
		///<summary>
		/// Returns or sets a Boolean value specifying if the user can drag-and-drop forms created by the current ADXPowerPointTaskPanesCollectionItem
		/// to the regions specified by the AllowedDropRegions property of the same ADXPowerPointTaskPanesCollectionItem.
		///</summary>
		[DefaultValue(false)]
		[Browsable(true)]
		[Description("Returns or sets a Boolean value specifying if the user can drag-and-drop forms created by the current ADXPowerPointTaskPanesCollectionItem to the regions specified by the AllowedDropRegions property of the same ADXPowerPointTaskPanesCollectionItem.")]
        [SupportedInVisualDesigner]
		public bool IsDragDropAllowed
		{
			get { return this.isDragDropAllowed; }
			set
			{
				// There is no change check here. Enabling writes the header field directly,
				// bypassing the AlwaysShowHeader setter. Disabling leaves the header and the
				// allowed drop positions as they are.
				this.isDragDropAllowed = value;
				if (this.isDragDropAllowed)
				{
					alwaysShowHeader = true;
					AddCurrentPositionToAllowedDropPositions();
				}
			}
		}

		///<summary>
		///If set to true, the color of the current Office theme is used to paint the background of ADXPowerPointTaskPane. Otherwise, the color set at design-time is used.
		///</summary>
		[DefaultValue(true)]
		[Browsable(true)]
		[Description("If set to true, the color of the current Office theme is used to paint the background of ADXPowerPointTaskPane. Otherwise, the color set at design-time is used.")]
		public bool UseOfficeThemeForBackground
		{
			get { return this.useOfficeThemeForBackground; }
			set
			{
				if (this.useOfficeThemeForBackground != value)
				{
					this.useOfficeThemeForBackground = value;
					// Existing panes are repainted at once, using either the theme color or the
					// back color they kept from design time.
					if (this.taskPaneInstances != null)
					foreach (ADXPowerPointTaskPane taskPane in this.taskPaneInstances)
					{
						if (taskPane != null)
						{
							if (this.useOfficeThemeForBackground)
								taskPane.BackColor = taskPane.GetBackColor();
							else
								taskPane.BackColor = taskPane.oldBackColor;
						}
					}
				}
			}
		}

		/// <summary>
		/// The current position is OR-ed in only while drag-drop is allowed, so the region a pane
		/// sits in is always a legal drop target.
		/// </summary>
		internal void AddCurrentPositionToAllowedDropPositions()
		{
			if (IsDragDropAllowed)
			{
                this.allowedDropPositions |= ADXPowerPointTaskPanesManager.ConvertPositionToAllowedDropPosition(this.Position);
			}
		}

		///<summary>
		/// Returns or sets a value (or a combination of values) of the ADXPowerPointAllowedDropPositions type, 
		/// specifying the regions to which and from which the user can drag-and-drop the forms 
		/// created by the current ADXPowerPointTaskPanesCollectionItem.
		///</summary>
		[DefaultValue(ADXPowerPointAllowedDropPositions.Unknown)]
		[Browsable(true)]
		[TypeConverter("ObroVik.PP.Design.ADXPowerPointAllowedDropPositionsConvertor, ObroVik.PP.2005.Design")]
        [Editor("ObroVik.PP.Design.ADXPowerPointAllowedDropPositionsEditor, ObroVik.PP.2005.Design", typeof(System.Drawing.Design.UITypeEditor))]
		[Description("Returns or sets a value (or a combination of values) of the ADXPowerPointAllowedDropPositions type, specifying the regions to which and from which the user can drag-and-drop the forms created by the current ADXPowerPointTaskPanesCollectionItem.")]
		public ADXPowerPointAllowedDropPositions AllowedDropPositions
		{
			get { return this.allowedDropPositions; }
			set
			{
				if (this.allowedDropPositions != value)
				{
                    Log.AddMessage("ADXPowerPointTaskPaneCollectionItem.SetAllowedDropRegions");
                    this.allowedDropPositions = value;
					// While drag-drop is allowed, a value that leaves out the current position
					// gets it added back.
					this.AddCurrentPositionToAllowedDropPositions();
				}
			}
		}

		///<summary>
		///Determines whether to show a frame arround the region or not to show.
		///</summary>
		[DefaultValue(ADXRegionBorderStyle.FixedSingle)]
		[Browsable(true)]
		[Description("Determines whether to show a frame arround the region or not to show.")]
		public ADXRegionBorderStyle RegionBorder
		{
			get { return this._regionBorder; }
			set { this._regionBorder = value; }
		}

		#region Registry
		
		/// <summary>
		/// The subkey is the type name plus this item's index, for example
		/// "ADXPowerPointTaskPanesCollectionItem2" for the third item, so reordering items swaps
		/// their saved positions. CreateSubKey creates the key if it is missing, and the caller
		/// must close it. Returns null when the manager has no local key.
		/// </summary>
		internal RegistryKey ItemRegistryKey()
		{
			RegistryKey rk = FormsManager.AdxLocalRegistryKey();
			if (rk != null)
			{
				return rk.CreateSubKey(this.GetType().Name + this.Collection.IndexOf(this).ToString());
			}
			else
				return null;
		}
		
		internal void LoadPositionFromRegistry()
		{
			if (IsDragDropAllowed)
			{
				RegistryKey key = ItemRegistryKey();
				// A missing value falls back to the current Position. Assigning through the setter
				// may re-show panes and write the value back.
				Position = (ADXPowerPointTaskPanePosition) Utils.RegGetValue(key, "Position", (int) Position);
				if (key != null)
					key.Close();
			}
		}
		
		internal void SavePositionToRegistry()
		{
			if (IsDragDropAllowed)
			{
				RegistryKey key = ItemRegistryKey();
				if (key != null)
				{
					key.SetValue("Position", (int) Position);
					if (key != null)
						key.Close();
				}
			}
		}

		#endregion

		#region PPWRAPPERS_USED

		internal string AssemblyTaskPaneClassName
		{
			get
			{
				// Returns "unknown" when there is no collection, owner or calling assembly.
				if (this.Collection == null) return "unknown";
				if (this.Collection.Owner == null) return "unknown";
				if (this.Collection.Owner.CallingAssembly == null) return "unknown";
				
				// A dot after the first character marks a qualified name, used as is. Otherwise
				// the calling assembly name is prefixed, so "MyPane" in assembly "AddIn" becomes
				// "AddIn.MyPane". A name starting with a dot is also prefixed.
				if (this.TaskPaneClassName.IndexOf(".") > 0)
					return this.TaskPaneClassName;
				else
					return this.Collection.Owner.CallingAssembly.GetName().Name + "." + this.TaskPaneClassName;
			}
		}
		
		internal void SetAppWindowProperty(PowerPointContextArgs ContextArguments, ref AppWindowProperty appWindowProperty)
		{
			AdxItemType itemType = FormsManager.GetAdxItemType(this);
			// For an Unknown item type, nothing in appWindowProperty is changed.
			if (itemType != AdxItemType.Unknown)
			{
				appWindowProperty.HostHandle = ContextArguments.HostHandle;
				appWindowProperty.ItemType = (int)itemType;
				appWindowProperty.WindowHandle = Utils.GetAppWindowHandle((int)FormsManager.PowerPointVersion, itemType, ContextArguments.HostHandle);
				appWindowProperty.Offset = 0;
				appWindowProperty.Layout = (int)FormsManager.GetAdxLayout(this, (AdxItemType)appWindowProperty.ItemType);
				appWindowProperty.ContainerType = 0;
				appWindowProperty.HostVersion = (int)FormsManager.PowerPointVersion;
				appWindowProperty.Splitter = (int)Splitter;
				appWindowProperty.AlwaysShowHeader = AlwaysShowHeader;
				appWindowProperty.CloseButton = CloseButton;
				// The splitter button is driven by whether the Hidden state is allowed.
				appWindowProperty.SplitterButton	= IsHiddenStateAllowed;
				appWindowProperty.RegionBorder = (ADXInternalRegionBorderStyle)RegionBorder;
			}
		}

		internal void DeleteAllForms()
		{
			try
			{
				// After RemoveAt the index steps back, so the element shifted into slot i is
				// checked too. Null entries are skipped and stay in the list. Errors are reported,
				// not thrown.
				for (int i = 0; i < this.taskPaneInstances.Count; i++)
				{
					if (this.taskPaneInstances[i] != null)
					{
						taskPaneInstances.RemoveAt(i);
						i = i - 1;
					}
				}
			}
			catch (Exception error)
			{
				ExceptionManager.ProcessError(error, this, this.GetType().Name + "." + MethodBase.GetCurrentMethod().Name);
			}
		}

		internal void DeleteFormsForNotExistingHostHandle()
		{
			try
			{
				for (int i = 0; i < this.taskPaneInstances.Count; i++)
				{
					ADXPowerPointTaskPane taskPane = taskPaneInstances[i];
					// Removes panes whose host window no longer exists, using the same step-back
					// as DeleteAllForms.
					if ((taskPane != null) && (!WindowsAPI.IsWindow(taskPane.HostHandle)))
					{
						taskPaneInstances.RemoveAt(i);
						i = i - 1;
					}
				}
			}
			catch (Exception error)
			{
				ExceptionManager.ProcessError(error, this, this.GetType().Name + "." + MethodBase.GetCurrentMethod().Name);
			}
		}

		internal ADXPowerPointTaskPane FindForm(IntPtr HostHandle)
		{
			// Returns the first pane hosted by the given window, or null if there is none.
			foreach (ADXPowerPointTaskPane taskPane in this.TaskPaneInstances)
			{
				if (taskPane.HostHandle == HostHandle)
				{
					return taskPane;
				}
			}
			return null;
		}
		
		internal ADXPowerPointTaskPane CreateTaskPane(Type TaskPaneClassType)
		{
			// Without a calling assembly no pane is created. A given type is built with Activator,
			// and otherwise the class is looked up by name in the calling assembly.
			if (FormsManager.CallingAssembly == null) return null;
			
			object taskPaneInstance = null;
			if (TaskPaneClassType != null)
				taskPaneInstance = Activator.CreateInstance(TaskPaneClassType);
			else
				taskPaneInstance = FormsManager.CallingAssembly.CreateInstance(this.AssemblyTaskPaneClassName);
			
			if (taskPaneInstance == null)
			{
				return null;
			}
			else if (taskPaneInstance is ADXPowerPointTaskPane)
			{
				// The pane is added to the instance list before Initialize runs, so it stays
				// listed even if Initialize throws.
				this.taskPaneInstances.Add((ADXPowerPointTaskPane)taskPaneInstance);

				((ADXPowerPointTaskPane) taskPaneInstance).Initialize(this.FormsManager, this);
                return taskPaneInstance as ADXPowerPointTaskPane;
			}
			else
			{
				// A null result returns null, but an object of the wrong type throws.
				throw new Exception("The form is not ADXPowerPointTaskPane.");
			}
		}

		#endregion

		#region Forms Visibility

		/// <summary>
		/// This is null until the item is placed in a collection that has an owner.
		/// PowerPointVersion, the registry members and the show paths dereference it.
		/// </summary>
		internal ADXPowerPointTaskPanesManager FormsManager
		{
			get
			{
				if (this.Collection == null)
				{
					return null;
				}
				else
					return this.Collection.Owner;
			}

		}

		internal int PowerPointVersion
		{
			get { return (int) this.FormsManager.PowerPointVersion; }
		}

		internal void HideAllForms()
		{
			for (int i = 0; i < this.TaskPaneInstances.Count; i++)
			{
				if (this.TaskPaneInstances[i] != null)
				{
					if (this.TaskPaneInstances[i].Visible)
					{
						this.TaskPaneInstances[i].AdxPPHide(true);
					}
				}
			}
		}

		internal void HideAllNotActiveForms()
		{
			for (int i = 0; i < this.TaskPaneInstances.Count; i++)
			{
				if (this.TaskPaneInstances[i] != null)
				{
					if ((this.TaskPaneInstances[i].Visible) & (!this.TaskPaneInstances[i].Active))
					{
						this.TaskPaneInstances[i].AdxPPHide(true);
					}
				}
			}
		}

		internal void HideFormsForNotVisibleHostHandle()
		{
			for (int i = 0; i < this.TaskPaneInstances.Count; i++)
			{
				if (this.TaskPaneInstances[i] != null)
				{
					if (!WindowsAPI.IsWindowVisible(this.TaskPaneInstances[i].HostHandle))
					{
						this.TaskPaneInstances[i].AdxPPHide(true);
					}
				}
			}
		}

		internal void HideFormsByHostHandle(IntPtr HostHandle)
		{
			for (int i = 0; i < this.TaskPaneInstances.Count; i++)
			{
				if (this.TaskPaneInstances[i] != null)
				{
					if (this.TaskPaneInstances[i].HostHandle == HostHandle)
					{
						this.TaskPaneInstances[i].AdxPPHide(true);
					}
				}
			}
		}

		/// <summary>
		/// Only visible panes that are not locked are hidden and re-shown, which lets them re-dock
		/// at the new Position. Hidden panes stay hidden, and errors are reported, not thrown.
		/// </summary>
		private void FormsHideShow()
		{
			try
			{
				foreach (ADXPowerPointTaskPane taskPane in this.TaskPaneInstances)
				{
					if (taskPane != null)
					{
						if (taskPane.Visible)
						{
							if (!taskPane.LockVisible)
							{
								taskPane.AdxPPHide(true);
								this.FormsManager.TryShow(taskPane);
							}
						}
					}
				}
			}
			catch (Exception error)
			{
				ExceptionManager.ProcessError(error, this, this.GetType().Name + "." + MethodBase.GetCurrentMethod().Name);
			}
		}
		#endregion
	}
}
