/*
 * The disposal part of the Inventor driver: lets go of the source and target documents and of the
 * running Inventor application that the driver holds.
 */
using System.Runtime.InteropServices;

namespace InventorDriver
{
    public partial class InvDriver
    {
        /// <summary>
        /// Releases the COM references to the source and target documents and to the Inventor
        /// application, and clears the fields that held them.
        /// </summary>
        public void Dispose()
        {
            ReleaseComObject(TargetDocument);
            TargetDocument = null;
            ReleaseComObject(SourceDocument);
            SourceDocument = null;
            IsDocumentOpen = false;
            ReleaseComObject(InventorApp);
            InventorApp = null;
        }

        private static void ReleaseComObject(object comObject)
        {
            if (comObject != null && Marshal.IsComObject(comObject))
            {
                Marshal.ReleaseComObject(comObject);
            }
        }
    }
}
