/*
 * Implements the I3DCADUtilities helpers for Autodesk Inventor over COM. An item's full name is
 * the chain of model browser labels from the root to the item, joined with '@'. These names are
 * built by walking BrowserNode parents and are resolved back by splitting on '@' and matching
 * occurrence names case-insensitively. GetSelectedNameAndType and OpenDoc obtain the application
 * through GetOrCreateInventor, which reuses a running instance or starts one. GetPlane combines
 * CutLastName and GetCompDefByFullName to turn a stored name back into a WorkPlane.
 */
using Inventor;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;
using System.Diagnostics;
using System.IO;

namespace Engine
{
    public class InventorUtilities : Engine.I3DCADUtilities
    {
        /// <summary>
        /// Resolves a '@'-separated name in the active document. The first segment is never
        /// compared. The second is matched case-insensitively against top-level occurrences, and
        /// the rest go to _GetSubOccurance. For "Asm1@Sub:1@Part:1" the top-level "Sub:1" is found,
        /// then its child "Part:1". If a deeper segment matches nothing, the top-level occurrence
        /// itself is returned. If several top-level occurrences match, the last one wins, and if
        /// none match the result is null.
        /// </summary>
        public static Inventor.ComponentOccurrence GetCompDefByFullName(Inventor.Application inventorApp, string path)
        {
            Debug.Assert(inventorApp != null);
            if (String.IsNullOrEmpty(path))
                return null;
            string[] paths = path.Split(new char[] { '@' });
            if (paths.Length <= 0)
                return null;

            Inventor.Document doc = inventorApp.ActiveDocument as Inventor.Document;
            // Only the active document is searched, whichever document the name was taken from.
            if (doc.DocumentType == DocumentTypeEnum.kAssemblyDocumentObject)
            {
                Inventor.AssemblyDocument asmDoc = doc as Inventor.AssemblyDocument;
                // With one segment there is no occurrence name to match, so the first occurrence
                // is returned; Inventor collections start at index 1.
                if (paths.Length == 1)
                    return asmDoc.ComponentDefinition.Occurrences[1] as Inventor.ComponentOccurrence;
                Inventor.ComponentOccurrence p = null;
                foreach (Inventor.ComponentOccurrence c in asmDoc.ComponentDefinition.Occurrences)
                {
                    if (paths[1].ToLower() == c.Name.ToLower())
                    {
                        p = _GetSubOccurance(c, paths, 2);
                        if (p == null)
                            p = c;
                    }
                }
                return p;
            }
            else if (doc.DocumentType == DocumentTypeEnum.kPartDocumentObject)
            {
                Inventor.PartDocument partDoc = doc as Inventor.PartDocument;
                // A part's component definition is not an occurrence, so a part document gives null.
                Inventor.ComponentOccurrence c = partDoc.ComponentDefinition as Inventor.ComponentOccurrence;
                return c;

            }
            else
            {
                Debug.Assert(false);
                return null;
            }
        }

        /// <summary>
        /// Matches the names from nameIndex onward against the direct sub-occurrences of compOcc,
        /// ignoring case. A match recurses with the next index and falls back to the matched child
        /// when nothing deeper is found, and that result is returned at once, so later names are
        /// not matched against compOcc again. A name with no match, or whose enumeration throws
        /// (swallowed), is skipped; with no match the result is null.
        /// </summary>
        private static Inventor.ComponentOccurrence _GetSubOccurance(Inventor.ComponentOccurrence compOcc, string[] compDefnames, int nameIndex)
        {
            Inventor.ComponentOccurrence result = null;
            for (int i = nameIndex; i < compDefnames.Length; i++)
            {

                try
                {
                    foreach (Inventor.ComponentOccurrence o in compOcc.SubOccurrences)
                    {
                        if (o.Name.ToLower() == compDefnames[i].ToLower())
                        {
                            result = _GetSubOccurance(o, compDefnames, i + 1);
                            if (result == null)
                                result = o;
                            return result;
                        }
                    }
                }
                catch
                {
                }
            }
            return result;
        }

