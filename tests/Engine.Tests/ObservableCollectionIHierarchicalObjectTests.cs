using System.ComponentModel;
using Engine;
using Xunit;

namespace Engine.Tests
{
    public class ObservableCollectionIHierarchicalObjectTests
    {
        class Item : IHierarchicalObject
        {
            public event PropertyChangedEventHandler PropertyChanged { add { } remove { } }
            public string Name { get; set; }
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
            var items = new ObservableCollectionIHierarchicalObject<Item>(true);
            items.Add(new Item { Name = "A" });
            items.Add(new Item { Name = "B" });

            items.Clear();

            Assert.Empty(items.Items);
            items.Add(new Item { Name = "C" });
            Assert.Equal(new[] { "C" }, items.Items.Keys);
        }
    }
}
