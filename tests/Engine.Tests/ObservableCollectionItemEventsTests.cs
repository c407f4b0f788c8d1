/*
 * Checks that ObservableCollectionItemEvents stops forwarding an item's PropertyChanged through
 * ItemChanged once Clear has removed that item.
 */
using System.ComponentModel;
using Engine;
using Xunit;

namespace Engine.Tests
{
    public class ObservableCollectionItemEventsTests
    {
        class Item : INotifyPropertyChanged
        {
            public event PropertyChangedEventHandler PropertyChanged;
            /// <summary>
            /// Lets the test raise PropertyChanged by hand after the item has been cleared.
            /// </summary>
            public void Raise(string name) { PropertyChanged?.Invoke(this, new PropertyChangedEventArgs(name)); }
        }

        // Items taken out by Clear() no longer report their changes through ItemChanged.
        [Fact]
        public void ClearedItemsNoLongerRaiseItemChanged()
        {
            var items = new ObservableCollectionItemEvents<Item>();
            var item = new Item();
            items.Add(item);
            int raised = 0;
            // Subscribed after the add, so only a forwarded change could count.
            items.ItemChanged += (i, name) => raised++;

            items.Clear();
            item.Raise("Name");

            Assert.Equal(0, raised);
        }
    }
}