        /// <summary>
        /// Splits at the last '@': "A@B@Plane1" gives path "A@B" and lastName "Plane1". With no
        /// '@', or with the only '@' at index 0, the whole string becomes lastName and path stays
        /// empty. Returns false only for null or empty input, and then both outputs are empty.
        /// </summary>
        public static bool CutLastName(string fullName, out string path, out string lastName)
        {
            path = "";
            lastName = "";
            if (string.IsNullOrEmpty(fullName))
                return false;
            int index = fullName.LastIndexOf('@');
            if (index <= 0)
            {
                if (!string.IsNullOrEmpty(fullName))
                {
                    lastName = fullName;
                    return true;
                }
                return false;
            }

            path = fullName.Substring(0, index);
            lastName = fullName.Substring(index + 1, fullName.Length - index - 1);
            return true;
        }

        /// <summary>
        /// Looks up the occurrence's node in the active document's current browser pane and builds
        /// the name from it; a null occurrence gives "".
        /// </summary>
        public static string GetComponentFullName(Inventor.Application invApp, Inventor.ComponentOccurrence compOcc)
        {
            if (null == compOcc)
                return "";
            Inventor.BrowserPane pane = invApp.ActiveDocument.BrowserPanes.ActivePane;
            Inventor.BrowserNode node = pane.GetBrowserNodeFromObject(compOcc);
            return GetFullName(node);
        }

        /// <summary>
        /// Climbs from bn to the top of the browser tree. Nodes with a native object add their
        /// label, with the suppression text stripped and empty labels dropped. Nodes without one
        /// are passed through without adding a label. The stack turns leaf-to-root order around, so
        /// a plane under "Part1:1" in "Asm1" gives "Asm1@Part1:1@Plane1".
        /// </summary>
        private static string GetFullName(Inventor.BrowserNode bn)
        {
            if (null == bn)
                return "";
            Stack<string> s = new Stack<string>();
            while (null != bn)
            {
                if (null != bn.NativeObject)
                {
                    string name = FilterName(bn.BrowserNodeDefinition.Label);
                    if (!string.IsNullOrEmpty(name))
                        s.Push(name);
                    if (bn.Parent is Inventor.BrowserNode)
                        bn = bn.Parent as Inventor.BrowserNode;
                    else
                        bn = null;
                }
                else
                    bn = (Inventor.BrowserNode)bn.Parent;
            }
            // Joins the labels root first with '@' between them and none at the end; an empty
            // stack gives "".
            string txt = "";
            int n = s.Count;
            for (int i = 0; i < n; i++)
            {
                string name = s.Pop();
                if (i == n - 1)
                    txt += name;
                else
                    txt += name + "@";
            }
            return txt;
        }
        /// <summary>
        /// Builds a dimension's name from the browser node of its parent, not of the dimension
        /// itself. Unlike GetFullName, every label up to the root is pushed unfiltered, even from
        /// nodes without a native object. Objects that are neither a DimensionConstraint nor a
        /// FeatureDimension, or that have no node, give "".
        /// </summary>
        private static string GetDimensionFullName(object oDim)
        {
            if (oDim == null)
                return "";
            Inventor.DimensionConstraint d1 = null;
            Inventor.FeatureDimension d2 = null;

            Inventor.BrowserNode bn = null;

            if (oDim is Inventor.DimensionConstraint)
            {
                d1 = oDim as Inventor.DimensionConstraint;
                Inventor.BrowserPane pane = d1.Application.ActiveDocument.BrowserPanes.ActivePane;
                Debug.Assert(pane != null);
                bn = pane.GetBrowserNodeFromObject(d1.Parent);
            }
            else if (oDim is Inventor.FeatureDimension)
            {
                d2 = oDim as Inventor.FeatureDimension;
                Inventor.BrowserPane pane = d2.Application.ActiveDocument.BrowserPanes.ActivePane;
                Debug.Assert(pane != null);
                bn = pane.GetBrowserNodeFromObject(d2.Parent);
            }
            if (null == bn)
                return "";
            Stack<string> s = new Stack<string>();

            while (null != bn)
            {
                s.Push(bn.BrowserNodeDefinition.Label);
                if (bn.Parent is Inventor.BrowserNode)
                    bn = bn.Parent as Inventor.BrowserNode;
                else
                    bn = null;
            }

            string txt = "";
            // Popping Count - 1 entries leaves the bottom one, the parent's own label, which the
            // parameter name replaces: parent "Sketch1" under "Part1:1" under "Asm1" with
            // parameter "d0" gives "Asm1@Part1:1@d0".
            int n = s.Count - 1;
            for (int i = 0; i < n; i++)
            {
                string name = s.Pop();
                txt += name + "@";
            }
            if (d1 != null)
                txt += d1.Parameter.Name;
            else if (d2 != null)
                txt += d2.Parameter.Name;
            return txt;

        }

