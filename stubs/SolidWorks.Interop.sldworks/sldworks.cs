/*
 * Stands in for the SolidWorks interop assembly (SolidWorks.Interop.sldworks): the application and
 * the document, selection and model objects that Engine and DriversHub use. No CAD host runs here, so the
 * application has no active document, opens nothing and loads no add-in; the other types are the
 * interfaces that the host's objects would implement.
 */
using System.Runtime.InteropServices;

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
    [ProgId("SldWorks.Application")]
    public class SldWorksClass : SldWorks
    {
        public bool Visible { get; set; }

        public bool UserControl { get; set; }

        /// <summary>
        /// No document is ever open.
        /// </summary>
        public object ActiveDoc
        {
            get { return null; }
        }

        /// <summary>
        /// Opens nothing: errors receives the generic load error (1) and no document is returned.
        /// </summary>
        public ModelDoc2 OpenDoc6(string fileName, int type, int options, string configuration, ref int errors, ref int warnings)
        {
            errors = 1;
            warnings = 0;
            return null;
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
        /// Without the host there is no math utility.
        /// </summary>
        public object GetMathUtility()
        {
            return null;
        }

        /// <summary>
        /// No document is open, so closing all of them succeeds.
        /// </summary>
        public bool CloseAllDocuments(bool includeUnsaved)
        {
            return true;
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
