using System.CodeDom.Compiler;
using System.Diagnostics;
using System.Globalization;
using System.Resources;

namespace InventorDriver.Properties
{
    /// <summary>
    ///        A strongly-typed resource class, for looking up localized strings, etc.
    ///    </summary>
    [GeneratedCode("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0")]
    [DebuggerNonUserCode]
    internal class LocalizedStrings
    {
        internal static ResourceManager ResourceLoader;

        internal static CultureInfo Culture;
    }
}
