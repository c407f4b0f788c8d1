/*
 * Extends ObservableCollection so one ItemChanged event reports property changes on any item it
 * holds. The collection handles its own CollectionChanged to subscribe to each added item that
 * implements INotifyPropertyChanged and to unsubscribe from removed or replaced ones. Each item's
 * PropertyChanged is forwarded as ItemChanged with the item and the property name.
 */
using System;
using System.Data;
using System.Collections;
using System.Windows;
using System.Reflection;
using System.Collections.Specialized;
using System.ComponentModel;
using System.Collections.Generic;
using System.Collections.ObjectModel;

namespace Engine
{
	public class ObservableCollectionItemEvents<T> : ObservableCollection<T>
	{
		public delegate void ItemChangedDelagate(T item, String PropertyName);
		public event ItemChangedDelagate ItemChanged;//fires when any item in the collection changes

		public ObservableCollectionItemEvents()
		{
			this.CollectionChanged += new NotifyCollectionChangedEventHandler(ObservableCollectionItemEvents_CollectionChanged);
		}
		public void RaiseFieldChangedEvent(object sender, PropertyChangedEventArgs e)//using iNotifyPropertyChanged interface
		{
			T item = (T)sender;
			if (null != ItemChanged)
				ItemChanged(item, e.PropertyName);
		}

		private void ObservableCollectionItemEvents_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
		{
			// Move needs no work because the items stay in the collection; Sort relies on Reset
			// falling through here, which leaves every subscription in place.
			switch (e.Action)
			{
				case System.Collections.Specialized.NotifyCollectionChangedAction.Add:
					foreach (T item in e.NewItems)
						AddItemChangedEventToItem(item);
					break;
				case System.Collections.Specialized.NotifyCollectionChangedAction.Remove:
					foreach (T item in e.OldItems)
						RemoveItemChangedEventFromItem(item);
					break;
				case System.Collections.Specialized.NotifyCollectionChangedAction.Replace:
					foreach (T item in e.OldItems)
						RemoveItemChangedEventFromItem(item);
					foreach (T item in e.NewItems)
						AddItemChangedEventToItem(item);

					break;
			}
		}

		// Clear raises only a Reset, which names no old items, so the items are unsubscribed here
		// while they are still in the collection.
		protected override void ClearItems()
		{
			foreach (T item in this)
				RemoveItemChangedEventFromItem(item);
			base.ClearItems();
		}

		private void AddItemChangedEventToItem(T item)
		{
			INotifyPropertyChanged iPropertyItem = item as INotifyPropertyChanged;
			if (iPropertyItem != null)
			{
				iPropertyItem.PropertyChanged += new PropertyChangedEventHandler(RaiseFieldChangedEvent);
			}
		}
		private void RemoveItemChangedEventFromItem(T item)
		{
			INotifyPropertyChanged iPropertyItem = item as INotifyPropertyChanged;
			if (iPropertyItem != null)
			{
				// A new delegate still unsubscribes, because delegates compare equal by target and
				// method.
				iPropertyItem.PropertyChanged -= new PropertyChangedEventHandler(RaiseFieldChangedEvent);
			}
		}

		public T GetItemWithPropertyValue(String PropertyName, Object Value)
		{
			// Properties come from T, not from each item's runtime type, and the first item whose
			// value matches by object.Equals wins. For example, ("Name", "A") returns the first
			// item named A, and no match gives default(T).
			PropertyInfo[] properties = typeof(T).GetProperties();
			foreach (PropertyInfo property in properties)
			{
				if (property.Name == PropertyName)
				{
					foreach (T item in this)
					{
						Object val = property.GetValue(item, null);
						if (object.Equals(val, Value))
							return item;
					}
				}
			}
			return default(T);
		}

		public void Sort()
		{
			Sort(0, Count, null);
		}
		public void Sort(IComparer<T> comparer)
		{
			Sort(0, Count, comparer);
		}
		public void Sort(int index, int count, IComparer<T> comparer)
		{

			// The default constructor leaves Items as a List<T>, so it can be sorted in place, and
			// a null comparer uses T's default ordering. The single Reset then tells views to
			// reload.
			List<T> list = Items as List<T>;
			list.Sort(index, count, comparer);
			OnCollectionChanged(new NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Reset));
		}
	}
}
