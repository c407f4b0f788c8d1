/*
 * Stands in for the SolidWorks interop assembly (SolidWorks.Interop.sldworks): the application and
 * the document, selection and model objects that Engine and DriversHub use. No CAD host runs here:
 * the application opens a file that exists as a document that holds the components added to it
 * (model, configuration, transform) and saves as a plain-text list of them; it reads nothing of the
 * file, makes no document active and loads no add-in. The other types are the interfaces that the
 * host's objects would implement.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using Microsoft.Win32;

namespace SolidWorks.Interop.sldworks
{
    public interface ISldWorks
    {
        bool Visible { get; set; }
        bool UserControl { get; set; }
        object ActiveDoc { get; }
        ModelDoc2 OpenDoc6(string fileName, int type, int options, string configuration, ref int errors, ref int warnings);
        object ActivateDoc(string name);
        void SendMsgToUser(string message);
        int LoadAddIn(string fileName);
        object GetAddInObject(string clsid);
        int CallBack(string callBackFunction, int defaultRetVal, string callBackArgs);
        object GetMathUtility();
        bool CloseAllDocuments(bool includeUnsaved);
    }

    public interface SldWorks : ISldWorks
    {
    }

    /// <summary>
    /// The application object that CreateObject("SldWorks.Application") and new SldWorksClass()
    /// give.
    /// </summary>
    [ComVisible(true)]
    [Guid("8982FD45-D7CF-4E20-BFC0-54A0E7E05744")]
    [ProgId("SldWorks.Application")]
    public class SldWorksClass : SldWorks
    {
        private const string VersionKey = @"SOFTWARE\Classes\SldWorks.Application.15";

        private readonly List<OpenDocument> m_documents = new List<OpenDocument>();

        public bool Visible { get; set; }

        public bool UserControl { get; set; }

        /// <summary>
        /// No document is made active: the stand-in has no window to show one in.
        /// </summary>
        public object ActiveDoc
        {
            get { return null; }
        }

        /// <summary>
        /// Opens a file that exists as a document of the given type, or gives the document already
        /// open from it; for a missing file errors receives the generic load error (1) and no
        /// document is returned.
        /// </summary>
        public ModelDoc2 OpenDoc6(string fileName, int type, int options, string configuration, ref int errors, ref int warnings)
        {
            warnings = 0;
            if (!File.Exists(fileName))
            {
                errors = 1;
                return null;
            }
            errors = 0;
            OpenDocument document = FindDocument(fileName);
            if (document == null)
            {
                document = new OpenDocument(this, fileName, type);
                m_documents.Add(document);
            }
            return document;
        }

        /// <summary>
        /// The document open from this file, or null.
        /// </summary>
        internal OpenDocument FindDocument(string fileName)
        {
            return m_documents.FirstOrDefault(d => string.Equals(Path.GetFullPath(d.GetPathName()), Path.GetFullPath(fileName), StringComparison.OrdinalIgnoreCase));
        }

        public object ActivateDoc(string name)
        {
            return null;
        }

        /// <summary>
        /// There is no host window to show the message in.
        /// </summary>
        public void SendMsgToUser(string message)
        {
        }

        /// <summary>
        /// Loads nothing and returns -1 (not loaded).
        /// </summary>
        public int LoadAddIn(string fileName)
        {
            return -1;
        }

        public object GetAddInObject(string clsid)
        {
            return null;
        }

        /// <summary>
        /// No add-in answers the call, so it returns 0.
        /// </summary>
        public int CallBack(string callBackFunction, int defaultRetVal, string callBackArgs)
        {
            return 0;
        }

        /// <summary>
        /// Makes the transforms that components are placed by.
        /// </summary>
        public object GetMathUtility()
        {
            return new TransformUtility();
        }

        /// <summary>
        /// Closes every open document, saved or not.
        /// </summary>
        public bool CloseAllDocuments(bool includeUnsaved)
        {
            m_documents.Clear();
            return true;
        }

        /// <summary>
        /// Called by regasm: registers the class also as "SldWorks.Application.15", the versioned
        /// ProgID that Engine reads the installed SolidWorks version from.
        /// </summary>
        [ComRegisterFunction]
        private static void RegisterVersion(Type type)
        {
            // 15 (SolidWorks 2007) is the version the program asks for.
            using (RegistryKey key = Registry.LocalMachine.CreateSubKey(VersionKey))
            using (RegistryKey clsid = key.CreateSubKey("CLSID"))
            {
                key.SetValue("", "SolidWorks stand-in");
                clsid.SetValue("", type.GUID.ToString("B"));
            }
        }

        /// <summary>
        /// Called by regasm /u: removes the versioned ProgID, if there.
        /// </summary>
        [ComUnregisterFunction]
        private static void UnregisterVersion(Type type)
        {
            Registry.LocalMachine.DeleteSubKeyTree(VersionKey, false);
        }
    }

    /// <summary>
    /// A document opened from a file. It holds the components added to it, and SaveAs3 writes them
    /// as a plain-text list. Nothing of the file is read, so its selection, configurations,
    /// extension data and box are not available.
    /// </summary>
    internal class OpenDocument : ModelDoc2, AssemblyDoc
    {
        private const string NotRead = "The SolidWorks stand-in reads nothing of the file.";
        private readonly SldWorksClass m_app;
        private readonly int m_type;
        private readonly List<AddedComponent> m_components = new List<AddedComponent>();
        private string m_pathName;

        public OpenDocument(SldWorksClass app, string pathName, int type)
        {
            m_app = app;
            m_pathName = pathName;
            m_type = type;
        }

        int ModelDoc2.GetType()
        {
            return m_type;
        }

        public string GetPathName()
        {
            return m_pathName;
        }

        /// <summary>
        /// As in SolidWorks, the model must be loaded (opened) first; otherwise nothing is added
        /// and null is returned. The component starts moved to (x, y, z).
        /// </summary>
        public Component2 AddComponent5(string compName, int configOption, string configuration, bool useConfigForPartReferences, string partReferenceConfiguration, double x, double y, double z)
        {
            OpenDocument model = m_app.FindDocument(compName);
            if (model == null)
            {
                return null;
            }
            AddedComponent component = new AddedComponent(model, configuration, m_components.Count(c => c.IGetModelDoc() == model) + 1, new Transform(new double[] { 1, 0, 0, 0, 1, 0, 0, 0, 1, x, y, z, 1, 0, 0, 0 }));
            m_components.Add(component);
            return component;
        }

        /// <summary>
        /// Writes newName as text: this document's file, then one line per component with its
        /// model, configuration and transform; the document is then newName's. Returns 0, no error.
        /// </summary>
        public int SaveAs3(string newName, int saveAsVersion, int options)
        {
            List<string> lines = new List<string>() { "Document " + m_pathName };
            lines.AddRange(m_components.Select(c => c.ToString()));
            File.WriteAllLines(newName, lines);
            m_pathName = newName;
            return 0;
        }

        object ModelDoc2.SelectionManager
        {
            get { throw new NotSupportedException(NotRead); }
        }

        SelectionMgr ModelDoc2.ISelectionManager
        {
            get { throw new NotSupportedException(NotRead); }
        }

        object ModelDoc2.Extension
        {
            get { throw new NotSupportedException(NotRead); }
        }

        object ModelDoc2.IGetActiveConfiguration()
        {
            throw new NotSupportedException(NotRead);
        }

        int ModelDoc2.GetConfigurationCount()
        {
            throw new NotSupportedException(NotRead);
        }

        object ModelDoc2.GetConfigurationNames()
        {
            throw new NotSupportedException(NotRead);
        }

        object AssemblyDoc.GetBox(int options)
        {
            throw new NotSupportedException(NotRead);
        }
    }

    /// <summary>
    /// A component added to an assembly at its top level: its model, configuration and transform.
    /// </summary>
    internal class AddedComponent : Component2
    {
        private readonly OpenDocument m_model;
        private readonly string m_configuration;
        private readonly int m_instance;

        public AddedComponent(OpenDocument model, string configuration, int instance, MathTransform transform)
        {
            m_model = model;
            m_configuration = configuration;
            m_instance = instance;
            Transform2 = transform;
        }

        /// <summary>
        /// The model's name and its instance number, as "Valve-2".
        /// </summary>
        public string Name2
        {
            get { return Path.GetFileNameWithoutExtension(m_model.GetPathName()) + "-" + m_instance; }
        }

        public MathTransform Transform2 { get; set; }

        /// <summary>
        /// A component at the top level has no parent component.
        /// </summary>
        public Component2 GetParent()
        {
            return null;
        }

        public bool IsSuppressed()
        {
            return false;
        }

        public ModelDoc2 IGetModelDoc()
        {
            return m_model;
        }

        public override string ToString()
        {
            return "Component " + Name2 + " " + m_model.GetPathName() + " configuration \"" + m_configuration + "\" transform " + Transform2;
        }
    }

    internal class TransformUtility : MathUtility
    {
        /// <summary>
        /// A transform of the sixteen values: nine rotation values, the translation, the scale and
        /// three unused values.
        /// </summary>
        public object CreateTransform(object arrayData)
        {
            return new Transform((double[])arrayData);
        }
    }

    internal class Transform : MathTransform
    {
        private readonly double[] m_arrayData;

        public Transform(double[] arrayData)
        {
            m_arrayData = arrayData;
        }

        public override string ToString()
        {
            return string.Join(" ", m_arrayData.Select(v => v.ToString(CultureInfo.InvariantCulture)));
        }
    }

    public interface ModelDoc2
    {
        int GetType();
        string GetPathName();
        object SelectionManager { get; }
        SelectionMgr ISelectionManager { get; }
        object Extension { get; }
        object IGetActiveConfiguration();
        int GetConfigurationCount();
        object GetConfigurationNames();
        int SaveAs3(string newName, int saveAsVersion, int options);
    }

    public interface AssemblyDoc
    {
        object GetBox(int options);
        Component2 AddComponent5(string compName, int configOption, string configuration, bool useConfigForPartReferences, string partReferenceConfiguration, double x, double y, double z);
    }

    public interface ModelDocExtension
    {
        object GetMassProperties(int accuracy, ref int status);
    }

    public interface SelectionMgr
    {
        object GetSelectedObject5(int index);
        object GetSelectedObjectsComponent2(int index);
        object IGetSelectedObject4(int index);
        int GetSelectedObjectCount();
        int GetSelectedObjectCount2(int mark);
        int GetSelectedObjectType3(int index, int mark);
    }

    public interface Feature
    {
        string Name { get; set; }
        string GetTypeName();
    }

    public interface Component2
    {
        string Name2 { get; }
        Component2 GetParent();
        bool IsSuppressed();
        ModelDoc2 IGetModelDoc();
        MathTransform Transform2 { get; set; }
    }

    public interface MathUtility
    {
        object CreateTransform(object arrayData);
    }

    public interface MathTransform
    {
    }

    public interface Component
    {
        object GetBox(bool includeRefPlanes, bool includeSketches);
    }

    public interface Configuration
    {
        object IGetRootComponent();
    }

    public interface DisplayDimension
    {
        object GetDimension();
    }

    public interface Dimension
    {
        string Name { get; }
        Feature GetFeatureOwner();
    }

    public interface Sheet
    {
        string GetName();
    }

    public interface IView
    {
        string Name { get; }
    }
}
