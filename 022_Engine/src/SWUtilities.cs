/*
 * Reads the first item of the running CAD application's current selection and turns it into a
 * reference string. Dimensions, reference planes and axes, features and components get an '@' and
 * '/' path, built by walking the owning component up to the top document. Drawing sheets and views
 * get their plain names. GetSelectedNameAndType is the dispatcher: it checks that the CAD process
 * is running, picks a reader by the selected object's type, derives a suggested name from the text
 * before the first '@', and releases its COM references in a fixed order. Other members list
 * configuration names, measure bounding boxes, open documents by extension, load the database
 * add-in, fingerprint parts and build rotation matrices. No member keeps state between calls: each
 * one re-reads the active document and selection.
 */
using System;
using System.Windows;
using System.IO;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using System.Diagnostics;
using System.Configuration;
using SolidWorks.Interop.sldworks;
using SolidWorks.Interop.swconst;

namespace Engine
{
    /// <summary>
    /// Implements I3DCADUtilities for the CAD application. The class has no instance fields, so one
    /// instance can serve any number of calls, and GetSelectedNameAndType creates a fresh one
    /// whenever it needs the readers.
    /// </summary>
    public class SWUtilities : I3DCADUtilities
    {
        /// <summary>
        /// Load error code that OpenDoc accepts alongside zero. Any other nonzero code from the
        /// open call is shown to the user through the CAD application, but OpenDoc still returns
        /// true.
        /// </summary>
        private const int AlreadyOpenErrorCode = 512;

        public SWUtilities()
        { }

