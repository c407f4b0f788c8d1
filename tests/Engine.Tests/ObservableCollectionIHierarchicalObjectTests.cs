/*
 * Tests ObservableCollectionIHierarchicalObject. When it is built with true, Items is a lookup
 * from name to item. The collection follows each item's Name change raised through
 * PropertyChanged, moving the lookup entry and raising ChildNameChanged. Clear must empty the
 * lookup and stop listening to the items it removes.
 */
using System.ComponentModel;
using Engine;
using Xunit;

namespace Engine.Tests
{
    public class ObservableCollectionIHierarchicalObjectTests
    {
        /// <summary>
        /// A minimal hierarchical item: its Name setter raises PropertyChanged with "Name", which
        /// is how a rename reaches the collection here, and the other members give defaults or
        /// null.
        /// </summary>
        class Item : IHierarchicalObject
        {
            string m_name;
            public event PropertyChangedEventHandler PropertyChanged;
            public string Name { get { return m_name; } set { m_name = value; PropertyChanged?.Invoke(this, new PropertyChangedEventArgs("Name")); } }
            public bool UserDefined { get; set; }
            public bool IsWatched { get; set; }
            public int CodeLineStart { get; set; }
            public int CodeLineEnd { get; set; }
            public ICodeOwner IncludeRuleEventsFrom { get { return null; } }
            public INotifyChildrenChanged HierarchicalChildren { get { return null; } }
            public IHierarchicalObject RootParent { get { return null; } }
        }

        // A collection backed by its name lookup forgets the names of the items Clear() removes.
        [Fact]
        public void ClearEmptiesTheNameLookup()
        {
            // The true argument turns on the name lookup read through Items.
            var items = new ObservableCollectionIHierarchicalObject<Item>(true);
            items.Add(new Item { Name = "A" });
            items.Add(new Item { Name = "B" });

            items.Clear();

            Assert.Empty(items.Items);
            // Only C may be left after this add, so the names A and B must leave no stale keys
            // behind.
            items.Add(new Item { Name = "C" });
            Assert.Equal(new[] { "C" }, items.Items.Keys);
        }

        // Items taken out by Clear() no longer report their renames through ChildNameChanged.
        [Fact]
        public void ClearedItemsNoLongerRaiseChildNameChanged()
        {
            // Built without the argument, since only ChildNameChanged is checked here.
            var items = new ObservableCollectionIHierarchicalObject<Item>();
            var item = new Item { Name = "A" };
            items.Add(item);
            int raised = 0;
            // Subscribed after the add, so only a later rename could raise the count.
            items.ChildNameChanged += (sender, newName) => raised++;

            items.Clear();
            item.Name = "B";

            Assert.Equal(0, raised);
        }

        // A renamed item is found in the name lookup under its new name only.
        [Fact]
        public void RenameMovesTheNameLookupEntry()
        {
            var items = new ObservableCollectionIHierarchicalObject<Item>(true);
            var item = new Item { Name = "A" };
            items.Add(item);

            // The setter raises PropertyChanged, and the collection uses that to move the entry to
            // the new key.
            item.Name = "B";

            // The old key A must be gone, not kept next to B.
            Assert.Equal(new[] { "B" }, items.Items.Keys);
            Assert.Same(item, items.Items["B"]);
        }
    }
}
