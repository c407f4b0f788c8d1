using System.Collections.Generic;
using System.ComponentModel;
using Engine;
using Xunit;

namespace Engine.Tests
{
    public class ConfiguratorInfoTests
    {
        // A binding listens only through INotifyPropertyChanged, so the info's setters must reach
        // a listener that holds it under that interface.
        [Fact]
        public void InfoReportsChangesThroughINotifyPropertyChanged()
        {
            var notifier = new ConfiguratorInfo() as INotifyPropertyChanged;
            Assert.NotNull(notifier);

            var names = new List<string>();
            notifier.PropertyChanged += (s, e) => names.Add(e.PropertyName);
            var info = (ConfiguratorInfo)notifier;
            info.MajorVersion = 2;
            info.FilePath = "Part";
            Assert.Equal(new[] { "MajorVersion", "FilePath" }, names);
        }
    }
}