        /// <summary>
        /// Removes " (Suppressed)" from a browser label, so a suppressed item gets the same full
        /// name as when it is not suppressed.
        /// </summary>
        private static string FilterName(string name)
        {
            if (name.Contains(" (Suppressed)"))
                name = name.Replace(" (Suppressed)", "");
            return name;
        }

        /// <summary>
        /// Turns a stored full name back into a work plane. In a part document the path is ignored
        /// and the last segment is looked up in the part's own work planes. Otherwise, including
        /// when mDoc is null, the path resolves an occurrence and its part definition is searched.
        /// Any failed lookup returns null, including an occurrence whose definition is not a part.
        /// </summary>
        public static Inventor.WorkPlane GetPlane(Inventor.Application inventorApp, Inventor.Document mDoc, string fullName)
        {
            Debug.Assert(mDoc != null);
            string path;
            string planeName;
            if (!CutLastName(fullName, out path, out planeName))
                return null;

            Inventor.WorkPlane plane = null;

            if (mDoc != null && mDoc.DocumentType == DocumentTypeEnum.kPartDocumentObject)
            {
                Inventor.PartDocument partDoc = mDoc as Inventor.PartDocument;
                try
                {
                    plane = partDoc.ComponentDefinition.WorkPlanes[planeName] as Inventor.WorkPlane;
                }
                catch
                {
                    plane = null;
                }
                return plane;

            }
            else
            {
                Inventor.ComponentOccurrence compOcc = GetCompDefByFullName(inventorApp, path);
                if (null == compOcc)
                    return plane;
                try
                {
                    Inventor.PartComponentDefinition partCompDef = compOcc.Definition as Inventor.PartComponentDefinition;
                    plane = partCompDef.WorkPlanes[planeName] as Inventor.WorkPlane;
                }
                catch
                {
                    plane = null;
                }
                return plane;
            }
        }



        /// <summary>
        /// First attaches to a running Inventor through the running object table; not finding one
        /// is expected, so that failure is silent. Only then is a new instance created from the
        /// ProgID. A creation failure shows a warning and returns null.
        /// </summary>
        public static Inventor.Application GetOrCreateInventor()
        {
            Inventor.Application inventorApp = null;
            string programId = "Inventor.Application";

            try
            {
                inventorApp = (Inventor.Application)Marshal.GetActiveObject(programId);
            }
            catch (System.Exception ex1)
            {
            }
            try
            {
                if (null == inventorApp)
                {
                    System.Type invAppType = System.Type.GetTypeFromProgID(programId, true); // throws an exception on error
                    inventorApp = (Inventor.Application)System.Activator.CreateInstance(invAppType);
                }
            }
            catch (System.Exception ex)
            {
                CustomMessageBox box = new CustomMessageBox(ex.Message,
                                                       Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning, new string[] { Engine.Properties.Resources.OK },
                                                       ex);
                box.ShowDialog();
            }
            return inventorApp;
        }

        /// <summary>
        /// Passing null makes the overload below attach to or start Inventor itself.
        /// </summary>
        public bool GetSelectedNameAndType(out string fullName, out string suggestedName, out FieldTypeEnum typeEnum)
        {
            return GetSelectedNameAndType((Inventor.Application)null, out fullName, out suggestedName, out typeEnum);
        }