        private bool GetSolidWorksPath(ref string strFilePath)
        {
            RegistryKey oKey = null;
            bool bRetVal = false;

            oKey = Registry.ClassesRoot.OpenSubKey("sldworks.Application\\CLSID");
            if (oKey != null)
            {
                string sKey = (string)oKey.GetValue("");
                oKey = Registry.ClassesRoot.OpenSubKey("CLSID\\" + sKey + "\\LocalServer32");
                if (oKey != null)
                {
                    strFilePath = Convert.ToString(oKey.GetValue(""));
                    if (strFilePath.Length > 0)
                    {
                        bRetVal = true;
                    }
                }
            }

            if (!bRetVal)
            {
                strFilePath = "";
            }

            return bRetVal;
        }
        /// <summary>
        /// Attaches to the CAD application through CreateObject and makes its window visible. It
        /// returns the active document's full path only when that document is a part or an
        /// assembly; a drawing or no open document gives an empty string.
        /// </summary>
        public static string GetSWPath()
        {
            SldWorks swApp = ((SldWorks)(Interaction.CreateObject("SldWorks.Application", "")));
            swApp.Visible = true;
            SolidWorks.Interop.sldworks.ModelDoc2 swModel = ((SolidWorks.Interop.sldworks.ModelDoc2)(swApp.ActiveDoc));
            if ((swModel != null))
            {
                if (((swModel.GetType()
                            == ((int)(swDocumentTypes_e.swDocASSEMBLY))) 
                            || (swModel.GetType()
                            == ((int)(swDocumentTypes_e.swDocPART)))))
                {
                    return swModel.GetPathName();
                }
                else
                {
                    return "";
                }
            }
            else
            {
                return "";
            }
        }
        /// <summary>
        /// Returns the reference name of a selected reference plane when bOnlyPlane is true, or of
        /// a plane or axis when it is false, and an empty string for any other selection or none.
        /// For a feature inside a component the result is Feature@Path and partOwnerName receives
        /// Path alone. At top level the result is the bare feature name and partOwnerName is empty.
        /// isPart starts true and is only overwritten on success, so an empty result always leaves
        /// it true.
        /// </summary>
        public string GetCurrentSelectedPlaneOrAxis(SolidWorks.Interop.sldworks.SldWorks sldApp, bool bOnlyPlane, ref bool isPart, ref string partOwnerName)
        {
            partOwnerName = "";
            if ((sldApp == null))
            {
                // A null application argument is replaced by a CreateObject lookup, so callers may
                // pass null. The same fallback appears in every selection reader below.
                sldApp = ((SolidWorks.Interop.sldworks.SldWorks)(Interaction.CreateObject("SldWorks.Application", "")));
            }
            SolidWorks.Interop.sldworks.ModelDoc2 swModel = ((SolidWorks.Interop.sldworks.ModelDoc2)(sldApp.ActiveDoc));
            isPart = true;
            if ((swModel != null))
            {
                string modelName = System.IO.Path.GetFileNameWithoutExtension(swModel.GetPathName());

                SolidWorks.Interop.sldworks.SelectionMgr swSelMgr = ((SolidWorks.Interop.sldworks.SelectionMgr)(swModel.SelectionManager));
                // Only the first selected item counts. GetSelectedObjectsComponent2(1) gives the
                // component that owns that item, or null when the item belongs to the active
                // document itself.
                Object swObject = swSelMgr.GetSelectedObject5(1);
                SolidWorks.Interop.sldworks.Component2 comp = ((SolidWorks.Interop.sldworks.Component2)(swSelMgr.GetSelectedObjectsComponent2(1)));
                System.Text.StringBuilder csb = new System.Text.StringBuilder();

                if ((swObject is SolidWorks.Interop.sldworks.Feature))
                {
                    SolidWorks.Interop.sldworks.Feature feat = ((SolidWorks.Interop.sldworks.Feature)(swObject));
                    String typeName = feat.GetTypeName();

                    // With bOnlyPlane set, an axis fails both this test and the next one, so it
                    // yields an empty string.
                    if ((bOnlyPlane && (feat.GetTypeName() == "RefPlane")))
                    {
                        if ((comp != null))
                        {
                            // The path is built leaf first: each component name is rewritten by
                            // AdjustComponentName and every parent is inserted in front with a
                            // '/'. Example in top document Top: the leaf Name2 'SubAsm-1/Part-1'
                            // becomes 'Part-1@SubAsm', its parent 'SubAsm-1' becomes
                            // 'SubAsm-1@Top', and the path is 'SubAsm-1@Top/Part-1@SubAsm'.
                            csb.Append(AdjustComponentName(modelName, comp.Name2));
                            comp = comp.GetParent();
                            while(comp != null)
                            {
                                csb.Insert(0, "/");
                                csb.Insert(0, AdjustComponentName(modelName, comp.Name2));
                                comp = comp.GetParent();
                            }
                            // The owner path is captured before the feature prefix is added. In
                            // the example, partOwnerName stays 'SubAsm-1@Top/Part-1@SubAsm' while
                            // the return value becomes 'Plane1@SubAsm-1@Top/Part-1@SubAsm'.
                            partOwnerName = csb.ToString();
                            csb.Insert(0, "@");
                            csb.Insert(0, feat.Name);
                        }
                        else
                        {
                            csb.Append(feat.Name);
                        }

                        // isPart reports the active document's type, not the owning component's
                        // type, so a plane picked inside a part component of an assembly gives
                        // false.
                        isPart = (swModel.GetType() == (int)swDocumentTypes_e.swDocPART);

                        return csb.ToString();
                    }

                    // Repeats the plane branch with axes also admitted. It is reached only when
                    // bOnlyPlane is false, because the branch above already returns for every
                    // plane when bOnlyPlane is true.
                    if ((!bOnlyPlane && ((feat.GetTypeName() == "RefPlane") 
                                || (feat.GetTypeName() == "RefAxis"))))
                    {
                        if ((comp != null))
                        {
                            csb.Append(AdjustComponentName(modelName, comp.Name2));
                            comp = comp.GetParent();
                            while(comp != null)
                            {
                                csb.Insert(0, "/");
                                csb.Insert(0, AdjustComponentName(modelName, comp.Name2));
                                comp = comp.GetParent();
                            }
                            partOwnerName = csb.ToString();
                            csb.Insert(0, "@");
                            csb.Insert(0, feat.Name);
                        }
                        else
                        {
                            csb.Append(feat.Name);
                        }

                        isPart = (swModel.GetType() == (int)swDocumentTypes_e.swDocPART);

                        return csb.ToString();
                    }
                }
            }

            return "";
        }
        /// <summary>
        /// Returns the selected display dimension as Name@Feature, followed by '@' and the
        /// component path when the dimension lives in a component. For example, 'D1@Sketch1' inside
        /// the example component becomes 'D1@Sketch1@SubAsm-1@Top/Part-1@SubAsm'. Any other
        /// selection yields an empty string.
        /// </summary>
        public string GetCurrentSelectedDimension(SolidWorks.Interop.sldworks.SldWorks sldApp)
        {
            if ((sldApp == null))
            {
                sldApp = ((SolidWorks.Interop.sldworks.SldWorks)(Interaction.CreateObject("SldWorks.Application", "")));
            }
            SolidWorks.Interop.sldworks.ModelDoc2 swModel = ((SolidWorks.Interop.sldworks.ModelDoc2)(sldApp.ActiveDoc));
            if ((swModel != null))
            {
                string modelName = System.IO.Path.GetFileNameWithoutExtension(swModel.GetPathName());

                SolidWorks.Interop.sldworks.SelectionMgr swSelMgr = ((SolidWorks.Interop.sldworks.SelectionMgr)(swModel.SelectionManager));
                Object swObject = swSelMgr.GetSelectedObject5(1);
                SolidWorks.Interop.sldworks.Component2 comp = ((SolidWorks.Interop.sldworks.Component2)(swSelMgr.GetSelectedObjectsComponent2(1)));
                System.Text.StringBuilder csb = new System.Text.StringBuilder();

                if ((swObject is SolidWorks.Interop.sldworks.DisplayDimension))
                {
                    // The selected object is the display annotation; the model dimension behind it
                    // supplies the name and the owning feature used in the reference.
                    SolidWorks.Interop.sldworks.Dimension swDim  = ((SolidWorks.Interop.sldworks.Dimension)((SolidWorks.Interop.sldworks.DisplayDimension)(swObject)).GetDimension());
                    String modelItem = swDim.Name;

                    SolidWorks.Interop.sldworks.Feature feat = swDim.GetFeatureOwner();

                    // A dimension without an owning feature keeps its bare name, so the result
                    // then contains one '@' fewer.
                    if ((feat != null))
                    {
                        modelItem = (modelItem + ("@" + feat.Name));
                    }
                    if ((comp != null))
                    {
                        csb.Append(AdjustComponentName(modelName, comp.Name2));
                        comp = comp.GetParent();
                        while(comp != null)
                        {
                            csb.Insert(0, "/");
                            csb.Insert(0, AdjustComponentName(modelName, comp.Name2));
                            comp = comp.GetParent();
                        }
                        csb.Insert(0, "@");
                        csb.Insert(0, modelItem);
                    }
                    else
                    {
                        csb.Append(modelItem);
                    }

                    return csb.ToString();
                }
            }

            return "";
        }
        /// <summary>
        /// Returns the selected feature's reference name and hands the feature object back through
        /// feat. feat is reset to null first, so a selection that is not a feature leaves it null.
        /// </summary>
        public string GetCurrentSelectedFeature(SolidWorks.Interop.sldworks.SldWorks sldApp, ref Feature feat)
        {
            feat = null;

            if ((sldApp == null))
            {
                sldApp = ((SolidWorks.Interop.sldworks.SldWorks)(Interaction.CreateObject("SldWorks.Application", "")));
            }
            SolidWorks.Interop.sldworks.ModelDoc2 swModel = ((SolidWorks.Interop.sldworks.ModelDoc2)(sldApp.ActiveDoc));
            if ((swModel != null))
            {
                string modelName = System.IO.Path.GetFileNameWithoutExtension(swModel.GetPathName());

                SolidWorks.Interop.sldworks.SelectionMgr swSelMgr = ((SolidWorks.Interop.sldworks.SelectionMgr)(swModel.SelectionManager));
                Object swObject = swSelMgr.GetSelectedObject5(1);
                SolidWorks.Interop.sldworks.Component2 comp = ((SolidWorks.Interop.sldworks.Component2)(swSelMgr.GetSelectedObjectsComponent2(1)));

                if ((swObject is SolidWorks.Interop.sldworks.Feature))
                {
                    feat = (swObject as SolidWorks.Interop.sldworks.Feature);
                    System.Text.StringBuilder csb = new System.Text.StringBuilder();

                    // In a part document the plain feature name is used even if the selection
                    // manager reports a component. Only other document types with an owning
                    // component add the path, giving Feature@Path.
                    if ((swModel.GetType() == (int)swDocumentTypes_e.swDocPART))
                    {
                        csb.Append(feat.Name);
                    }
                    else if ((comp != null))
                    {
                        csb.Append(AdjustComponentName(modelName, comp.Name2));
                        comp = comp.GetParent();
                        while(comp != null)
                        {
                            csb.Insert(0, "/");
                            csb.Insert(0, AdjustComponentName(modelName, comp.Name2));
                            comp = comp.GetParent();
                        }
                        csb.Insert(0, "@");
                        csb.Insert(0, feat.Name);
                    }
                    else
                    {
                        csb.Append(feat.Name);
                    }

                    return csb.ToString();
                }
            }

            return "";
        }
        /// <summary>
        /// Splits a selected feature into its name and, in an assembly, its component path, instead
        /// of joining them as GetCurrentSelectedFeature does. The result is true only when both
        /// parts are resolved. In an assembly that needs an owning component, so a feature of the
        /// top-level assembly sets featName and feat but returns false with compName empty.
        /// </summary>
        public bool GetCurrentSelectedFeature2(SolidWorks.Interop.sldworks.SldWorks sldApp, ref string featName, ref string compName, ref Feature feat)
        {
            featName = "";
            compName = "";
            feat = null;

            if ((sldApp == null))
            {
                sldApp = ((SolidWorks.Interop.sldworks.SldWorks)(Interaction.CreateObject("SldWorks.Application", "")));
            }

            SolidWorks.Interop.sldworks.ModelDoc2 swModel = ((SolidWorks.Interop.sldworks.ModelDoc2)(sldApp.ActiveDoc));
            bool foundFeatName = false;
            bool foundCompName = false;

            if ((swModel != null))
            {
                string modelName = System.IO.Path.GetFileNameWithoutExtension(swModel.GetPathName());

                SolidWorks.Interop.sldworks.SelectionMgr swSelMgr = ((SolidWorks.Interop.sldworks.SelectionMgr)(swModel.SelectionManager));
                Object swObject = swSelMgr.GetSelectedObject5(1);
                SolidWorks.Interop.sldworks.Component2 comp = ((SolidWorks.Interop.sldworks.Component2)(swSelMgr.GetSelectedObjectsComponent2(1)));

                if ((swObject is SolidWorks.Interop.sldworks.Feature))
                {
                    SolidWorks.Interop.sldworks.Feature feat0 = (swObject as SolidWorks.Interop.sldworks.Feature);
                    feat = feat0;
                    System.Text.StringBuilder csb = new System.Text.StringBuilder();

                    featName = feat0.Name;
                    foundFeatName = true;

                    // Every document type other than an assembly counts as having its component
                    // resolved, with compName left empty. This is what lets a part return true.
                    if ((swModel.GetType() == (int)swDocumentTypes_e.swDocASSEMBLY))
                    {
                        if ((comp != null))
                        {
                            csb.Append(AdjustComponentName(modelName, comp.Name2));
                            comp = comp.GetParent();
                            while(comp != null)
                            {
                                csb.Insert(0, "/");
                                csb.Insert(0, AdjustComponentName(modelName, comp.Name2));
                                comp = comp.GetParent();
                            }

                            foundCompName = true;
                        }

                        compName = csb.ToString();
                    }
                    else
                    {
                        foundCompName = true;
                    }
                }
            }

            if (foundCompName && foundFeatName)
            {
                return true;
            }

            return false;
        }
        /// <summary>
        /// Returns the component path of a selected component. When the selection resolves to no
        /// object but exactly one item is selected, it returns the active document's file name
        /// instead. A selected item with no owning component shows the
        /// UserTriedToCaptureTopLevelModel message and returns an empty string, and so does a
        /// non-component item inside a component.
        /// </summary>
        public string GetCurrentSelectedComponent(SolidWorks.Interop.sldworks.SldWorks sldApp)
        {
            if ((sldApp == null))
            {
                sldApp = ((SolidWorks.Interop.sldworks.SldWorks)(Interaction.CreateObject("SldWorks.Application", "")));
            }

            SolidWorks.Interop.sldworks.ModelDoc2 swModel = ((SolidWorks.Interop.sldworks.ModelDoc2)(sldApp.ActiveDoc));
            if ((swModel != null))
            {
                string modelName = System.IO.Path.GetFileNameWithoutExtension(swModel.GetPathName());

                SolidWorks.Interop.sldworks.SelectionMgr swSelMgr = ((SolidWorks.Interop.sldworks.SelectionMgr)(swModel.SelectionManager));
                Object swObject = swSelMgr.GetSelectedObject5(1);
                SolidWorks.Interop.sldworks.Component2 comp = ((SolidWorks.Interop.sldworks.Component2)(swSelMgr.GetSelectedObjectsComponent2(1)));

                // The branches are tested in order: a component with its owner path; then an
                // object with no owning component; then a single selection that resolves to no
                // object; then any other selected object.
                if ((swObject is SolidWorks.Interop.sldworks.Component2)
                            && (comp != null))
                {
                    System.Text.StringBuilder csb = new System.Text.StringBuilder();

                    if ((comp != null))
                    {
                        csb.Append(AdjustComponentName(modelName, comp.Name2));
                        comp = comp.GetParent();
                        while(comp != null)
                        {
                            csb.Insert(0, "/");
                            csb.Insert(0, AdjustComponentName(modelName, comp.Name2));
                            comp = comp.GetParent();
                        }
                    }

                    return csb.ToString();
                }
                else if ((swObject != null) && (comp == null))
                {
                    KBMessage.Show(Engine.Properties.Resources.UserTriedToCaptureTopLevelModel);
                    return "";
                }
                else if ((swObject == null)
                            && (swSelMgr.GetSelectedObjectCount() == 1))
                {
                    // GetFileName keeps the extension, e.g. 'Top.SLDASM', unlike the
                    // extension-less modelName used inside component paths.
                    return System.IO.Path.GetFileName(swModel.GetPathName());
                }
                else if ((swObject != null))
                {
                    KBMessage.Show(Engine.Properties.Resources.UserTriedToCaptureTopLevelModel);
                    return "";
                }
            }

            return "";
        }
        /// <summary>
        /// Turns a component's Name2 into Name@Parent. Parent is the immediate parent segment with
        /// its instance suffix cut, or mainAsmName for a component directly in the top document.
        /// 'SubAsm-1/Part-2' gives 'Part-2@SubAsm', and 'Part-1' in Top gives 'Part-1@Top'. Only
        /// the last two segments are used, so 'A-1/B-1/C-1' gives 'C-1@B'.
        /// </summary>
        private string AdjustComponentName(string mainAsmName, string compName)
        {
            string[] compNameParts = compName.Split('/');

            if (compNameParts.Length > 1)
            {
                string iString = compNameParts[compNameParts.Length - 2];
                iString = CutInstanceNumber(iString);
                string curCompName = compNameParts[compNameParts.Length - 1];

                return string.Concat(curCompName, "@", iString);
            }

            return compName + "@" + mainAsmName;
        }
        /// <summary>
        /// Removes everything from the last '-' onward: 'SubAsm-1' becomes 'SubAsm' and
        /// 'Bracket-Left-3' becomes 'Bracket-Left'. A name with no dash, or whose last dash is its
        /// first character, is returned unchanged because dashInd is then -1 or 0.
        /// </summary>
        private string CutInstanceNumber(string compName)
        {
            int dashInd = compName.LastIndexOf('-', compName.Length - 1);
            if (dashInd <= 0)
            {
                return compName;
            }

            return compName.Remove(dashInd, compName.Length - dashInd);
        }
        /// <summary>
        /// Lists the configurations of the document behind comp, falling back to the active
        /// document when the component returns no model document. Null for both arguments, or a
        /// suppressed component, gives an empty string. Any exception from the CAD calls is shown
        /// in a warning box, and the method then returns an empty string.
        /// </summary>
        public string GetConfigurationsList(SolidWorks.Interop.sldworks.SldWorks sldApp, SolidWorks.Interop.sldworks.Component2 comp)
        {
            if (sldApp == null && comp == null)
            {
                return "";
            }

            try 
            {
                ModelDoc2 swModelEx;

                // The suppression test comes first, so a suppressed component returns an empty
                // string without its document being queried.
                if (!comp.IsSuppressed())
                {
                    swModelEx = comp.IGetModelDoc();
                    if (swModelEx == null)
                    {
                        // Fallback when the component yields no document: the active document's
                        // configurations are listed instead.
                        swModelEx = sldApp.ActiveDoc as ModelDoc2;
                    }

                    return GetConfigurationsList(swModelEx);
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message, Engine.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Warning);
            }

            return "";
        }
        /// <summary>
        /// Lists the configurations of the component selected first in the active document. It
        /// returns an empty string when no document is active, the first selection is not a
        /// component, or the component is suppressed. It also returns an empty string when a CAD
        /// call throws, after showing a warning box.
        /// </summary>
        public string GetConfigurationsList(SolidWorks.Interop.sldworks.SldWorks sldApp)
        {
            //Check SW
            if (sldApp == null)
            {
                sldApp = ((SolidWorks.Interop.sldworks.SldWorks)(Interaction.CreateObject("SldWorks.Application", "")));
            }

            //Get current model
            SolidWorks.Interop.sldworks.ModelDoc2 swModel = ((SolidWorks.Interop.sldworks.ModelDoc2)(sldApp.ActiveDoc));
            SolidWorks.Interop.sldworks.Component2 swComp = null;
            if (swModel != null)
            {
                SolidWorks.Interop.sldworks.SelectionMgr swSelMgr = ((SolidWorks.Interop.sldworks.SelectionMgr)(swModel.SelectionManager));
                Object swObject = swSelMgr.GetSelectedObject5(1);

                if (swObject is SolidWorks.Interop.sldworks.Component2)
                {
                    swComp = (swObject as SolidWorks.Interop.sldworks.Component2);
                }
            }
            else
            {
                return "";
            }

            if (swComp == null)
            {
                return "";
            }
            else
            {
                try
                {
                    // A suppressed component is skipped rather than asked for its document, which
                    // ends at the empty-string return below.
                    if (!swComp.IsSuppressed())
                    {
                        ModelDoc2 swModelEx = swComp.IGetModelDoc();
                        return GetConfigurationsList(swModelEx);
                    }
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message, Engine.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Warning);
                }
            }

