/*
 * A first-in, first-out queue of recorded command items that raises notifications whenever items
 * go in or out. It can save its whole contents as XML to a file, to a plain string or to an
 * encoded string, and load them back from each. Every load path clears the queue and then
 * re-enqueues each deserialized item through the overriding Enqueue, so ItemEnqueued and
 * QueueChanged fire once per loaded item. File dialogs wrap saving and loading by file, and
 * cloning deep-copies each item into a separate queue.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Linq;

namespace Engine
{
    /// <summary>
    /// Enqueue and Dequeue hide the base methods rather than override them, so the events fire only
    /// when the queue is used through a CommandQueue reference. Calls made through a
    /// Queue&lt;CommandQItem&gt; reference, and Clear, raise nothing.
    /// </summary>
    public class CommandQueue : Queue<CommandQItem>, ICloneable
    {
        /// <summary>
        /// Handlers receive the item by ref. Because Enqueue stores the item before raising the
        /// event, reassigning it in a handler does not change what was queued.
        /// </summary>
        public delegate void ItemEnqueuedEventHandler(ref CommandQItem item);
        ItemEnqueuedEventHandler ItemEnqueued_Ev;
        /// <summary>
        /// This event fires after an item has been enqueued to the queue
        /// </summary>
        public event ItemEnqueuedEventHandler ItemEnqueued
        {
            add { ItemEnqueued_Ev = (ItemEnqueuedEventHandler)Delegate.Combine(ItemEnqueued_Ev, value); }
            remove { ItemEnqueued_Ev = (ItemEnqueuedEventHandler)Delegate.Remove(ItemEnqueued_Ev, value); }
        }
        /// <summary>
        /// Raises ItemEnqueued first and then QueueChanged, each only when a handler is attached.
        /// </summary>
        public new void Enqueue(CommandQItem item)
        {
            base.Enqueue(item);
            if (ItemEnqueued_Ev != null) { ItemEnqueued_Ev(ref item); }
            if (QueueChanged_Ev != null) { QueueChanged_Ev(); }
        }
        public delegate void ItemDequeuedEventHandler(ref CommandQItem item);
        ItemDequeuedEventHandler ItemDequeued_Ev;
        /// <summary>
        /// This event fires after a item has been dequeued
        /// </summary>
        public event ItemDequeuedEventHandler ItemDequeued
        {
            add { ItemDequeued_Ev = (ItemDequeuedEventHandler)Delegate.Combine(ItemDequeued_Ev, value); }
            remove { ItemDequeued_Ev = (ItemDequeuedEventHandler)Delegate.Remove(ItemDequeued_Ev, value); }
        }
        /// <summary>
        /// The base Dequeue throws InvalidOperationException on an empty queue before any event
        /// fires. A handler that reassigns the ref item changes the value returned to the caller.
        /// </summary>
        public new CommandQItem Dequeue()
        {
            CommandQItem item = base.Dequeue();
            if (ItemDequeued_Ev != null)
            {
                ItemDequeued_Ev(ref item);
            }
            if (QueueChanged_Ev != null) { QueueChanged_Ev(); }
            return item;
        }
        public delegate void QueueChangedEventHandler();
        QueueChangedEventHandler QueueChanged_Ev;
        /// <summary>
        /// This event fires whenever an item is enqueued or dequeued.
        /// </summary>
        public event QueueChangedEventHandler QueueChanged
        {
            add { QueueChanged_Ev = (QueueChangedEventHandler)Delegate.Combine(QueueChanged_Ev, value); }
            remove { QueueChanged_Ev = (QueueChangedEventHandler)Delegate.Remove(QueueChanged_Ev, value); }
        }
        string m_configuratorFilePath;
        public string ConfiguratorFilePath
        {
            get
            {
                return m_configuratorFilePath;
            }
            set
            {
                m_configuratorFilePath = value;
            }
        }
        /// <summary>
        /// Reading serializes the current items to XML and encodes the text. Assigning decodes,
        /// deserializes to a list and replaces the whole queue, so assigning back a value just read
        /// reproduces the same items in the same order.
        /// </summary>
        public string EncodedSerializedXMLString
        {
            get
            {
                return UtilityFunctions.EncodeString(GetSerializedXMLString());
            }
            set
            { 
                string decoded = UtilityFunctions.DecodeString(value);
                List<CommandQItem> list = new List<CommandQItem>();
                Serializer<List<CommandQItem>>.DeSerializeXMLFromString(ref list, decoded);
                // Clearing goes through the base class and raises no event; the Enqueue calls that
                // follow raise one pair of events per item.
                this.Clear();
                foreach (CommandQItem item in list)
                {
                    Enqueue(item);
                }
            }
        }
        /// <summary>
        /// Each item is cloned, so changes to the copy's items leave this queue's items untouched.
        /// The result is a plain Queue in the same order, with no handlers and no file path.
        /// </summary>
        public object Clone()
        {
            Queue<CommandQItem> queue = new Queue<CommandQItem>();
            foreach (CommandQItem item in this)
            {
                CommandQItem newItem = (CommandQItem)item.Clone();
                queue.Enqueue(newItem);
            }
            return queue;
        }
        /// <summary>
        /// Writes only when the user confirms the dialog; cancelling writes nothing.
        /// </summary>
        public void SaveAs()
        {
            Microsoft.Win32.SaveFileDialog dialog = new Microsoft.Win32.SaveFileDialog();
            dialog.Filter = "ELTALIA Recorder file (*.kbrec)|*.kbrec";
            bool? result = dialog.ShowDialog();
            if (result.Value)
            {
                SaveToFile(dialog.FileName);
            }
        }
        public void SaveToFile(string filepath)
        {
            List<CommandQItem> myList = this.ToList();
            Serializer<List<CommandQItem>>.SerializeXMLToFile(ref myList, filepath);
        }
        public string GetSerializedXMLString()
        {
            List<CommandQItem> myList = this.ToList();
            return Serializer<List<CommandQItem>>.SerializeXMLToString(ref myList);
        }
        public void OpenFromFile(string filepath)
        {
            List<CommandQItem> myList = this.ToList();
            Serializer<List<CommandQItem>>.DeSerializeXMLFromFile(ref myList, filepath);
            this.Clear();
            foreach (CommandQItem item in myList)
            {
                Enqueue(item);
            }
        }
        public void OpenFromSerializedString(string xmlString)
        {
            List<CommandQItem> myList = new List<CommandQItem>();
            Serializer<List<CommandQItem>>.DeSerializeXMLFromString(ref myList, xmlString);
            this.Clear();
            foreach (CommandQItem item in myList)
            {
                Enqueue(item);
            }
        }
        /// <summary>
        /// The dialog allows only a single existing file, and cancelling leaves the queue
        /// unchanged.
        /// </summary>
        public void Open()
        {
            Microsoft.Win32.OpenFileDialog dialog = new Microsoft.Win32.OpenFileDialog();
            dialog.Filter = "ELTALIA Recorder file (*.kbrec)|*.kbrec";
            dialog.CheckFileExists = true;
            dialog.CheckPathExists = true;
            dialog.Multiselect = false;
            bool? result = dialog.ShowDialog();
            if (result.Value)
            {
                OpenFromFile(dialog.FileName);
            }
        }
    }
}
