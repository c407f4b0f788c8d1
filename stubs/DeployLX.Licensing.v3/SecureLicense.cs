/*
 * Stands in for the DeployLX licensing library (DeployLX.Licensing.v3) as the about window uses it.
 * The stand-in always refuses: there is no key and no valid licence, and deactivation fails.
 */
namespace DeployLX.Licensing.v3
{
    /// <summary>
    /// A licence; none is ever granted, so it has no serial number.
    /// </summary>
    public class SecureLicense
    {
        public string SerialNumber
        {
            get { return null; }
        }
    }

    public class LicenseFile
    {
        /// <summary>
        /// Reads no licence from the file.
        /// </summary>
        public void Load(string path)
        {
        }
    }

    public class LicenseValidationRequestInfo
    {
        public LicenseFile LicenseFile { get; set; }
    }

    public static class SecureLicenseManager
    {
        /// <summary>
        /// Deactivation always fails.
        /// </summary>
        public static bool Deactivate(SecureLicense license, object instance, object requestInfo, object serverAddress)
        {
            return false;
        }
    }
}
