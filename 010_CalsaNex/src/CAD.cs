/*
 * Turns an MPCProject into generated output. Each public method builds a ConfiguratorProject and
 * fills one output object from the project's grids: a SolidWorks assembly, AutoCAD panel views, an
 * AutoCAD schematic or an Excel workbook. It then writes that project as a .kbcfg package and
 * passes it to DriversHub.Hub.Build. The three drawing methods work grid by grid, skip empty
 * grids, and give each grid its own results subfolder, package and build. Library files are
 * checked before they are placed, and missing ones are listed in an OK/Cancel box; Cancel skips
 * that grid's package and build, but later grids are still processed.
 */
using Engine;
using CalsaNexInterfaces;
using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Text;
using System.Windows;

namespace CalsaNex
{
    /// <summary>
    /// Holds no fields: every method creates its own objects, so the four methods are independent
    /// and can be called in any order.
    /// </summary>
    public class CAD
    {
        /// <summary>
        /// Returns false when a results folder cannot be created or an exception is thrown.
        /// Otherwise it returns true, even when the user cancelled some grids.
        /// </summary>
        public bool DoSolidWorks(MPCProject project)
        {
            try
            {
                bool result = true;
                foreach (SchematicGrid grid in project.Grids)
                {
                    if (!grid.IsEmpty)
                    {
                        // Created for each grid, so the warning lists only the names this grid
                        // uses. It works as a set: key and value are the same name, and a
                        // repeated name just overwrites itself.
                        Dictionary<string, string> missingComponents = new Dictionary<string, string>();
                        // A fresh ConfiguratorProject for each grid, named and coded after the
                        // grid, so every grid produces its own package and build.
                        ConfiguratorProject configuratorProject = new ConfiguratorProject(null, "", Engine.FileExtensions.KBAppEnum.Classic3D, grid.Name);
                        configuratorProject.PathToResults.Value = Path.Combine(grid.GetPathToResults(), "Solidworks");
                        // A failure here returns at once, so the grids after this one are never
                        // processed.
                        if (!UtilityFunctions.CreateFolder(configuratorProject.PathToResults.ValueAsType))
                        {
                            return false;
                        }
                        configuratorProject.ConfigurationCode.Value = grid.Name;
                        OutputSW swOutput = new OutputSW(configuratorProject, grid.Name + "_SW");
                        // The assembly is built on the Panel.sldasm template from the shared
                        // SolidWorks library folder.
                        swOutput.FilePath = Path.Combine(App.Shared.PathToSWLibrary, "Panel.sldasm");
                        swOutput.CopyAllComponents = true;
                        foreach (Part part in grid.PartsList)
                        {
                            // Parts without an SWName have no 3D model and are left out without
                            // any warning.
                            if (!string.IsNullOrEmpty(part.SWName))
                            {
                                string path = Path.Combine(App.Shared.PathToSWLibrary, part.SWName);
                                if (!File.Exists(path))
                                {
                                    // The missing part is recorded and skipped, so if the user
                                    // chooses OK the assembly is still built without it.
                                    missingComponents[part.SWName] = part.SWName;
                                    continue;
                                }
                                // Only Y is negated, and the part's Angle goes into the third
                                // rotation argument. Example: a part at (2, 3, 1) with Angle 90 is
                                // placed at (2, -3, 1) with rotation (0, 0, 90).
                                swOutput.AddAndPosComponent(path, part.X, -part.Y, part.Z, 0, 0, part.Angle);
                            }
                        }
                        if (missingComponents.Keys.Count > 0)
                        {
                            StringBuilder message = new StringBuilder();
                            foreach (string componentName in missingComponents.Keys)
                            {
                                message.AppendLine(componentName);
                            }
                            // OK continues with the components that were found; Cancel moves to
                            // the next grid without writing this grid's package or building it.
                            MessageBoxResult proceed = MPCMessageBox.Show(string.Format(Properties.Resources.SolidworksFilesMissingFORMAT, message.ToString()), Properties.Resources.AppName, MessageBoxButton.OKCancel, MessageBoxImage.Error);
                            if (proceed == MessageBoxResult.Cancel)
                            {
                                continue;
                            }
                        }
                        // For example, grid "P1" gives P1_Solidworks.kbcfg in the Solidworks
                        // subfolder.
                        string file = Path.Combine(configuratorProject.PathToResults.ValueAsType, grid.Name + "_Solidworks" + ".kbcfg");

                        ConfiguratorIO.WriteConfigurationPackage(configuratorProject, file);

                        DriversHub.Hub hub = new DriversHub.Hub();
                        // The build receives the results path as text, while the folder and
                        // package file above were created from ValueAsType.
                        hub.Build(configuratorProject, configuratorProject.PathToResults.ValueAsText);
                        // Forces a full garbage collection and waits for finalizers after each
                        // grid's build, before the next grid starts.
                        System.GC.Collect();
                        System.GC.WaitForPendingFinalizers();
                    }
                }
                return result;
            }
            catch (Exception ex)
            {
                // Only ex.Message is shown here, without the stack trace.
                MPCMessageBox.Show(Properties.Resources.SolidworksGenerationFailed + Environment.NewLine + ex.Message, Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Warning);
                return false;
            }
        }

