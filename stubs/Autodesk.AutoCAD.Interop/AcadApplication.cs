/*
 * Stands in for the AutoCAD interop assembly (Autodesk.AutoCAD.Interop): the application and its
 * documents as Engine and DriversHub use them. No CAD host runs here: a drawing file that exists
 * opens as a document that holds the layers, blocks and texts added to it and saves as a plain-text
 * list of them; it reads nothing of the file, no drawing becomes active and no add-in object can be
 * obtained.
 */
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;

namespace Autodesk.AutoCAD.Interop
{
    /// <summary>
    /// The application object that the ProgID "AutoCAD.Application.18" creates.
    /// </summary>
    [ComVisible(true)]
    [Guid("30AAEDA9-A895-4BBE-BD5D-4B621F04E041")]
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
        /// No drawing is made active: the stand-in has no window to show one in.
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
        /// Opens a drawing file that exists; a missing file gives no document.
        /// </summary>
        public AcadDocument Open(string name, object readOnly)
        {
            return File.Exists(name) ? new AcadDocument(name) : null;
        }
    }

    /// <summary>
    /// A drawing opened from a file: it holds the layers and the model space's blocks and texts,
    /// and SaveAs writes them as a plain-text list.
    /// </summary>
    public class AcadDocument
    {
        private readonly string m_name;
        private readonly AcadModelSpace m_modelSpace = new AcadModelSpace();
        private readonly AcadLayers m_layers = new AcadLayers();

        internal AcadDocument(string name)
        {
            m_name = name;
        }

        public AcadModelSpace ModelSpace
        {
            get { return m_modelSpace; }
        }

        public AcadLayers Layers
        {
            get { return m_layers; }
        }

        /// <summary>
        /// Writes fullFileName as text: the drawing's file, its layers, then one line per block
        /// and text in the order they were added.
        /// </summary>
        public void SaveAs(string fullFileName)
        {
            List<string> lines = new List<string>() { "Drawing " + m_name };
            lines.AddRange(m_layers.m_names.Select(n => "Layer " + n));
            lines.AddRange(m_modelSpace.m_entities.Select(e => e.ToString()));
            File.WriteAllLines(fullFileName, lines);
        }

        /// <summary>
        /// Nothing is held open outside this object, so there is nothing to release.
        /// </summary>
        public void Close(object saveChanges)
        {
        }

        /// <summary>
        /// A point's coordinates as text.
        /// </summary>
        internal static string Format(IEnumerable<double> values)
        {
            return string.Join(" ", values.Select(v => v.ToString(CultureInfo.InvariantCulture)));
        }
    }

    public class AcadModelSpace
    {
        internal readonly List<object> m_entities = new List<object>();

        /// <summary>
        /// Inserts the block (a drawing file or a block name) at the point, with its scales and
        /// its rotation in radians.
        /// </summary>
        public AcadBlockReference InsertBlock(object insertionPoint, string name, double xScale, double yScale, double zScale, double rotation)
        {
            AcadBlockReference block = new AcadBlockReference(name, (double[])insertionPoint, new double[] { xScale, yScale, zScale }, rotation);
            m_entities.Add(block);
            return block;
        }

        public AcadText AddText(string textString, object insertionPoint, double height)
        {
            AcadText text = new AcadText(textString, (double[])insertionPoint, height);
            m_entities.Add(text);
            return text;
        }
    }

    public class AcadLayers
    {
        internal readonly List<string> m_names = new List<string>();

        /// <summary>
        /// Adds the layer unless the drawing has it already.
        /// </summary>
        public AcadLayer Add(string name)
        {
            if (!m_names.Contains(name))
            {
                m_names.Add(name);
            }
            return new AcadLayer();
        }
    }

    public class AcadLayer
    {
    }

    public class AcadText
    {
        private readonly string m_textString;
        private readonly double[] m_insertionPoint;
        private readonly double m_height;

        internal AcadText(string textString, double[] insertionPoint, double height)
        {
            m_textString = textString;
            m_insertionPoint = insertionPoint;
            m_height = height;
        }

        public override string ToString()
        {
            return "Text \"" + m_textString + "\" at " + AcadDocument.Format(m_insertionPoint) + " height " + m_height.ToString(CultureInfo.InvariantCulture);
        }
    }

    public class AcadBlockReference
    {
        private readonly string m_name;
        private readonly double[] m_insertionPoint;
        private readonly double[] m_scale;
        private readonly double m_rotation;

        internal AcadBlockReference(string name, double[] insertionPoint, double[] scale, double rotation)
        {
            m_name = name;
            m_insertionPoint = insertionPoint;
            m_scale = scale;
            m_rotation = rotation;
        }

        public string Layer { get; set; }

        /// <summary>
        /// The dynamic block's properties, as an array of AcadDynamicBlockReferenceProperty: none,
        /// as the block's file is not read.
        /// </summary>
        public object GetDynamicBlockProperties()
        {
            return new object[0];
        }

        public override string ToString()
        {
            return "Block " + m_name + " at " + AcadDocument.Format(m_insertionPoint) + " scale " + AcadDocument.Format(m_scale) + " rotation " + m_rotation.ToString(CultureInfo.InvariantCulture) + " layer " + Layer;
        }
    }

    public class AcadDynamicBlockReferenceProperty
    {
        public string PropertyName { get; set; }

        public object Value { get; set; }
    }
}
