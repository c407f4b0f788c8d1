/*
 * Stands in for the AutoCAD interop assembly (Autodesk.AutoCAD.Interop): the application and its
 * documents as Engine uses them. No CAD host runs here, so no drawing is open or can be opened and
 * no add-in object can be obtained.
 */
using System.Runtime.InteropServices;

namespace Autodesk.AutoCAD.Interop
{
    /// <summary>
    /// The application object that the ProgID "AutoCAD.Application.18" creates.
    /// </summary>
    [ProgId("AutoCAD.Application.18")]
    public class AcadApplication
    {
        private readonly AcadDocuments m_documents = new AcadDocuments();

        public bool Visible { get; set; }

        public AcadDocuments Documents
        {
            get { return m_documents; }
        }

        /// <summary>
        /// No drawing is ever open.
        /// </summary>
        public AcadDocument ActiveDocument
        {
            get { return null; }
        }

        /// <summary>
        /// No add-in is loaded, so no interface object is found.
        /// </summary>
        public object GetInterfaceObject(string progId)
        {
            return null;
        }
    }

    public class AcadDocuments
    {
        /// <summary>
        /// Opens no drawing: without the host program the file can't be read.
        /// </summary>
        public AcadDocument Open(string name, object readOnly)
        {
            return null;
        }
    }

    public class AcadDocument
    {
    }
}
