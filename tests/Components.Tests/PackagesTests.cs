/*
 * Checks each component named in Components.txt, in the folder given by the test assembly's
 * ComponentsDir metadata. Each one must open through Engine's package reading as an assembly of
 * that name that holds a ConfiguratorProject subclass.
 */
using System.IO;
using System.Linq;
using System.Reflection;
using Engine;
using Xunit;

namespace Components.Tests
{
    public class PackagesTests
    {
        [Fact]
        public void EveryListedComponentOpensThroughEnginesPackageReading()
        {
            // Single throws unless exactly one ComponentsDir entry exists.
            string dir = typeof(PackagesTests).Assembly.GetCustomAttributes<AssemblyMetadataAttribute>().Single(a => a.Key == "ComponentsDir").Value;
            // Read as the program reads Components.txt: one name a line, up to the first empty line.
            string[] names = File.ReadAllLines(Path.Combine(dir, "Components.txt")).TakeWhile(line => line.Length > 0).ToArray();
            // Stops the loop below from passing on an empty list.
            Assert.NotEmpty(names);
            foreach (string name in names)
            {
                string kbc = Path.Combine(dir, name + ".kbc");
                Assembly assembly;
                using (Stream stream = UtilityFunctions.GetFileStream(kbc))
                    assembly = ConfiguratorIO.GetAssemblyFromPackageStream(stream);
                Assert.Equal(name, assembly.GetName().Name);
                // BaseType is compared, so only direct subclasses of ConfiguratorProject count.
                Assert.Contains(assembly.GetTypes(), t => t.BaseType == typeof(ConfiguratorProject));
            }
        }
    }
}
