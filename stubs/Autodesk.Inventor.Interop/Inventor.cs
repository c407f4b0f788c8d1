/*
 * Stands in for the Autodesk Inventor interop assembly (Autodesk.Inventor.Interop, namespace
 * Inventor): the application, documents, model browser, occurrences and selection that Engine and
 * the Inventor driver use. No CAD host runs here, so the application has no active document and
 * opens no file; the other types are the interfaces that the host's objects would implement.
 */
using System.Collections;
using System.Runtime.InteropServices;

namespace Inventor
{
    /// <summary>
    /// The application object that the ProgID "Inventor.Application" creates.
    /// </summary>
    [ProgId("Inventor.Application")]
    public class Application
    {
        private readonly Documents m_documents = new ClosedDocuments();

        public bool Visible { get; set; }

        /// <summary>
        /// No document is ever open.
        /// </summary>
        public Document ActiveDocument
        {
            get { return null; }
        }

        public Documents Documents
        {
            get { return m_documents; }
        }

        /// <summary>
        /// Opens no file: without the host program the document can't be read.
        /// </summary>
        private class ClosedDocuments : Documents
        {
            public Document Open(string fullDocumentName, bool openVisible)
            {
                return null;
            }
        }
    }

    public interface Documents
    {
        Document Open(string fullDocumentName, bool openVisible);
    }

    public enum DocumentTypeEnum
    {
        kPartDocumentObject = 12290,
        kAssemblyDocumentObject = 12291
    }

    public interface Document
    {
        DocumentTypeEnum DocumentType { get; }
        BrowserPanes BrowserPanes { get; }
    }

    public interface PartDocument : Document
    {
        PartComponentDefinition ComponentDefinition { get; }
        SelectSet SelectSet { get; }
    }

    public interface AssemblyDocument : Document
    {
        AssemblyComponentDefinition ComponentDefinition { get; }
        SelectSet SelectSet { get; }
    }

    public interface DrawingDocument : Document
    {
    }

    public interface SelectSet
    {
        int Count { get; }
        object this[int index] { get; }
    }

    public interface ComponentDefinition
    {
    }

    public interface PartComponentDefinition : ComponentDefinition
    {
        WorkPlanes WorkPlanes { get; }
    }

    public interface AssemblyComponentDefinition : ComponentDefinition
    {
        ComponentOccurrences Occurrences { get; }
    }

    public interface ComponentOccurrences : IEnumerable
    {
        ComponentOccurrence this[int index] { get; }
    }

    public interface ComponentOccurrence
    {
        string Name { get; }
        IEnumerable SubOccurrences { get; }
        ComponentDefinition Definition { get; }
    }

    public interface WorkPlanes
    {
        WorkPlane this[string name] { get; }
    }

    public interface WorkPlane
    {
    }

    public interface PartFeature
    {
    }

    public interface Parameter
    {
        string Name { get; }
    }

    public interface DimensionConstraint
    {
        Application Application { get; }
        object Parent { get; }
        Parameter Parameter { get; }
    }

    public interface FeatureDimension
    {
        Application Application { get; }
        object Parent { get; }
        Parameter Parameter { get; }
    }

    public interface BrowserPanes
    {
        BrowserPane ActivePane { get; }
    }

    public interface BrowserPane
    {
        BrowserNode GetBrowserNodeFromObject(object obj);
    }

    public interface BrowserNode
    {
        object NativeObject { get; }
        BrowserNodeDefinition BrowserNodeDefinition { get; }
        object Parent { get; }
    }

    public interface BrowserNodeDefinition
    {
        string Label { get; }
    }

    public interface UnitsOfMeasure
    {
    }
}
