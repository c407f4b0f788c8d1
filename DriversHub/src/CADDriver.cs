/*
 * Builds one CAD output of a configuration in its CAD program: a SolidWorks assembly (OutputSW) or
 * an AutoCAD drawing (OutputAutoCad). The program is reached through CreateObject and Engine's
 * ACADUtilities; the template is opened, the output's positioned components, blocks and texts are
 * added, and the model is saved in the destination folder under the output's name with the
 * template's extension. The output's rule events run at each step as their names say. Path checks,
 * the template search and the log come from OutputDriver; every failure is logged as an error,
 * nothing is thrown.
 */
using System;
using System.IO;
using System.Linq;
using Microsoft.VisualBasic;
using Engine;
using SolidWorks.Interop.sldworks;
using SolidWorks.Interop.swconst;
using Autodesk.AutoCAD.Interop;

namespace DriversHub
{
    internal class CADDriver : OutputDriver
    {
        public CADDriver(IOutput output, string destinationPath)
            : base(output, destinationPath)
        {
        }

        #region Generate
        /// <summary>
        /// Returns true when the model was saved.
        /// </summary>
        public bool Generate()
        {
            if (!m_bInit || !CheckParameters(m_mainProject))
            {
                return false;
            }
            try
            {
                Directory.CreateDirectory(m_destinationPath);
                if (m_mainProject is OutputSW)
                {
                    return BuildSolidWorks((OutputSW)m_mainProject);
                }
                return BuildAutoCad((OutputAutoCad)m_mainProject);
            }
            catch (Exception ex)
            {
                Log(m_mainProject, ex.Message, LogMessageType.Error);
                return false;
            }
        }
        #endregion

        #region SolidWorks
        private bool BuildSolidWorks(OutputSW output)
        {
            string template = output.FilePath;
            if (!LoadConfiguration(output, ref template))
            {
                return false;
            }
            SldWorks swApp = (SldWorks)Interaction.CreateObject("SldWorks.Application", "");
            swApp.Visible = !output.HideCADApplication;
            int errors = 0;
            int warnings = 0;
            ModelDoc2 model = swApp.OpenDoc6(template, (int)swDocumentTypes_e.swDocASSEMBLY, (int)swOpenDocOptions_e.swOpenDocOptions_Silent, "", ref errors, ref warnings);
            if (model == null)
            {
                Log(output, Engine.Properties.Resources.ErrorOpeningDoc + " " + template, LogMessageType.Error);
                return false;
            }
            output.RaiseOnLoadMainComponentEvent(ref model);

            bool modify = true;
            output.RaiseOnStartModifyDynComponentsEvent(ref modify);
            if (modify)
            {
                MathUtility math = (MathUtility)swApp.GetMathUtility();
                // With CopyAllComponents each model is copied once into the destination folder and
                // the assembly uses the copy, so all its documents end up in that one folder.
                if (output.CopyAllComponents)
                {
                    foreach (string file in output.OutputFields.OfType<CADDynamicComponentField>().Select(f => f.FilePath).Distinct())
                    {
                        File.Copy(file, Path.Combine(m_destinationPath, Path.GetFileName(file)), true);
                    }
                }
                foreach (CADDynamicComponentField field in output.OutputFields.OfType<CADDynamicComponentField>())
                {
                    string path = output.CopyAllComponents ? Path.Combine(m_destinationPath, Path.GetFileName(field.FilePath)) : field.FilePath;
                    // SolidWorks adds only a model it has loaded: it is opened silently first.
                    swApp.OpenDoc6(path, Path.GetExtension(path).ToLower() == ".sldprt" ? (int)swDocumentTypes_e.swDocPART : (int)swDocumentTypes_e.swDocASSEMBLY, (int)swOpenDocOptions_e.swOpenDocOptions_Silent, field.PartFamilyName, ref errors, ref warnings);
                    // Added at the origin with the named configuration, then moved by a transform:
                    // nine rotation values, the translation (the positions are in inches, SolidWorks
                    // takes metres), the scale 1 and three unused values.
                    Component2 component = ((AssemblyDoc)model).AddComponent5(path, 0, field.PartFamilyName, false, "", 0, 0, 0);
                    double[] transform = Rotation(field).Concat(new double[] { field.XPos * 0.0254, field.YPos * 0.0254, field.ZPos * 0.0254, 1, 0, 0, 0 }).ToArray();
                    component.Transform2 = (MathTransform)math.CreateTransform(transform);
                    output.RaiseOnModifyDynComponentEvent(ref component);
                }
                output.RaiseOnEndModifyDynComponentsEvent();
            }

            string target = TargetPath(output, template);
            if (target != null && model.SaveAs3(target, 0, 0) != 0)
            {
                Log(output, string.Format(Engine.Properties.Resources.ErrorSavingAssemblyFORMAT, target), LogMessageType.Error);
            }
            if (output.CloseAllDocs)
            {
                swApp.CloseAllDocuments(true);
            }
            return !m_isBuildError;
        }
        #endregion

