using System.Collections.Generic;
using System.ComponentModel;
using Engine;
using Xunit;

namespace Engine.Tests
{
    public class ConfiguratorWatcherTests
    {
        // Views bind through INotifyPropertyChanged, so a change of IsDirty must reach them that way.
        [Fact]
        public void IsDirtyChangeReachesListenersOfTheNotifyInterface()
        {
            var watcher = new ConfiguratorWatcher() as INotifyPropertyChanged;
            Assert.NotNull(watcher);
            var names = new List<string>();
            watcher.PropertyChanged += (s, e) => names.Add(e.PropertyName);

            ((ConfiguratorWatcher)watcher).IsDirty = true;

            Assert.Equal(new[] { "IsDirty" }, names);
        }
    }
}