            return "";
        }
        /// <summary>
        /// Joins the document's configuration names, each followed by ';', so 'Default' and 'Long'
        /// give 'Default;Long;'. A document with one configuration gives an empty string, because
        /// names are appended only when more than one comes back. The Debug.Assert fires only in
        /// debug builds; otherwise a null document throws at the first call made on it.
        /// </summary>
        public string GetConfigurationsList(SolidWorks.Interop.sldworks.ModelDoc2 modelDoc)
        {
            System.Diagnostics.Debug.Assert(modelDoc != null);

            System.Text.StringBuilder strListBuilder = new System.Text.StringBuilder();
            int i = 0;
            i = modelDoc.GetConfigurationCount();
            //The returned array is an array of String variants.
            string[] ConfNames = new string[((i - 1) - 0) + 1];

            ConfNames = (string[])modelDoc.GetConfigurationNames();

            if (ConfNames.Length > 1)
            {
                for (int j = 0; j <= ConfNames.Length - 1; j++)
                {
                    strListBuilder.Append(ConfNames[j]);
                    strListBuilder.Append(";");
                }
            }

            return strListBuilder.ToString();
        }
        /// <summary>
        /// Gives the same semicolon-terminated listing as the ModelDoc2 overload, applied to the
        /// active document itself rather than to a selected component. No active document gives an
        /// empty string.
        /// </summary>
        public string GetConfigurationsList2(SolidWorks.Interop.sldworks.SldWorks sldApp)
        {
            //Check SW
            if (sldApp == null)
            {
                sldApp = ((SolidWorks.Interop.sldworks.SldWorks)(Interaction.CreateObject("SldWorks.Application", "")));
            }

            //Get current model
            SolidWorks.Interop.sldworks.ModelDoc2 swModel = ((SolidWorks.Interop.sldworks.ModelDoc2)(sldApp.ActiveDoc));
            if (swModel != null)
            {
                System.Text.StringBuilder strListBuilder = new System.Text.StringBuilder();
                int i = 0;
                i = swModel.GetConfigurationCount();
                //The returned array is an array of String variants.
                string[] ConfNames = new string[((i - 1) - 0) + 1];

                ConfNames = (string[])swModel.GetConfigurationNames();

                if (ConfNames.Length > 1)
                {
                    for (int j = 0; j <= ConfNames.Length - 1; j++)
                    {
                        strListBuilder.Append(ConfNames[j]);
                        strListBuilder.Append(";");
                    }
                }

                return strListBuilder.ToString();
            }

            return "";
        }

