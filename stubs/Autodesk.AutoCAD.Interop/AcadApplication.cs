/*
 * Stands in for the AutoCAD interop assembly (Autodesk.AutoCAD.Interop): the application and its
 * documents as Engine and DriversHub use them. No CAD host runs here, so no drawing is open or can
 * be opened and no add-in object can be obtained.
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

    /// <summary>
    /// Never created here (no drawing opens), so its members are never reached.
    /// </summary>
    public class AcadDocument
    {
        public AcadModelSpace ModelSpace
        {
            get { return null; }
        }

        public AcadLayers Layers
        {
            get { return null; }
        }

        public void SaveAs(string fullFileName)
        {
        }

        public void Close(object saveChanges)
        {
        }
    }

    public class AcadModelSpace
    {
        public AcadBlockReference InsertBlock(object insertionPoint, string name, double xScale, double yScale, double zScale, double rotation)
        {
            return null;
        }

        public AcadText AddText(string textString, object insertionPoint, double height)
        {
            return null;
        }
    }

    public class AcadLayers
    {
        public AcadLayer Add(string name)
        {
            return null;
        }
    }

    public class AcadLayer
    {
    }

    public class AcadText
    {
    }

    public class AcadBlockReference
    {
        public string Layer { get; set; }

        /// <summary>
        /// The dynamic block's properties, as an array of AcadDynamicBlockReferenceProperty.
        /// </summary>
        public object GetDynamicBlockProperties()
        {
            return new object[0];
        }
    }

    public class AcadDynamicBlockReferenceProperty
    {
        public string PropertyName { get; set; }

        public object Value { get; set; }
    }
}
