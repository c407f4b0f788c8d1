/*
 * Keeps an observable list of hierarchical items and re-raises, as its own ChildrenChanged and
 * ChildNameChanged events, both its own list changes and those bubbling up from each item's
 * HierarchicalChildren collection, plus Name property changes of its items. Its CollectionChanged
 * handler is the hub: on add, remove and replace it wires or unwires the per-item handlers and,
 * when backed by a dictionary, keeps the name lookup in step. SuppressChildrenChangedEvents mutes
 * both re-raised events and, when switched back off, raises a single Reset in their place. Because
 * nested collections subscribe to one another, a change deep in a tree reaches the top with its
 * original sender and arguments.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Collections.Specialized;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;

namespace Engine
{
    // Collection IHierarchicalObject is the same as an ObservableCollection<IHierarchicalObject> except that
    // it raises up ChildrenChanged events from any items that are themselves IItemWithHierarchy and it also
    // raises up ChildrenChanged events from the collection it self.
    public class ObservableCollectionIHierarchicalObject<T> : ObservableCollection<T>, INotifyChildrenChanged where T : IHierarchicalObject
    {
        #region from ConfigurationCollectionIITemWithHierarchy

        public event ChildrenChangedEventHandler ChildrenChanged;
        /// <summary>
        /// Passes a change notice on unchanged; it is subscribed both to this collection's own
        /// changes and to each item's child collection, so sender is whichever collection actually
        /// changed.
        /// </summary>
        public void RaiseChildrenChangedEvent(object sender, NotifyCollectionChangedEventArgs e)
        {
            // While suppressed, notices are dropped, not queued; the setter of
            // SuppressChildrenChangedEvents makes up for them with one Reset.
            if (SuppressChildrenChangedEvents == true)
            {
                return;
            }

            if (ChildrenChanged != null)
            {
                ChildrenChanged(sender, e);
            }
        }
        #endregion

        // ChildNameChanged
        public event ChildNameChangedEventHandler ChildNameChanged;
        /// <summary>
        /// Raised for a renamed direct item (through PropertyChanged) or for a rename passed up
        /// from an item's child collection; the same suppression flag applies.
        /// </summary>
        public void RaiseChildNameChangedEvent(object sender, string newName)
        {
            if (SuppressChildrenChangedEvents == true)
            {
                return;
            }

            if (ChildNameChanged != null)
                ChildNameChanged(sender, newName);
        }
        /// <summary>
        /// Only the bool constructor sets this; the parameterless one leaves it false, so the
        /// lookup stays empty.
        /// </summary>
        bool m_backWithDictionary;
        public bool BackWithDictionary
        {
            get
            {

                return m_backWithDictionary;
            }
        }

        //if  backing with dictionary, Dictionary<string, IHierarchicalObject>
        Dictionary<string, T> m_items;
        /// <summary>
        /// Name-to-item lookup kept in step by the CollectionChanged handler and on renames;
        /// reading it throws when BackWithDictionary is false, even though the dictionary is
        /// always allocated.
        /// </summary>
        public Dictionary<string, T> Items
        {
            get
            {
                if (BackWithDictionary == false)
                {
                    throw new Exception(Engine.Properties.Resources.BackWithDictionaryIsFalse);
                }
                return m_items;
            }
        }

        bool m_suppressChildrenChangedEvents = false;
        public bool SuppressChildrenChangedEvents
        {
            get
            {
                return m_suppressChildrenChangedEvents;
            }

            set
            {
                // A Reset is raised only on a true-to-false change: setting true, or setting false
                // when already false, raises nothing. Suppression does not stop CollectionChanged
                // itself, so subscriptions and the lookup keep updating while muted.
                bool raiseFlag = !object.Equals(m_suppressChildrenChangedEvents, value);
                m_suppressChildrenChangedEvents = value;
                if (raiseFlag && value == false)
                    RaiseChildrenChangedEvent(this, new NotifyCollectionChangedEventArgs(NotifyCollectionChangedAction.Reset));
            }
        }

        public ObservableCollectionIHierarchicalObject()
        {
            m_items = new Dictionary<string, T>();
            // Hooking its own CollectionChanged is what drives all the re-raising and bookkeeping
            // below.
            this.CollectionChanged += new System.Collections.Specialized.NotifyCollectionChangedEventHandler(ObservableCollectionIHierarchicalObject_CollectionChanged);
        }

        //backWithDictionary is an optimzation for large collections where we need to access items quickly by key
        public ObservableCollectionIHierarchicalObject(bool backWithDictionary)
        {
            m_items = new Dictionary<string, T>();
            m_backWithDictionary = backWithDictionary;
            this.CollectionChanged += new System.Collections.Specialized.NotifyCollectionChangedEventHandler(ObservableCollectionIHierarchicalObject_CollectionChanged);
        }

        /// <summary>
        /// Adds items with notices muted, then restores the earlier flag. Example: with the flag
        /// false before, adding 3 items raises no per-item ChildrenChanged, and restoring false
        /// raises one Reset; if the flag was already true, nothing is raised.
        /// </summary>
        void AddRange(ObservableCollection<T> range)
        {
            bool previousValue = this.SuppressChildrenChangedEvents;
            this.SuppressChildrenChangedEvents = true;

            foreach (T item in range)
            {
                this.Add(item);
            }

            this.SuppressChildrenChangedEvents = previousValue;
        }

        // Clear raises only a Reset, which names no old items, so the items are unsubscribed here
        // while they are still in the collection.
        protected override void ClearItems()
        {
            foreach (T item in this)
            {
                this.RemoveChildrenChangedEventFromItem(item);
                this.RemovePropertyChangedEventToItem(item);
            }
            base.ClearItems();
        }

        void ObservableCollectionIHierarchicalObject_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {

            // Raised before the switch, so ChildrenChanged handlers run before new items are wired
            // up and before the lookup holds them.
            RaiseChildrenChangedEvent(sender, e);

            switch (e.Action)
            {
                case NotifyCollectionChangedAction.Add:

                    foreach (IHierarchicalObject item in e.NewItems)
                    {
                        this.AddChildrenChangedEventToItem(item);
                    }

                    // foreach casts each item to INotifyPropertyChanged, so an item not
                    // implementing it throws InvalidCastException; a null item casts to null and
                    // the helpers skip it.
                    foreach (INotifyPropertyChanged item in e.NewItems)
                    {
                        this.AddPropertyChangedEventToItem(item);
                    }

                    if (this.BackWithDictionary)
                    {
                        foreach (T item in e.NewItems)
                        {
                            // Keyed by Name through the indexer, so a later item with a duplicate
                            // name overwrites the earlier entry rather than throwing; a null Name
                            // throws ArgumentNullException.
                            this.Items[item.Name] = item;
                        }
                    }

                    break;
                case NotifyCollectionChangedAction.Remove:
                    foreach (IHierarchicalObject item in e.OldItems)
                    {
                        this.RemoveChildrenChangedEventFromItem(item);
                    }
                    foreach (INotifyPropertyChanged item in e.OldItems)
                    {
                        this.RemovePropertyChangedEventToItem(item);
                    }

                    if (this.BackWithDictionary)
                    {
                        foreach (T item in e.OldItems)
                        {
                            // Removal is by name, so with duplicate names, removing either item
                            // drops the shared key.
                            this.Items.Remove(item.Name);
                        }
                    }

                    break;
                case NotifyCollectionChangedAction.Replace:
                    foreach (IHierarchicalObject item in e.OldItems)
                    {
                        this.RemoveChildrenChangedEventFromItem(item);
                    }
                    foreach (INotifyPropertyChanged item in e.OldItems)
                    {
                        this.RemovePropertyChangedEventToItem(item);
                    }

                    if (this.BackWithDictionary)
                    {
                        // Old names are removed before new ones are added, so replacing item A
                        // with a different item also named A leaves the key pointing at the new
                        // item.
                        foreach (T item in e.OldItems)
                        {
                            this.Items.Remove(item.Name);
                        }

                        foreach (T item in e.NewItems)
                        {
                            this.Items[item.Name] = item;
                        }
                    }

                    foreach (IHierarchicalObject item in e.NewItems)
                    {
                        this.AddChildrenChangedEventToItem(item);
                    }

                    foreach (INotifyPropertyChanged item in e.NewItems)
                    {
                        this.AddPropertyChangedEventToItem(item);
                    }

                    break;
                case NotifyCollectionChangedAction.Reset:
                    // Raised by Clear(), which names no old items and leaves none, so the lookup
                    // is emptied too.
                    if (this.BackWithDictionary)
                    {
                        this.Items.Clear();
                    }

                    break;
            }

        }

        void AddChildrenChangedEventToItem(IHierarchicalObject item)
        {
            // Subscribing this collection's RaiseChildrenChangedEvent makes a change in the item's
            // own children surface here, checked against this collection's suppression flag.
            if (item != null && item.HierarchicalChildren != null)
                item.HierarchicalChildren.ChildrenChanged += new ChildrenChangedEventHandler(RaiseChildrenChangedEvent);
        }

        void RemoveChildrenChangedEventFromItem(IHierarchicalObject item)
        {
            // A new delegate over the same instance method compares equal to the one added, so -=
            // detaches it.
            if (item != null && item.HierarchicalChildren != null)
                item.HierarchicalChildren.ChildrenChanged -= new ChildrenChangedEventHandler(RaiseChildrenChangedEvent);
        }

        void AddPropertyChangedEventToItem(INotifyPropertyChanged item)
        {
            if (item != null)
                item.PropertyChanged += new PropertyChangedEventHandler(Item_PropertyChanged);

            // Items that have children also pass up renames from their child collection, which
            // makes renames bubble through every level.
            IHierarchicalObject itemWithHierarchy = item as IHierarchicalObject;
            if (itemWithHierarchy != null && itemWithHierarchy.HierarchicalChildren != null)
                itemWithHierarchy.HierarchicalChildren.ChildNameChanged += new ChildNameChangedEventHandler(HierarchicalChildren_ChildNameChanged);

        }

        void RemovePropertyChangedEventToItem(INotifyPropertyChanged item)
        {
            if (item != null)
                item.PropertyChanged -= new PropertyChangedEventHandler(Item_PropertyChanged);

            IHierarchicalObject hierarchicalObject = item as IHierarchicalObject;
            if (hierarchicalObject != null && hierarchicalObject.HierarchicalChildren != null)
                hierarchicalObject.HierarchicalChildren.ChildNameChanged -= new ChildNameChangedEventHandler(HierarchicalChildren_ChildNameChanged);

        }

        void Item_PropertyChanged(object sender, PropertyChangedEventArgs e)
        {
            // Only a change to the Name property is passed on; the new name is read back from the
            // sender and stays empty if the sender is not an IHierarchicalObject.
            if (e.PropertyName == "Name")
            {
                string newName = "";
                IHierarchicalObject hierarchicalObject = sender as IHierarchicalObject;
                if (hierarchicalObject != null)
                    newName = hierarchicalObject.Name;
                // The old name is not passed, so the lookup entry is found by its item and moved
                // to the new name.
                if (this.BackWithDictionary)
                {
                    string oldName = this.Items.FirstOrDefault(pair => object.Equals(pair.Value, sender)).Key;
                    if (oldName != null)
                        this.Items.Remove(oldName);
                    this.Items[newName] = (T)sender;
                }
                RaiseChildNameChangedEvent(sender, newName);
            }
        }

        void HierarchicalChildren_ChildNameChanged(object sender, string newName)
        {
            RaiseChildNameChangedEvent(sender, newName);
        }
    }
}
