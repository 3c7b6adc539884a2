using System;
using System.Collections;
using System.ComponentModel;
using System.Drawing.Design;
using ObroVik.Extensions;

namespace ObroVik.PP
{
	/// <summary>
	/// Represents a collection of ADXPowerPointTaskPanesCollectionItem items held by an instance of the ADXPowerPointTaskPanesManager component.
	/// </summary>
	[System.Runtime.InteropServices.ComVisible(false)]
    [TypeConverter("ObroVik.PP.Design.ADXPowerPointTaskPanesCollectionConverter, ObroVik.PP.2005.Design")]
    [Editor("ObroVik.PP.Design.ADXPowerPointTaskPanesCollectionEditor, ObroVik.PP.2005.Design", typeof(UITypeEditor))]
	public sealed class ADXPowerPointTaskPanesCollection : CollectionBase
	{
		static ADXPowerPointTaskPanesCollection()
		{
			Utils.UpdateTypeAttributes(typeof(ADXPowerPointTaskPanesCollection));
		}
		
		private bool disposed = false;
		private ADXPowerPointTaskPanesManager owner = null;
		
		#region ADXPowerPointTaskPanesCollection

		internal ADXPowerPointTaskPanesCollection()
		{
			this.owner = null;
		}
		
		internal ADXPowerPointTaskPanesCollection(ADXPowerPointTaskPanesManager owner)
		{
			this.owner = owner;
		}

		/// <summary>
		/// The finalizer runs the same Dispose, so items are still disposed when the collection is
		/// never disposed explicitly.
		/// </summary>
		~ADXPowerPointTaskPanesCollection()
		{
			this.Dispose();
		}

		/// <summary>
		/// Releases all resources used by the ADXPowerPointTaskPanesCollection component.
		/// </summary>
		public void Dispose()
		{
			if (!this.disposed)
			{
				// Set before clearing so that a second call, including one from the finalizer,
				// does nothing.
				this.disposed = true;
				
				if (this.Count > 0)
				{
					this.Clear();
				}

				this.owner = null;
				
				GC.SuppressFinalize(this);
			}
		}

		/// <summary>
		/// Returns a copy of this ADXPowerPointTaskPanesCollection
		/// </summary>
		/// <returns>The copy of this collection.</returns>
		public ADXPowerPointTaskPanesCollection Copy()
		{
			// Items are shared, not cloned. They are added to the copy's inner list directly, so
			// OnInsertComplete does not run and each item's Collection still points at this collection.
			ADXPowerPointTaskPanesCollection result = new ADXPowerPointTaskPanesCollection(this.owner);
			foreach (ADXPowerPointTaskPanesCollectionItem item in this.List)
			{
				result.InnerList.Add(item);
			}
			return result;
		}

		/// <summary>
		/// Removes all objects from the ADXPowerPointTaskPanesCollection.
		/// </summary>
		public void Clear() 
		{
			// Outside design mode each item is disposed. Item Dispose calls ReleaseCollection,
			// which removes the item from this list, and that removal is what makes the loop end.
			// With no owner, or in design mode, items are only dropped from the list.
			if (this.Owner != null && !this.Owner.DesignModeInternal)
			{
				while (this.List.Count > 0)
				{
					this[0].Dispose();
				}
			}
			base.Clear();
		}
		#endregion		

        /// <summary>
        /// Represents the ADXPowerPointTaskPanesManager object that is the parent of the current ADXPowerPointTaskPanesCollection.
        /// </summary>
        public ADXPowerPointTaskPanesManager Owner
        {
            get
            {
                return this.owner;
            }
        }

        /// <summary>
		/// Represents the entry at the specified index of the ADXPowerPointTaskPanesCollectionItem.
		/// </summary>
		public ADXPowerPointTaskPanesCollectionItem this[int index] 
		{
			get 
			{
				return((ADXPowerPointTaskPanesCollectionItem)(List[index]));
			}
		}

		/// <summary>
		/// Adds a ADXPowerPointTaskPanesCollectionItem with the specified value to the ADXPowerPointTaskPanesCollection.
		/// </summary>
		/// <param name="formsItem">An ADXPowerPointTaskPanesCollectionItem to add to the ADXPowerPointTaskPanesCollection</param>
		/// <returns>The ADXPowerPointTaskPanesCollectionItem object that has been added.</returns>
        public ADXPowerPointTaskPanesCollectionItem Add(ADXPowerPointTaskPanesCollectionItem formsItem) 
		{
            // A duplicate is not added twice; the item passed in is returned as if it had been
            // added.
            if (this.List.Contains(formsItem))
                return formsItem;
            int index = this.List.Add(formsItem);
			if (index >= 0)
				return formsItem;
			return null;
		}
		
		/// <summary>
		/// Is called by the framework when the clear method is called
		/// </summary>
		protected override void OnClear()
		{
			base.OnClear();
		}
		
		/// <summary>
		/// Removes the ADXPowerPointTaskPanesCollectionItem at the specified index of the ADXPowerPointTaskPanesCollection.
		/// </summary>
		/// <param name="index">The zero-based index of the ADXPowerPointTaskPanesCollectionItem to remove.</param>
		public void RemoveAt(int index)
		{
			// Forms are deleted while the item is still in the list, before its entry goes away.
			this[index].DeleteAllForms();
			List.RemoveAt(index);
		}

		/// <summary>
		/// Returns the index of a ADXPowerPointTaskPanesCollectionItem in the ADXPowerPointTaskPanesCollection.
		/// </summary>
        public int IndexOf(ADXPowerPointTaskPanesCollectionItem formsItem) 
		{
			return List.IndexOf(formsItem);
		}
		
		/// <summary>
		/// Determines if an ADXPowerPointTaskPanesCollectionItem is in the ADXPowerPointTaskPanesCollection.
		/// </summary>
        public bool Contains(ADXPowerPointTaskPanesCollectionItem formsItem) 
		{
			return List.Contains(formsItem);
        }

        /// <summary>
        /// CollectionBase calls this after every insert, including Add. The back-reference set here
        /// is what the item's FormsManager and registry key depend on.
        /// </summary>
        protected override void OnInsertComplete(int index, object value)
        {
            base.OnInsertComplete(index, value);
            if (value is ADXPowerPointTaskPanesCollectionItem)
                (value as ADXPowerPointTaskPanesCollectionItem).SetCollection(this);
        }

		/// <summary>
		/// Removes a specific ADXPowerPointTaskPanesCollectionItem from the ADXPowerPointTaskPanesCollection.
		/// </summary>
		/// <param name="formsItem">A ADXPowerPointTaskPanesCollectionItem to remove from the ADXPowerPointTaskPanesCollection.</param>
        public void Remove(ADXPowerPointTaskPanesCollectionItem formsItem) 
		{
			// An item not in the collection is ignored, and its forms are left alone.
			if (List.IndexOf(formsItem) != -1)
			{
				formsItem.DeleteAllForms();
				List.Remove(formsItem);
			}
		}
	}
}