        /// <summary>
        /// Measures the active model's bounding box and returns its extent along each axis. All
        /// three values stay zero when there is no active document, when it is neither a part nor
        /// an assembly, or when no six-value box comes back. Parts use the root component of the
        /// active configuration; assemblies ask the assembly document directly.
        /// </summary>
        public static void GetBox(SolidWorks.Interop.sldworks.SldWorks sldApp, ref double x, ref double y, ref double z)
        {
            x = 0.0;
            y = 0.0;
            z = 0.0;

            if ((sldApp == null))
            {
                sldApp = ((SolidWorks.Interop.sldworks.SldWorks)(Interaction.CreateObject("SldWorks.Application", "")));
            }
            SolidWorks.Interop.sldworks.ModelDoc2 swModel = ((SolidWorks.Interop.sldworks.ModelDoc2)(sldApp.ActiveDoc));

            if ((swModel != null))
            {
                double[] bBox = null;

                if ((swModel.GetType() == (int)swDocumentTypes_e.swDocPART))
                {
                    SolidWorks.Interop.sldworks.Configuration swConf = ((SolidWorks.Interop.sldworks.Configuration)(swModel.IGetActiveConfiguration()));
                    SolidWorks.Interop.sldworks.Component rootComp = ((SolidWorks.Interop.sldworks.Component)(swConf.IGetRootComponent()));

                    if ((rootComp != null))
                    {
                        // The 'as' cast turns a result that is not a double array into null, which
                        // leaves the extents at zero below.
                        bBox = (rootComp.GetBox(false, false) as double[]);
                    }
                }
                else if ((swModel.GetType() == (int)swDocumentTypes_e.swDocASSEMBLY))
                {
                    SolidWorks.Interop.sldworks.AssemblyDoc swAssy = (swModel as SolidWorks.Interop.sldworks.AssemblyDoc);
                    bBox = (swAssy.GetBox(0) as double[]);
                }

                // Indices 0 to 2 hold one corner and 3 to 5 the opposite corner. Each extent is
                // the absolute difference, rounded to five decimals and then multiplied by 1000.
                // Corners 0 and 0.12345678 give 0.12346, then 123.46, so the results resolve to
                // steps of 0.01.
                if ((bBox != null) && (bBox.Length == 6))
                {
                    x = Math.Round(Math.Abs(bBox[0] - bBox[3]), 5) * 1000.0;
                    y = Math.Round(Math.Abs(bBox[1] - bBox[4]), 5) * 1000.0;
                    z = Math.Round(Math.Abs(bBox[2] - bBox[5]), 5) * 1000.0;
                }
            }
        }
        /// <summary>
        /// Reads the add-in's installation folder from a fixed key chain under
        /// HKEY_LOCAL_MACHINE\SOFTWARE, appends the library's relative path and reports whether
        /// that file exists. If any key in the chain is missing, OpenSubKey returns null and the
        /// next call throws. The catch turns that into false.
        /// </summary>
        public static bool DBWorksExists(ref string dbwPath)
        {
            dbwPath = "";

            try
            {
                dbwPath = Registry.LocalMachine.OpenSubKey("SOFTWARE").OpenSubKey("MechWorks").OpenSubKey("DBWorks").OpenSubKey("98").GetValue("InstallationPath").ToString();
                dbwPath = Path.Combine(dbwPath, "bin\\DBWorks.dll");

                if (!File.Exists(dbwPath))
                {
                    return false;
                }
                else
                {
                    return true;
                }
            }
            catch (Exception)
            {
                return false;
            }
        }
        /// <summary>
        /// Attaches to the CAD application, makes it visible and under user control, locates the
        /// add-in library through GetDBWpath, loads it and invokes its browsing entry point through
        /// CallBack. A missing installation shows an error and returns false. Any exception is
        /// shown together with its stack trace and also returns false.
        /// </summary>
        public static bool DBWorksBrowse()
        {
            try
            {
                SldWorks sldApp = ((SldWorks)(Interaction.CreateObject("SldWorks.Application", "")));
                sldApp.Visible = true;
                sldApp.UserControl = true;

                string path = "";
                // When no installation is found, GetDBWpath has already shown its own error box,
                // so the user then sees that message followed by this one.
                bool val = GetDBWpath(ref path);
                if (!val)
                {
                    MessageBox.Show("Unable to find valid registry keys for DBWorks", Engine.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }

                if (sldApp == null)
                {
                    sldApp = ((SldWorks)(Interaction.CreateObject("SldWorks.Application", "")));
                    sldApp.Visible = true;
                }

                sldApp.LoadAddIn(path);
                // The callback string names the library and its shell entry point and passes a
                // command argument. Only a nonzero return counts as success.
                int swResult = sldApp.CallBack("DBWORKS.DLL@DBWorksShell", 0, "OpenForBrowsing");
                if (swResult != 0)
                {
                    return true;
                }

                return false;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message + ex.StackTrace, Engine.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
        }
        /// <summary>
        /// Returns true when DBWorksExists finds the library, or when the path it left in dbwPath
        /// still names an existing file. Otherwise it shows an error box and returns false.
        /// </summary>
        protected static bool GetDBWpath(ref string dbwPath)
        {
            bool retVal = DBWorksExists(ref dbwPath);
            if (!retVal)
            {
                if (!File.Exists(dbwPath))
                {
                    MessageBox.Show("Unable to find a valid installation for DBWorks", Engine.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }
            }

            return true;
        }

        private static bool IsAdmitted(char chr)
        {
            //Is a number?
            if (Char.IsNumber(chr))
                return true;

            //Uppercase or lowercase
            chr = Char.ToLower(chr);

            //Check string
            switch (chr)
            {
                case 'q':
                case 'w':
                case 'e':
                case 'r':
                case 't':
                case 'y':
                case 'u':
                case 'i':
                case 'o':
                case 'p':
                case 'è':
                case 'a':
                case 's':
                case 'd':
                case 'f':
                case 'g':
                case 'h':
                case 'j':
                case 'k':
                case 'l':
                case 'z':
                case 'x':
                case 'c':
                case 'v':
                case 'b':
                case 'n':
                case 'm':
                case 'ò':
                case 'à':
                case 'ù':
                case 'ì':
                case '_':
                    return true;
                default:
                    return false;
            }
        }
        /// <summary>
        /// Builds a text fingerprint of a part from its mass properties, which depend on the
        /// document and its active configuration. Any document that is not a part gives an empty
        /// string, and so does a null document in release builds, where the Debug.Assert is
        /// inactive.
        /// </summary>
        public static string GetUniqueID(SolidWorks.Interop.sldworks.ModelDoc2 mDoc)
        {
            System.Diagnostics.Debug.Assert(mDoc != null);

            //Get the mass properties - specific to document and config
            string val = "";
            if ((mDoc != null)
                && (mDoc.GetType() == (int)swDocumentTypes_e.swDocPART))
            {
                int status = 0;
                Object dblMassProp = ((SolidWorks.Interop.sldworks.ModelDocExtension)(mDoc.Extension)).GetMassProperties(0, ref status);

                double[] dMassProp = (double[])dblMassProp;
                double dVolume = dMassProp[3];
                double dArea = dMassProp[4];
                double minX = dMassProp[6];
                double minY = dMassProp[7];
                double minZ = dMassProp[8];
                double dSize = minX + minY + minZ;

                // Joins the sum of array elements 6, 7 and 8 with elements 3 and 4, each formatted
                // with ten decimals and separated by ';'. Values 0.002, 0.0001 and 0.03 give
                // '0.0020000000;0.0001000000;0.0300000000'. F10 follows the current culture, so
                // the decimal separator depends on the machine's regional settings.
                val = dSize.ToString("F10") + ";" + dVolume.ToString("F10") + ";" + dArea.ToString("F10");
            }

            return val;
        }
        /// <summary>
        /// Returns the first selected item's reference name in fullName, a name derived from it in
        /// suggestedName, and the matching field category in fieldType. It returns false after a
        /// message when the CAD process is not running, the application object is null, no document
        /// is active, or any exception occurs. A selection that matches no branch still returns
        /// true, with both names empty and the category left at CADDimensionField.
        /// </summary>
        public bool GetSelectedNameAndType(out string fullName, out string suggestedName, out FieldTypeEnum fieldType)
        {
            Object swAppObject = null;
            SolidWorks.Interop.sldworks.SldWorks swApp = null;
            fullName = "";
            suggestedName = "";
            fieldType = FieldTypeEnum.CADDimensionField;

            try
            {
                // Check if a SW instance is running
                Process[] processes = null;
                // The process check comes first, so a missing CAD process is reported before any
                // COM object is requested.
                processes = Process.GetProcessesByName(ProcessName);
                if ((processes == null) || (processes.Length < 1))
                {
                    CustomMessageBox MsgBox = new CustomMessageBox(Engine.Properties.Resources.PleaseOpenCAD, Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning, new string[] { Engine.Properties.Resources.OK }, null);
                    MsgBox.ShowDialog();
                    return false;
                }

                swAppObject = Interaction.CreateObject("SldWorks.Application", "");
                swApp = (SolidWorks.Interop.sldworks.SldWorks)swAppObject;
                if (swApp == null)
                {
                    CustomMessageBox MsgBox = new CustomMessageBox(Engine.Properties.Resources.PleaseOpenCAD, Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning, new string[] { Engine.Properties.Resources.OK }, null);
                    MsgBox.ShowDialog();
                    return false;
                }
                Debug.Assert(swApp != null);

                SolidWorks.Interop.sldworks.ModelDoc2 swModelDoc = ((SolidWorks.Interop.sldworks.ModelDoc2)(swApp.ActiveDoc));
                if (swModelDoc == null)
                {
                    CustomMessageBox MsgBox = new CustomMessageBox(Engine.Properties.Resources.ErrorGettingSWField, Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning, new string[] { Engine.Properties.Resources.OK }, null);
                    MsgBox.ShowDialog();
                    return false;
                }

                Object selSWObj = null;
                SolidWorks.Interop.sldworks.SelectionMgr swSelMgr = ((SolidWorks.Interop.sldworks.SelectionMgr)(swModelDoc.SelectionManager));
                selSWObj = swSelMgr.GetSelectedObject5(1);

                // The readers are instance methods, hence the fresh helper. Each reader re-reads
                // the active document and the first selection through swApp rather than using
                // selSWObj.
                SWUtilities swUtils = new SWUtilities();

                if ((selSWObj is DisplayDimension))
                {
                    fullName = swUtils.GetCurrentSelectedDimension(swApp);
                    fieldType = FieldTypeEnum.CADDimensionField;
                }
                else if ((selSWObj is SolidWorks.Interop.sldworks.Feature) 
                            && ((selSWObj as SolidWorks.Interop.sldworks.Feature).GetTypeName() == "RefPlane"))
                {
                    bool isPart = true;
                    string owner = "";
                    fullName = swUtils.GetCurrentSelectedPlaneOrAxis(swApp, true, ref isPart, ref owner);
                    fieldType = FieldTypeEnum.CADPlaneField;
                }
                else if ((selSWObj is SolidWorks.Interop.sldworks.Feature))
                {
                    SolidWorks.Interop.sldworks.Feature tmp = null;
                    fullName = swUtils.GetCurrentSelectedFeature(swApp, ref tmp);
                    fieldType = FieldTypeEnum.CADFeatureField;
                }
                else if ((selSWObj is SolidWorks.Interop.sldworks.Component2))
                {
                    fullName = swUtils.GetCurrentSelectedComponent(swApp);
                    fieldType = FieldTypeEnum.CADPartOrAssemblyField;
                }
                else if ((selSWObj == null)
                            && (swSelMgr.GetSelectedObjectCount() == 1))
                {
                    fullName = System.IO.Path.GetFileName(swModelDoc.GetPathName());
                    fieldType = FieldTypeEnum.CADPartOrAssemblyField;
                }
                else if ((selSWObj is SolidWorks.Interop.sldworks.Sheet))
                {
                    fullName = swUtils.GetCurrentSelectedSheet(swApp);
                    fieldType = FieldTypeEnum.CADDrawingSheetField;
                }
                else if ((selSWObj is SolidWorks.Interop.sldworks.IView))
                {
                    fullName = swUtils.GetCurrentSelectedDrwView(swApp);
                    fieldType = FieldTypeEnum.CADDrawingViewField;
                }

                // The suggested name uses only the text before the first '@'.
                // 'D1@Sketch1@Part-1@Top' gives 'D1', a component path
                // 'SubAsm-1@Top/Part-1@SubAsm' gives 'SubAsm-1', and 'Top.SLDASM' is used whole.
                // The result then goes to NamifyString with '_'.
                int trim = fullName.IndexOf("@");
                if (trim == -1)
                {
                    trim = fullName.Length;
                }

                suggestedName = UtilityFunctions.NamifyString(fullName.Substring(0, trim), "_");

                return true;
            }
            catch (Exception ex)
            {
                CustomMessageBox MsgBox = new CustomMessageBox(Engine.Properties.Resources.ErrorGettingSWField, Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning, new string[] { Engine.Properties.Resources.OK }, ex);
                MsgBox.ShowDialog();
                return false;
            }
            finally
            {
                // Each release has its own try, so a failure on one does not skip the rest, and
                // the garbage collector runs after each release. swAppObject is still null when
                // the process check returns early, and ReleaseComObject rejects null; the empty
                // catch absorbs that.
                try
                {
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(swAppObject);
                }
                catch { }
                finally
                {
                    swAppObject = null;
                }

                ////Run garbage collector
                GC.Collect();
                GC.WaitForPendingFinalizers();

                ////Release SolidWorks hook
                try
                {
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(swApp);
                }
                catch (Exception)
                {
                    swApp = null;
                }

                ////Run garbage collector
                GC.Collect();
                GC.WaitForPendingFinalizers();
            }
        }
        /// <summary>
        /// Lower-case process name that GetSelectedNameAndType passes to Process.GetProcessesByName
        /// to detect a running CAD instance.
        /// </summary>
        public string ProcessName
        {
            get
            {
                return "SLDWORKS".ToLower(); 
            }
        }
        /// <summary>
        /// Opens a part, assembly or drawing silently and activates it. The document type comes
        /// from the extension compared in lower case, so 'A.SLDPRT' counts as a part. A null
        /// application, an empty path, an unknown extension or an exception shows a message and
        /// returns false. A load error other than zero or AlreadyOpenErrorCode is reported only
        /// through the CAD application, and the method still returns true.
        /// </summary>
        public bool OpenDoc(string path)
        {
            Object swAppObject = null;
            SolidWorks.Interop.sldworks.SldWorks swApp = null;
            SolidWorks.Interop.sldworks.ModelDoc2 swModelDoc = null;

            try
            {
                swAppObject = Interaction.CreateObject("SldWorks.Application", "");
                swApp = (SolidWorks.Interop.sldworks.SldWorks)swAppObject;

                if (swApp == null)
                {
                    CustomMessageBox MsgBox = new CustomMessageBox(Engine.Properties.Resources.PleaseOpenCAD, Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning, new string[] { Engine.Properties.Resources.OK }, null);
                    MsgBox.ShowDialog();
                    return false;
                }

                swApp.Visible = true;

                if (String.IsNullOrEmpty(path))
                {
                    CustomMessageBox MsgBox = new CustomMessageBox(Engine.Properties.Resources.FilenameIsEmpty, Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning, new string[] { Engine.Properties.Resources.OK }, null);
                    MsgBox.ShowDialog();
                    return false;
                }

                int docType = -1;

                if (path.ToLower().EndsWith(".sldasm"))
                {
                    docType = (int)swDocumentTypes_e.swDocASSEMBLY;
                }
                else if (path.ToLower().EndsWith(".sldprt"))
                {
                    docType = (int)swDocumentTypes_e.swDocPART;
                }
                else if (path.ToLower().EndsWith(".slddrw"))
                {
                    docType = (int)swDocumentTypes_e.swDocDRAWING;
                }
                else
                {
                    CustomMessageBox MsgBox = new CustomMessageBox(Engine.Properties.Resources.ExtNotValid, Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning, new string[] { Engine.Properties.Resources.OK }, null);
                    MsgBox.ShowDialog();
                    return false;
                }

                // Open silently
                int errorCode = 0;
                int warnings = 0;
                // The empty configuration argument and the silent option are passed unchanged.
                // errorCode and warnings are filled in by the call, and only errorCode is examined
                // below.
                swModelDoc = swApp.OpenDoc6(path, docType, (int)swOpenDocOptions_e.swOpenDocOptions_Silent, "", ref errorCode, ref warnings);

                if ((errorCode != 0) 
                    && (errorCode != AlreadyOpenErrorCode))
                {
                    // The numeric code is cast to the load-error enumeration, so the user's
                    // message shows the member name rather than the raw number.
                    swFileLoadError_e err = (swFileLoadError_e)errorCode;
                    swApp.SendMsgToUser(Engine.Properties.Resources.ErrorOpeningDoc + "\r\n" + err.ToString());
                }

                // Activation is skipped when the open call returns no document.
                if (swModelDoc != null)
                {
                    swApp.ActivateDoc(path);
                }

                return true;
            }
            catch (Exception ex)
            {
                CustomMessageBox MsgBox = new CustomMessageBox(Engine.Properties.Resources.ErrorOpeningDoc, Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning, new string[] { Engine.Properties.Resources.OK }, ex);
                MsgBox.ShowDialog();
                return false;
            }
            finally
            {
                //Release activeModel
                try
                {
                    // The document reference is released before the application references. It is
                    // null when the open call failed or was never reached, and the empty catch
                    // absorbs the resulting exception.
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(swModelDoc);
                }
                catch { }
                finally
                {
                    swModelDoc = null;
                }

                //Release appObject
                try
                {
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(swAppObject);
                }
                catch { }
                finally
                {
                    swAppObject = null;
                }

                ////Run garbage collector
                GC.Collect();
                GC.WaitForPendingFinalizers();

                ////Release SolidWorks hook
                try
                {
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(swApp);
                }
                catch (Exception)
                {
                    swApp = null;
                }

                ////Run garbage collector
                GC.Collect();
                GC.WaitForPendingFinalizers();
            }
        }
        /// <summary>
        /// Builds a 3x3 rotation matrix in row order for a rotation of angle degrees about (axisX,
        /// axisY, axisZ). The axis is used as given, so the result is a pure rotation only for a
        /// unit-length axis. Entries are rounded to ten decimals to clear floating residue. For 90
        /// degrees about (0,0,1), cos is about 6.1e-17 and rounds to 0, giving [0,-1,0, 1,0,0,
        /// 0,0,1].
        /// </summary>
        public static double[] MatrixFromAxisAngle(double angle, double axisX, double axisY, double axisZ)
        {
            angle = DegreesToRadians(angle);

            double qa = Math.Cos(angle);
            double qb = Math.Sin(angle);
            double qooa = (1 - qa);
            double qaa = qa + axisX * axisX * qooa;
            double qbb = qa + axisY * axisY * qooa;
            double qcc = qa + axisZ * axisZ * qooa;

            double axay = axisX * axisY * qooa;
            double azbs = axisZ * qb;
            double qab = axay + azbs;
            double qba = axay - azbs;

            double axaz = axisX * axisZ * qooa;
            double aybs = axisY * qb;
            double qac = axaz - aybs;
            double qca = axaz + aybs;

            double aybz = axisY * axisZ * qooa;
            double axbs = axisX * qb;
            double qbc = aybz + axbs;
            double qcb = aybz - axbs;

            double[] mat = new double[9];
            mat[0] = Math.Round(qaa, 10);
            mat[1] = Math.Round(qba, 10);
            mat[2] = Math.Round(qca, 10);
            mat[3] = Math.Round(qab, 10);
            mat[4] = Math.Round(qbb, 10);
            mat[5] = Math.Round(qcb, 10);
            mat[6] = Math.Round(qac, 10);
            mat[7] = Math.Round(qbc, 10);
            mat[8] = Math.Round(qcc, 10);
            return mat;
        }
        /// <summary>
        /// Multiplies by the fixed factor, so 90 gives 1.5707963267948966 and 180 gives
        /// 3.141592653589793.
        /// </summary>
        public static Double DegreesToRadians(double degrees)
        {
            double radians = degrees * 0.017453292519943295;
            return radians;
        }

        /// <summary>
        /// Returns the sheet's name when the first selected item is typed as a sheet. It returns an
        /// empty string when no document is active, the selection is empty, or the first item is of
        /// any other type.
        /// </summary>
        public string GetCurrentSelectedSheet(SolidWorks.Interop.sldworks.SldWorks sldApp)
        {
            //Check SW
            if (sldApp == null)
            {
                sldApp = ((SolidWorks.Interop.sldworks.SldWorks)(Interaction.CreateObject("SldWorks.Application", "")));
            }

            string sName = "";

            SolidWorks.Interop.sldworks.ModelDoc2 swModel = ((SolidWorks.Interop.sldworks.ModelDoc2)(sldApp.ActiveDoc));
            if (swModel != null)
            {
                SolidWorks.Interop.sldworks.SelectionMgr swSelMgr = swModel.ISelectionManager;

                if (swSelMgr.GetSelectedObjectCount2(0) > 0)
                {
                    if (swSelMgr.GetSelectedObjectType3(1, 0) == (int)SolidWorks.Interop.swconst.swSelectType_e.swSelSHEETS)
                    {
                        SolidWorks.Interop.sldworks.Sheet swSheet = ((SolidWorks.Interop.sldworks.Sheet)(swSelMgr.IGetSelectedObject4(1)));

                        sName = swSheet.GetName();
                    }
                }
            }

            return sName;
        }
        /// <summary>
        /// Performs the same checks as GetCurrentSelectedSheet, but for a drawing view, and returns
        /// the view's Name. The local swSheet holds the view.
        /// </summary>
        public string GetCurrentSelectedDrwView(SolidWorks.Interop.sldworks.SldWorks sldApp)
        {
            //Check SW
            if (sldApp == null)
            {
                sldApp = ((SolidWorks.Interop.sldworks.SldWorks)(Interaction.CreateObject("SldWorks.Application", "")));
            }

            string sName = "";

            SolidWorks.Interop.sldworks.ModelDoc2 swModel = ((SolidWorks.Interop.sldworks.ModelDoc2)(sldApp.ActiveDoc));
            if (swModel != null)
            {
                SolidWorks.Interop.sldworks.SelectionMgr swSelMgr = swModel.ISelectionManager;

                if (swSelMgr.GetSelectedObjectCount2(0) > 0)
                {
                    if (swSelMgr.GetSelectedObjectType3(1, 0) == (int)SolidWorks.Interop.swconst.swSelectType_e.swSelDRAWINGVIEWS)
                    {
                        SolidWorks.Interop.sldworks.IView swSheet = ((SolidWorks.Interop.sldworks.IView)(swSelMgr.IGetSelectedObject4(1)));

                        sName = swSheet.Name;
                    }
                }
            }

            return sName;
        }

    }
}