        /// <summary>
        /// Places three 2D blocks per part (front, right and back view) into one drawing per grid.
        /// The right view is offset along X and the back view along negative Y. Return values and
        /// cancel handling follow DoSolidWorks.
        /// </summary>
        public bool DoAutoCADPanel(MPCProject project)
        {
            try
            {
                bool result = true;
                foreach (SchematicGrid grid in project.Grids)
                {
                    if (!grid.IsEmpty)
                    {
                        Dictionary<string, string> missingComponents = new Dictionary<string, string>();
                        ConfiguratorProject configuratorProject = new ConfiguratorProject(null, "", Engine.FileExtensions.KBAppEnum.Classic3D, grid.Name);
                        configuratorProject.PathToResults.Value = Path.Combine(grid.GetPathToResults(), "AutoCAD");
                        if (!UtilityFunctions.CreateFolder(configuratorProject.PathToResults.ValueAsType))
                        {
                            return false;
                        }
                        configuratorProject.ConfigurationCode.Value = grid.Name;
                        OutputAutoCad autoCADOutput = new OutputAutoCad(configuratorProject, grid.Name + "_ACAD");
                        // The drawing starts from the Panel.dwg template in the AutoCAD parts
                        // library.
                        autoCADOutput.FilePath = Path.Combine(App.Shared.PathToACADPartsLibrary, "Panel.dwg");
                        Point xZSizes = new Point();
                        // The right view is shifted to the right of the front view by an amount
                        // that grows with the column count; for example, 10 columns give 10 * 1.6
                        // + 8 = 24.
                        xZSizes.X = grid.Columns * 1.6 + 8;
                        xZSizes.Y = 0;
                        Point xNZSizes = new Point();
                        xNZSizes.X = 0;
                        // The back view is shifted below the front view in the same way by rows;
                        // for example, 10 rows give -(10 * 1.53 + 8) = -23.3.
                        xNZSizes.Y = -(grid.Rows * 1.53 + 8);
                        foreach (Part part in grid.PartsList)
                        {
                            if (!string.IsNullOrEmpty(part.SWName))
                            {
                                // i = 0, 1 and 2 select the front, right and back view. Each view
                                // has its own block file, and each file is checked and reported
                                // separately.
                                for (int i = 0; i <= 2; i++)
                                {
                                    // Example: "Valve.SLDASM" becomes "valve.sldasm", then
                                    // "valve_asm", and finally "valve_asm_f.dwg",
                                    // "valve_asm_r.dwg" or "valve_asm_b.dwg". Lower-casing first
                                    // lets the extension replacement match any casing.
                                    string fileName = part.SWName.ToLower();
                                    fileName = fileName.Replace(".sldasm", "_asm");
                                    fileName = fileName.Replace(".sldprt", "_prt");
                                    double x = 0;
                                    double y = 0;
                                    double rotation = 0;
                                    bool mirX = false;
                                    bool mirY = false;
                                    if (i == 0)
                                    {
                                        fileName = fileName + "_f";
                                        // The front view uses the same placement as the 3D
                                        // assembly: X as is, Y negated, and Angle as the rotation.
                                        x = part.X;
                                        y = -part.Y;
                                        rotation = part.Angle;
                                    }
                                    // The right view of the panel is reflected alogn an 
                                    // axis parallel to the Y axis
                                    else if (i == 1)
                                    {
                                        fileName = fileName + "_r";
                                        // The depth Z becomes the horizontal coordinate, counted
                                        // back from the offset; with 10 columns, Z = 1 gives x =
                                        // 23. The vertical position matches the front view,
                                        // rotation is dropped, and only an Angle of exactly 180
                                        // turns on X mirroring.
                                        x = -part.Z + xZSizes.X;
                                        y = -part.Y + xZSizes.Y;
                                        rotation = 0;
                                        if (part.Angle == 180)
                                        {
                                            mirX = true;
                                        }
                                    }
                                    // The back view of the panel is reflected along an axis
                                    // parallel to the X axis
                                    else if (i == 2)
                                    {
                                        fileName = fileName + "_b";
                                        // X is kept and Z becomes the vertical coordinate above
                                        // the offset; with 10 rows, Z = 1 gives y = -22.3. Only an
                                        // Angle of exactly 180 turns on Y mirroring.
                                        x = part.X + xNZSizes.X;
                                        y = part.Z + xNZSizes.Y;
                                        rotation = 0;
                                        if (part.Angle == 180)
                                        {
                                            mirY = true;
                                        }
                                    }
                                    fileName = fileName + ".dwg";

                                    // Conversion happens after the offsets are added, so the
                                    // offsets above are in the same units as the part coordinates.
                                    x = UtilityFunctions.InchToMM(x);
                                    y = UtilityFunctions.InchToMM(y);

                                    string path = Path.Combine(App.Shared.PathToACADPartsLibrary, fileName);
                                    if (!File.Exists(path))
                                    {
                                        // The key is the full view file name, so a part that lacks
                                        // all three view files appears three times in the warning.
                                        missingComponents[fileName] = fileName;
                                        continue;
                                    }
                                    // The block is placed on the layer named after the part's
                                    // RealViewLayer value.
                                    string layer = Enum.GetName(typeof(RealViewLayer), part.Layer);
                                    autoCADOutput.AddDynamicBlock(path, x, y, 1, 1, rotation, layer, mirX, mirY);
                                }
                            }
                        }
                        if (missingComponents.Keys.Count > 0)
                        {
                            StringBuilder message = new StringBuilder();
                            foreach (string componentName in missingComponents.Keys)
                            {
                                message.AppendLine(componentName);
                            }
                            // Cancel skips this grid's package and build; OK keeps the blocks that
                            // were found.
                            MessageBoxResult proceed = MPCMessageBox.Show(string.Format(Properties.Resources.AutoCADFilesMissingFORMAT, message.ToString()), Properties.Resources.AppName, MessageBoxButton.OKCancel, MessageBoxImage.Error);
                            if (proceed == MessageBoxResult.Cancel)
                            {
                                continue;
                            }
                        }
                        string file = Path.Combine(configuratorProject.PathToResults.ValueAsType, grid.Name + "_ACAD" + ".kbcfg");

                        ConfiguratorIO.WriteConfigurationPackage(configuratorProject, file);

                        DriversHub.Hub hub = new DriversHub.Hub();
                        hub.Build(configuratorProject, configuratorProject.PathToResults.ValueAsText);
                        System.GC.Collect();
                        System.GC.WaitForPendingFinalizers();
                    }
                }
                return result;
            }
            catch (Exception ex)
            {
                // Unlike the other methods, this one shows ex.ToString(), which includes the
                // exception type and stack trace.
                MPCMessageBox.Show(Properties.Resources.ACADGenerationFailed + Environment.NewLine + ex.ToString(), Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Warning);
                return false;
            }
        }