        /// <summary>
        /// Reads the first item of the active document's selection set (index 1) and derives its
        /// full name and field type. Work planes, occurrences and part features use their browser
        /// path; feature dimensions and dimension constraints use GetDimensionFullName. It returns
        /// false when there is no document or no selection, or when the selected item is of another
        /// type. In that case fullName stays empty and typeEnum keeps its CADDimensionField
        /// default.
        /// </summary>
        public bool GetSelectedNameAndType(Inventor.Application inventorApp, out string fullName, out string suggestedName, out FieldTypeEnum typeEnum)
        {
            bool bRes = false;
            fullName = "";
            suggestedName = "";
            typeEnum = FieldTypeEnum.CADDimensionField;

            if (null == inventorApp)
            {
                inventorApp = GetOrCreateInventor();
                if (inventorApp == null)
                    return false;
            }
            object oSel = null;

            if (inventorApp.ActiveDocument == null)
                return false;

            if (inventorApp.ActiveDocument.DocumentType == DocumentTypeEnum.kAssemblyDocumentObject)
            {
                Inventor.AssemblyDocument asmDoc = inventorApp.ActiveDocument as Inventor.AssemblyDocument;
                if (asmDoc.SelectSet.Count <= 0)
                    return false;
                oSel = asmDoc.SelectSet[1];
            }
            else if (inventorApp.ActiveDocument.DocumentType == DocumentTypeEnum.kPartDocumentObject)
            {
                Inventor.PartDocument partDoc = inventorApp.ActiveDocument as Inventor.PartDocument;
                if (partDoc.SelectSet.Count <= 0)
                    return false;
                oSel = partDoc.SelectSet[1];
            }

            Inventor.BrowserPane pane = inventorApp.ActiveDocument.BrowserPanes.ActivePane;

            // A document that is neither an assembly nor a part leaves oSel null, so no branch
            // matches and the result is false.
            if (oSel is Inventor.WorkPlane)
            {
                Inventor.WorkPlane plane = oSel as Inventor.WorkPlane;
                Inventor.BrowserNode bn = pane.GetBrowserNodeFromObject(plane);
                fullName = GetFullName(bn);
                typeEnum = FieldTypeEnum.CADPlaneField;
                bRes = true;

            }
            else if (oSel is Inventor.ComponentOccurrence)
            {
                Inventor.ComponentOccurrence com = oSel as Inventor.ComponentOccurrence;
                Inventor.BrowserNode bn = pane.GetBrowserNodeFromObject(com);
                fullName = GetFullName(bn);
                typeEnum = FieldTypeEnum.CADPartOrAssemblyField;
                bRes = true;
            }
            else if (oSel is Inventor.PartFeature)
            {
                Inventor.PartFeature pf = oSel as Inventor.PartFeature;
                Inventor.BrowserNode bn = pane.GetBrowserNodeFromObject(pf);
                fullName = GetFullName(bn);
                typeEnum = FieldTypeEnum.CADFeatureField;
                bRes = true;
            }
            else if (oSel is Inventor.FeatureDimension)
            {
                Inventor.FeatureDimension d = oSel as Inventor.FeatureDimension;
                fullName = GetDimensionFullName(d);
                typeEnum = FieldTypeEnum.CADDimensionField;
                bRes = true;
            }
            else if (oSel is Inventor.DimensionConstraint)
            {
                Inventor.DimensionConstraint dim = oSel as Inventor.DimensionConstraint;
                fullName = GetDimensionFullName(dim);
                typeEnum = FieldTypeEnum.CADDimensionField;
                bRes = true;

            }

            // The suggestion starts at the last '@' and keeps that character:
            // "Asm1@Part1:1@Plane1" passes "@Plane1" to NamifyString. With no '@' the index
            // becomes the length, so an empty string is passed.
            int n = fullName.LastIndexOf("@");
            if (n == -1)
                n = fullName.Length;
            suggestedName = UtilityFunctions.NamifyString(fullName.Substring(n), "_");
            return bRes;

        }
        public string ProcessName
        {
            get
            {
                return "Inventor";
            }
        }
        /// <summary>
        /// Opens an existing file in a visible Inventor session, starting Inventor if needed.
        /// Returns false when the file is missing, Inventor is unavailable or Open throws. The
        /// finally block, which also runs after the early return inside try, releases only this
        /// process's COM references; Inventor keeps the document open.
        /// </summary>
        public Boolean OpenDoc(string filePath)
        {

            if (System.IO.File.Exists(filePath) == false)
                return false;

            Boolean isSuccess = false;
            Inventor.Document pDoc = null;
            Inventor.Application invApp = null;
            try
            {
                invApp = GetOrCreateInventor();
                if (invApp == null)
                    return false;

                invApp.Visible = true;
                // The second argument asks Inventor to open the document visibly.
                pDoc = invApp.Documents.Open(filePath, true);
                if (pDoc != null)
                {
                    isSuccess = true;
                }
            }
            catch
            {
                isSuccess = false;
            }
            finally
            {
                if (pDoc != null)
                    Marshal.ReleaseComObject(pDoc);
                if (invApp != null)
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(invApp);
            }
            return isSuccess;

        }
    }

}