        #region AutoCAD
        private bool BuildAutoCad(OutputAutoCad output)
        {
            bool build = true;
            output.RaiseOnLoadConfigurationEvent(ref m_configuratorFilePath, ref build);
            if (!build)
            {
                return false;
            }
            string template = output.FilePath;
            output.RaiseOnPreLoadTemplateEvent(ref template);

            AcadApplication acadApp = ACADUtilities.CreateACAD();
            if (acadApp == null)
            {
                Log(output, Engine.Properties.Resources.ACADInstanceCreationFailed, LogMessageType.Error);
                return false;
            }
            acadApp.Visible = !output.HideAutocad;
            AcadDocument drawing = acadApp.Documents.Open(template, false);
            if (drawing == null)
            {
                Log(output, Engine.Properties.Resources.ErrorOpeningDoc + " " + template, LogMessageType.Error);
                return false;
            }

            bool modify = true;
            output.RaiseOnStartModifyBlocksEvent(ref modify);
            if (modify)
            {
                foreach (CADBlockField field in output.OutputFields.OfType<CADBlockField>())
                {
                    // A flip is a negative scale along that axis; the rotation is in radians.
                    AcadBlockReference block = drawing.ModelSpace.InsertBlock(new double[] { field.InsertionPointX, field.InsertionPointY, field.InsertionPointZ }, field.FilePath,
                        field.FlipX ? -field.XScale : field.XScale, field.FlipY ? -field.YScale : field.YScale, 1, field.Rotation);
                    if (!string.IsNullOrEmpty(field.Layer))
                    {
                        drawing.Layers.Add(field.Layer);
                        block.Layer = field.Layer;
                    }
                    foreach (AcadDynamicBlockReferenceProperty property in (object[])block.GetDynamicBlockProperties())
                    {
                        foreach (CADBlockField.DynBlockParameter parameter in field.Parameters.Where(p => p.Name == property.PropertyName))
                        {
                            property.Value = parameter.Value;
                        }
                    }
                    output.RaiseOnModifyBlockEvent();
                }
                foreach (CADTextField field in output.OutputFields.OfType<CADTextField>())
                {
                    drawing.ModelSpace.AddText(field.ValueAsType, new double[] { field.InsertionPointX, field.InsertionPointY, field.InsertionPointZ }, field.Height);
                }
                output.RaiseOnEndModifyBlocksEvent();
            }

            string pathWithoutName = m_destinationPath;
            string fileName = output.Name + Path.GetExtension(template);
            bool abortSave = false;
            bool callCatalog = false;
            output.RaiseOnDrawingSaveEvent(Path.GetDirectoryName(template), ref pathWithoutName, ref fileName, ref abortSave, ref callCatalog);
            if (!abortSave)
            {
                drawing.SaveAs(Path.Combine(pathWithoutName, fileName));
            }
            if (output.CloseAllDocs)
            {
                drawing.Close(false);
            }
            return !m_isBuildError;
        }
        #endregion

        #region Helpers
        /// <summary>
        /// Raises OnLoadConfiguration, which may cancel the build, and OnPreLoadMainComponent,
        /// which may change the template path.
        /// </summary>
        private bool LoadConfiguration(OutputCAD3D output, ref string template)
        {
            bool build = true;
            output.RaiseOnLoadConfigurationEvent(ref m_configuratorFilePath, ref build);
            if (build)
            {
                output.RaiseOnPreLoadMainComponentEvent(ref template);
            }
            return build;
        }

        /// <summary>
        /// The saved model's path: the output's name with the template's extension in the
        /// destination folder, as OnComponentSave leaves it; null when a handler aborts the save.
        /// </summary>
        private string TargetPath(OutputCAD3D output, string template)
        {
            string pathWithoutName = m_destinationPath;
            string fileName = output.Name + Path.GetExtension(template);
            bool abortSave = false;
            bool callCatalog = false;
            output.RaiseOnComponentSaveEvent(Path.GetDirectoryName(template), ref pathWithoutName, ref fileName, ref abortSave, ref callCatalog);
            return abortSave ? null : Path.Combine(pathWithoutName, fileName);
        }

        /// <summary>
        /// The component's rotation as nine values, about X, then Y, then Z, in the layout of
        /// SWUtilities.MatrixFromAxisAngle.
        /// </summary>
        private static double[] Rotation(CADDynamicComponentField field)
        {
            double[] x = SWUtilities.MatrixFromAxisAngle(field.XAngle, 1, 0, 0);
            double[] y = SWUtilities.MatrixFromAxisAngle(field.YAngle, 0, 1, 0);
            double[] z = SWUtilities.MatrixFromAxisAngle(field.ZAngle, 0, 0, 1);
            return Multiply(Multiply(x, y), z);
        }

        private static double[] Multiply(double[] a, double[] b)
        {
            double[] product = new double[9];
            for (int i = 0; i < 9; i++)
            {
                for (int k = 0; k < 3; k++)
                {
                    product[i] += a[i / 3 * 3 + k] * b[k * 3 + i % 3];
                }
            }
            return product;
        }
        #endregion
    }
}