        /// <summary>
        /// Visits every cell of every non-empty grid and places up to four items per cell: a
        /// functionality symbol, an optional passive connector, a component block and a text label.
        /// Return values and cancel handling follow DoSolidWorks.
        /// </summary>
        public bool DoAutoCADSchematic(MPCProject project)
        {
            try
            {
                bool result = true;
                foreach (SchematicGrid grid in project.Grids)
                {
                    if (!grid.IsEmpty)
                    {
                        Dictionary<string, string> missingComponents = new Dictionary<string, string>();
                        ConfiguratorProject configuratorProject = new ConfiguratorProject(null, "", Engine.FileExtensions.KBAppEnum.Classic3D, grid.Name);
                        configuratorProject.PathToResults.Value = Path.Combine(grid.GetPathToResults(), "AutoCAD Schematic");
                        if (!UtilityFunctions.CreateFolder(configuratorProject.PathToResults.ValueAsType))
                        {
                            return false;
                        }
                        configuratorProject.ConfigurationCode.Value = grid.Name;
                        OutputAutoCad autoCADOutput = new OutputAutoCad(configuratorProject, grid.Name + "_ACADSchematic");
                        autoCADOutput.FilePath = Path.Combine(App.Shared.PathToACADSchematicLibrary, "Panel.dwg");
                        // Columns form the outer loop and rows the inner loop, both starting at 1,
                        // so Cell is called with row 1 to Rows and column 1 to Columns.
                        for (int col = 1; col <= grid.Columns; col++)
                        {
                            for (int row = 1; row <= grid.Rows; row++)
                            {
                                SchematicCell cell = grid.Cell(row, col) as SchematicCell;
                                double x = 0;
                                double y = 0;
                                double xlabel = 0;
                                double ylabel = 0;
                                double rotation = 0;
                                if (App.Shared.IsGridVertical)
                                {
                                    // In the vertical layout, columns grow to the right and rows
                                    // grow downward. For example, column 2 and row 3 give (1.2,
                                    // -1.8), with the label at (1.35, -1.91).
                                    x = UtilityFunctions.ConvertToDouble(col) * 0.6;
                                    y = -UtilityFunctions.ConvertToDouble(row) * 0.6;
                                    xlabel = x + 0.15;
                                    ylabel = y - 0.11;
                                }
                                else
                                {
                                    // In the horizontal layout, rows grow to the right, columns
                                    // grow upward and every block is rotated 90. For example, row
                                    // 3 and column 2 give (1.8, 1.2), with the label at (1.95,
                                    // 1.5).
                                    x = UtilityFunctions.ConvertToDouble(row) * 0.6;
                                    y = UtilityFunctions.ConvertToDouble(col) * 0.6;
                                    rotation = 90;
                                    xlabel = x + 0.15;
                                    ylabel = y + 0.30;
                                }


                                string schematicName = "";
                                if (cell.Functionality == Schem.MultiPositionComponent)
                                {
                                    // Multi-position cells are drawn with the functionality
                                    // returned for the whole component, and SSV cells with an
                                    // SSVFunctionality name. All other cells use their own Schem
                                    // name.
                                    schematicName = UtilityFunctions.GetDeclaredName(typeof(Schem), UtilityFunctions.GetMultiPositionFunctionality(cell));
                                }
                                else if (cell.Functionality == Schem.SSV)
                                {
                                    schematicName = UtilityFunctions.GetDeclaredName(typeof(SSVFunctionality), UtilityFunctions.GetSSVFunctionality(cell));
                                }
                                else
                                {
                                    schematicName = UtilityFunctions.GetDeclaredName(typeof(Schem), cell.Functionality);
                                }
                                // A null name, which GetDeclaredName returns for an undefined value,
                                // or "Empty" means no symbol is drawn for the cell.
                                if (!string.IsNullOrEmpty(schematicName) && schematicName != "Empty")
                                {
                                    string path = Path.Combine(App.Shared.PathToACADSchematicLibrary, schematicName + ".dwg");
                                    if (!File.Exists(path))
                                    {
                                        // The key has no ".dwg" but the value does. Only keys are
                                        // listed in the warning, so these names appear without the
                                        // extension, unlike component names.
                                        missingComponents[schematicName] = schematicName + ".dwg";
                                    }
                                    else
                                    {
                                        // The symbol sits at the unshifted cell position; the
                                        // shifts below move only the connector, the component
                                        // block and the labels.
                                        autoCADOutput.AddDynamicBlock(path, x, y, 1, 1, rotation, "");
                                    }
                                }

                                string compName = "";
                                if (cell.Functionality == Schem.MultiPositionComponent)
                                {
                                    // In a multi-position component, only cells that pass
                                    // IsMultiPositionComponentCell get a block, named by the root
                                    // cell found through MCRoot. For the other cells compName
                                    // stays empty, and no component block is placed for them.
                                    if (UtilityFunctions.IsMultiPositionComponentCell(cell))
                                    {
                                        SchematicCell mcRoot = grid.Cell(cell.MCRoot.Row, cell.MCRoot.Column) as SchematicCell;
                                        compName = mcRoot.ComponentACADName;
                                    }
                                }
                                else
                                {
                                    compName = cell.ComponentACADName;
                                }
                                // Purge cells move the component 0.2 along the layout direction;
                                // in the vertical layout, a cell at x = 1.2 gets its component at
                                // 1.4.
                                if (CalsaNexInterfaces.Utils.IsPurge(cell.Functionality))
                                {
                                    if (App.Shared.IsGridVertical)
                                    {
                                        x += 0.2;
                                    }
                                    else
                                    {
                                        y += 0.2;
                                    }
                                }

                                // For these five component names, unless the cell is an end, a
                                // PassiveCompConnector block is placed at the current position and
                                // the component moves another 0.2. A purge cell with such a
                                // component therefore ends up 0.4 from the symbol.
                                if (cell.ComponentName == "Adapter" || cell.ComponentName == "FlowTransmitter" || cell.ComponentName == "Gauge" || cell.ComponentName == "PressureReliefValve" || cell.ComponentName == "PressureTransducer")
                                {
                                    if (!CalsaNexInterfaces.Utils.IsEnd(cell.Functionality))
                                    {
                                        string pathPCC = Path.Combine(App.Shared.PathToACADSchematicLibrary, "PassiveCompConnector.dwg");
                                        autoCADOutput.AddDynamicBlock(pathPCC, x, y, 1, 1, rotation, "");

                                        if (App.Shared.IsGridVertical)
                                        {
                                            x = x + 0.2;
                                        }
                                        else
                                        {
                                            y = y + 0.2;
                                        }
                                    }
                                }

                                if (!string.IsNullOrEmpty(compName) && compName != "Empty")
                                {
                                    // The extension is added before the missing-file check, so
                                    // these names appear in the warning with ".dwg".
                                    compName = compName + ".dwg";
                                    string path = Path.Combine(App.Shared.PathToACADSchematicLibrary, compName);
                                    if (!File.Exists(path))
                                    {
                                        missingComponents[compName] = compName;
                                    }
                                    else
                                    {
                                        autoCADOutput.AddDynamicBlock(path, x, y, 1, 1, rotation, "");
                                    }
                                }

                                if (!string.IsNullOrEmpty(cell.ComponentLabel))
                                {
                                    // Purge labels move 0.2 and T-top or bow-top labels move 0.07
                                    // along the layout direction.
                                    if (CalsaNexInterfaces.Utils.IsPurge(cell.Functionality))
                                    {
                                        if (App.Shared.IsGridVertical)
                                        {
                                            xlabel += 0.2;
                                        }
                                        else
                                        {
                                            ylabel += 0.2;
                                        }
                                    }
                                    else if (CalsaNexInterfaces.Utils.IsTTop(cell.Functionality) || CalsaNexInterfaces.Utils.IsBowTop(cell.Functionality))
                                    {
                                        if (App.Shared.IsGridVertical)
                                        {
                                            xlabel += 0.07;
                                        }
                                        else
                                        {
                                            ylabel += 0.07;
                                        }
                                    }
                                    else if (cell.Functionality == Schem.DoorCopyIn || cell.Functionality == Schem.DoorHorendous)
                                    {
                                        // Door labels are not offset from the base label position;
                                        // they are placed relative to x and y, which already
                                        // include any purge or connector shift. For example, a
                                        // vertical door at (1.2, -1.8) gets its label at (1.2,
                                        // -2.1).
                                        if (App.Shared.IsGridVertical)
                                        {
                                            xlabel = x;
                                            ylabel = y - 0.3;
                                        }
                                        else
                                        {
                                            xlabel = x + 0.3;
                                            ylabel = y;
                                        }
                                    }

                                    // Text height shrinks with label length: 0.1 / length^0.7
                                    // gives 0.1 for one character, about 0.038 for four and about
                                    // 0.023 for eight. The non-empty check above keeps the length
                                    // at least 1, so the divisor is never zero.
                                    autoCADOutput.AddText(cell.ComponentLabel, xlabel, ylabel, 0.1 / Math.Pow(cell.ComponentLabel.Length, 0.70));
                                }
                            }
                        }

                        if (missingComponents.Keys.Count > 0)
                        {
                            StringBuilder message = new StringBuilder();
                            foreach (string componentName in missingComponents.Keys)
                            {
                                message.AppendLine(componentName);
                            }
                            // Cancel skips this grid's package and build; OK keeps the blocks that
                            // were found.
                            MessageBoxResult proceed = MPCMessageBox.Show(string.Format(Properties.Resources.AutoCADFilesMissingFORMAT, message.ToString()), Properties.Resources.AppName, MessageBoxButton.OKCancel, MessageBoxImage.Error);
                            if (proceed == MessageBoxResult.Cancel)
                            {
                                continue;
                            }
                        }

                        string file = Path.Combine(configuratorProject.PathToResults.ValueAsType, grid.Name + "_ACADSchematic" + ".kbcfg");

                        ConfiguratorIO.WriteConfigurationPackage(configuratorProject, file);

                        DriversHub.Hub hub = new DriversHub.Hub();
                        hub.Build(configuratorProject, configuratorProject.PathToResults.ValueAsText);
                        System.GC.Collect();
                        System.GC.WaitForPendingFinalizers();
                    }
                }
                return result;
            }
            catch (Exception ex)
            {
                MPCMessageBox.Show(Properties.Resources.ACADGenerationFailed + Environment.NewLine + ex.Message, Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Warning);
                return false;
            }
        }

