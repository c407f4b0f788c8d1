/*
 * Writes a .kbcfg configuration package to a temporary file and reads back its code, recording and
 * info. It then rewrites the same file with other versions in the info to check the same-version
 * and future-version tests.
 */
using System.IO;
using Engine;
using Xunit;

namespace Engine.Tests
{
    public class ConfiguratorIOTests
    {
        // CAD.cs writes each output's configuration as a .kbcfg package; reading it back gives the
        // code, the recording and the info, and the info's version decides whether it may load.
        [Fact]
        public void ConfigurationPackageReadsBackWithItsVersionRules()
        {
            // The random name keeps runs apart, and the finally block deletes the file even when
            // an assertion fails.
            string file = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".kbcfg");
            var info = new ConfiguratorInfo();
            try
            {
                Assert.True(ConfiguratorIO.WriteConfigurationPackageFromCodeString("Public Class P1Class\r\nEnd Class", "<Recording />", file, info));

                Assert.Equal("Public Class P1Class\r\nEnd Class", ConfiguratorIO.GetConfiguratorCodeStringFromFile(file));
                Assert.Equal("<Recording />", ConfiguratorIO.GetRecordingFromConfigurationFile(file));
                // The info read back carries the running ELTALIA version, so the first package is
                // the same version and not a future one.
                Assert.Equal(UtilityFunctions.GetELTALIAVersion(), ConfiguratorIO.GetConfiguratorInfoFromFile(file).ELTALIAVersion);
                Assert.True(ConfiguratorIO.IsSameELTALIAVersion(file));
                Assert.False(ConfiguratorIO.IsFutureELTALIAVersion(file));

                info.ELTALIAVersion = "99.0.0.0";
                // The return value is not checked here; the same file is overwritten.
                ConfiguratorIO.WriteConfigurationPackageFromCodeString("x", "", file, info);
                Assert.False(ConfiguratorIO.IsSameELTALIAVersion(file));
                Assert.True(ConfiguratorIO.IsFutureELTALIAVersion(file));

                info.ELTALIAVersion = "0.9.0.0";
                ConfiguratorIO.WriteConfigurationPackageFromCodeString("x", "", file, info);
                Assert.False(ConfiguratorIO.IsSameELTALIAVersion(file));
                Assert.False(ConfiguratorIO.IsFutureELTALIAVersion(file));
            }
            finally
            {
                File.Delete(file);
            }
        }
    }
}