        /// <summary>
        /// Builds one workbook for the whole project rather than one per grid, so it writes a
        /// single package and runs one build. No library files are involved, so there is no
        /// missing-file prompt; it returns false only when the folder cannot be created or an
        /// exception is thrown.
        /// </summary>
        public bool DoExcelBOM(MPCProject project)
        {
            try
            {
                bool result = true;
                ConfiguratorProject configuratorProject = new ConfiguratorProject(null, "", Engine.FileExtensions.KBAppEnum.Classic3D, project.Name);
                // The results go directly into the project's results folder, with no subfolder.
                configuratorProject.PathToResults.Value = project.GetPathToResults();
                if (!UtilityFunctions.CreateFolder(configuratorProject.PathToResults.ValueAsType))
                {
                    return false;
                }
                configuratorProject.ConfigurationCode.Value = project.Name;
                OutputExcel excelOutput = new OutputExcel(configuratorProject, project.Name + "_BOM");
                // The workbook starts from the XBOM.xlsx template in the application data folder.
                excelOutput.FilePath = Path.Combine(App.Shared.PathToApplicationData, "XBOM.xlsx");

                // The same property list is passed for the full table and for every grid table, so
                // all tables are built from these five BOMItem properties.
                List<string> properties = new List<string>() { BOMItem.BOMIDProperty.Name, BOMItem.PNProperty.Name, BOMItem.QtyProperty.Name, BOMItem.DescriptionProperty.Name, BOMItem.SupplierProperty.Name };
                DataTable fullBOM = project.CombinedBOM.ToDataTable(properties);
                excelOutput.AddTable("A1", fullBOM, "Full Project BOM");
                foreach (SchematicGrid grid in project.Grids)
                {
                    if (!grid.IsEmpty)
                    {
                        // Empty grids get no sheet. The other grids each get a sheet named after
                        // the grid plus " BOM", followed by a table at A1 with that grid's own
                        // BOM.
                        excelOutput.AddSheet(grid.Name + " BOM");
                        DataTable partialBOM = grid.BOM.ToDataTable(properties);
                        excelOutput.AddTable("A1", partialBOM, grid.Name + " BOM");
                    }
                }

                // For example, project "Plant" gives Plant_BOM.kbcfg.
                string file = Path.Combine(configuratorProject.PathToResults.ValueAsType, project.Name + "_BOM" + ".kbcfg");

                ConfiguratorIO.WriteConfigurationPackage(configuratorProject, file);

                DriversHub.Hub hub = new DriversHub.Hub();
                hub.Build(configuratorProject, configuratorProject.PathToResults.ValueAsText);
                System.GC.Collect();
                System.GC.WaitForPendingFinalizers();

                return result;
            }
            catch (Exception ex)
            {
                MPCMessageBox.Show(Properties.Resources.ExcelGenerationFailed + Environment.NewLine + ex.Message, Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Warning);
                return false;
            }
        }
    }
}
