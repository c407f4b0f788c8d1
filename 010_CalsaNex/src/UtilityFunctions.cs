/*
 * Static helpers shared by the configurator. ConvertToDouble and IsItNumeric swap '.' and ',' to
 * match the current culture's decimal separator, so numbers written under one regional format
 * still parse under another. GetSSVFunctionality, GetMultiPositionFunctionality and
 * IsMultiPositionComponentCell find a cell's group root through ParentGrid and derive the cell's
 * role from its column or row offset and the root's settings. After an SSV role is chosen it may
 * be switched to an outlet role and then to its flipped form, in that order. The remaining helpers
 * handle URL paths, resources, line counts, visual-tree search, control snapshots, isolated
 * storage and folder creation, and GetPathToResults keeps the results folder in
 * App.Shared.PathToResults.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows;
using System.Windows.Interop;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using System.Windows.Resources;
using Engine;
using CalsaNexInterfaces;
using CalsaNex.Properties;

namespace CalsaNex
{
    public static class UtilityFunctions
    {
        /// <summary>
        /// make sure the decimal separator value we use in cofigurator
        /// matches the one in the system. 
        /// it might pose problems when "*.PropIXVOTRAData" files are transferred between different systems
        /// </summary>
        /// <param name="val"></param>
        /// <returns></returns>
        public static double ConvertToDouble(object val)
        {
            // object.Equals on a boxed double uses Double.Equals, which treats NaN as equal to
            // NaN, so NaN comes back unchanged instead of turning into 0.
            if (object.Equals(val, double.NaN))
            {
                return (double)val;
            }
            // Null becomes 0.0, which passes the numeric check below and is returned as 0.
            if (val == null)
            {
                val = 0.0;
            }
            // Text that won't parse gives 0.0 instead of throwing.
            if (!UtilityFunctions.IsItNumeric(val))
            {
                return 0.0;
            }
            // Convert.ToString formats with the current culture, so a double 3.5 becomes "3,5"
            // under a comma culture before the swap below.
            string str = Convert.ToString(val);
            // Only the first character of the culture's separator is compared.
            char ch = Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator[0];
            // Example: "3,5" under a '.' culture becomes "3.5" and yields 3.5. "1,234.5" becomes
            // "1.234.5", fails IsItNumeric and yields 0.
            if (ch == '.')
            {
                str = str.Replace(',', ch);
            }
            else
            {
                // Under a culture whose separator is neither '.' nor ',', every numeric input
                // returns 0.0.
                if (ch != ',')
                {
                    return 0.0;
                }
                str = str.Replace('.', ch);
            }
            return Convert.ToDouble(str);
        }

        /// <summary>
        /// Applies the same separator swap as ConvertToDouble, so both agree on what counts as
        /// numeric.
        /// </summary>
        public static bool IsItNumeric(object value)
        {
            if (value == null)
            {
                return false;
            }
            string str = value.ToString();
            char ch = Thread.CurrentThread.CurrentCulture.NumberFormat.NumberDecimalSeparator[0];
            if (ch == '.')
            {
                str = str.Replace(',', ch);
            }
            else if (ch == ',')
            {
                str = str.Replace('.', ch);
            }
            else
            {
                // With any other separator the text is replaced by "0", so every non-null value
                // counts as numeric here.
                str = "0";
            }
            double num;
            // TryParse uses the current culture with float and thousands styles; the parsed number
            // is thrown away and only success is returned.
            return double.TryParse(str, out num);
        }
        /// <summary>
        /// Determines whether the application is XBAP (Loose XAML in the browser)
        /// </summary>
        /// <returns></returns>
        public static bool IsXBAP()
        {
            return BrowserInteropHelper.IsBrowserHosted;
        }
        /// <summary>
        /// Get URL directory. eg: "model/Geometry/ABC/abc.dll" => "model/Geometry/ABC/"
        /// </summary>
        /// <param name="url"></param>
        /// <returns></returns>
        public static string GetURLDirectory(string url)
        {
            // find the last separator '/' and clear the string after that
            for (int i = url.Length - 1; i >= 0; i--)
            {
                // Scans back to the last '/' and cuts from it, so the result has no trailing
                // slash: "model/Geometry/ABC/abc.dll" gives "model/Geometry/ABC". An empty string
                // comes back empty.
                if (url[i] == '/')
                {
                    return url.Remove(i);
                }
            }
            return url;// if not found, return the url as it is.
        }
        /// <summary>
        /// Combines two paths and uses '/' as the separator
        /// </summary>
        /// <param name="path1"></param>
        /// <param name="path2"></param>
        /// <returns></returns>
        public static string PathCombineURLStyle(string path1, string path2)
        {
            // Path.Combine joins with '\\' and returns path2 alone if it is rooted; then every
            // backslash, including any already in the inputs, becomes '/'. Example: "model\\Geo"
            // and "abc.dll" give "model/Geo/abc.dll".
            string s = Path.Combine(path1, path2);
            s = s.Replace("\\", "/");
            return s;
        } // end of function
        /// <summary>
        /// This function is created to handle differences between application context in different situations (ClickOnce)
        /// </summary>
        /// <param name="resourceKey"></param>
        /// <returns></returns>
        public static object FindResource(string resourceKey)
        {
            try
            {
                // The Contains check avoids the exception FindResource throws for a missing key;
                // any other failure, such as no current Application, is caught and also gives
                // null.
                if (!Application.Current.Resources.Contains(resourceKey))
                {
                    return null;
                }
                return Application.Current.FindResource(resourceKey);
            }
            catch (Exception)
            {
                return null;
            }
        }
        /// <summary>
        /// return SSVFunctionality based on the position of the cell on MC
        /// </summary>
        /// <returns></returns>
        public static SSVFunctionality GetSSVFunctionality(this SchematicCell cell)
        {
            // Cells that are not SSVABCX, or that belong to no group, are always treated as
            // MainBody.
            if (cell == null || (cell.Functionality != Schem.SSVABCX) || cell.MCRoot == null)
            {
                return SSVFunctionality.MainBody;
            }
            SSVFunctionality ssvFunc;
            // All settings come from the group's root cell; index is this cell's column offset
            // from the root.
            SchematicCell MCRootCell = cell.ParentGrid.Cell(cell.MCRoot.Row, cell.MCRoot.Column) as SchematicCell;
            int index = cell.Column - MCRootCell.Column;
            int ARVwidth = (MCRootCell.SSVARV) ? 2 : 0;
            // Example: Streams 2 without ARV gives 4 columns, and Streams 1 with ARV gives 5.
            int noOfSSVCells = MCRootCell.Streams + 2 + ARVwidth;// only SSVs: 2 Side DOWn + middle Regs
            // With ARV on this stays -1 and never matches an index, so no outlet switch is
            // applied.
            int sensitiveElementIndex = -1;
            if(!MCRootCell.SSVARV)
            {
                // (Streams + 2) / 2 is integer division before conversion, so Streams 3 gives 2
                // and Streams 1 gives 1.
                sensitiveElementIndex = Convert.ToInt16(Math.Floor(ConvertToDouble((MCRootCell.Streams + 2) / 2)));
            }
            // adjust index if cells are flipped
            if (MCRootCell.SSVFlip)
            {
                // Mirrors the offset so the roles below are chosen by unflipped position: with 4
                // columns, offset 0 becomes index 3 and offset 1 becomes index 2.
                index = noOfSSVCells - index - 1;
            }
            // The order of these tests matters. With Streams 1 and no ARV there are 3 columns, and
            // index 1 also equals count - 2, but the index 1 test comes first, so that column gets
            // SSV01OPCOOff.
            if (index == 0)
            {
                // check if bypass tube or normal vent
                if (MCRootCell.SSVJumperTubeVent1)
                {
                    ssvFunc = SSVFunctionality.SSVBypassTubeVent1;
                }
                else
                {
                    ssvFunc = SSVFunctionality.VentRvCoil1;
                }
            }
            else if (index == 1)
            {
                // check if it one stream element or two stream element
                if (MCRootCell.Streams == 1)
                {
                    if (MCRootCell.SSVARV)
                    {
                        // ARV ON - all one stream options
                        ssvFunc = SSVFunctionality.BatchStream1And2;
                    }
                    else
                    {
                        // ARVs off, include the 0V on EHO
                        ssvFunc = SSVFunctionality.SSV01OPCOOff;
                    }

                }
                else
                {
                    ssvFunc = SSVFunctionality.BatchStream1And2;
                }
            }
            else if (index == noOfSSVCells - 1)
            {
                // check if bypass tube or normal vent
                if (MCRootCell.SSVJumperTubeVent2)
                {
                    ssvFunc = SSVFunctionality.SSVBypassTubeVent2;
                }
                else
                {
                    ssvFunc = SSVFunctionality.VentRvCoil2;
                }
            }
            else if (index == noOfSSVCells - 2)
            {

                // only column exists for ARV (last column)
                if (MCRootCell.SSVARV)
                {
                    if (MCRootCell.SSVOutletPortType == SSVOutletTypeEnum.Standard)
                    {
                        ssvFunc = SSVFunctionality.TwoWayStd;
                    }
                    else
                    {
                        ssvFunc = SSVFunctionality.TwoWayManualHOA;
                    }
                }
                else// if ARV not on, then it is the last SSV
                {
                    ssvFunc = SSVFunctionality.SSVHeatRegulatorCoil;
                }
            }
            else if (index == noOfSSVCells - 3 && MCRootCell.SSVARV)
            {
                // only column exists for ARV
                if (MCRootCell.SSVOutletPortType == SSVOutletTypeEnum.Standard)
                {
                    ssvFunc = SSVFunctionality.OneWayStd;
                }
                else
                {
                    ssvFunc = SSVFunctionality.OneWayManual;
                }
            }

            else
            {
                // two stream
                ssvFunc = SSVFunctionality.BatchStream1To2;
            }
            // Example: Streams 2 without ARV, index 2 is the heat regulator column and becomes
            // SensitiveElementBit2. Streams 3, index 2 becomes SensitiveElement.
            if (index == sensitiveElementIndex)
            {
                ssvFunc = ChangeSSVFunctionalityToOutlet(ssvFunc);
            }
            // Flipping happens after the outlet switch, so outlet roles also come back in their
            // flipped form.
            if (MCRootCell.SSVFlip)
            {
                ssvFunc = FlipSSVFunctionality(ssvFunc);
            }
            return ssvFunc;
        }
        /// <summary>
        /// Get MC Functionality based on the position (row) of the association cell
        /// </summary>
        /// <returns></returns>
        public static Schem GetMultiPositionFunctionality(this SchematicCell cell)
        {
            // Cells outside a group keep their own functionality.
            if (cell.MCRoot == null)
            {
                return cell.Functionality;
            }
            SchematicCell MCRootCell = cell.ParentGrid.Cell(cell.MCRoot.Row, cell.MCRoot.Column) as SchematicCell;
            // The root row takes the upstream role; for the root, MCRootCell is the same cell.
            if (cell.IsMCRoot)
            {
                return cell.MCUpstreamFunctionality;
            }
            // MC last component
            if ((cell.Row - cell.MCRoot.Row + 1) == MCRootCell.Positions)
            {
                return MCRootCell.MCDownstreamFunctionality;

            }
            // return nothing
            return Schem.Others;
        }
        /// <summary>
        /// Identifies the cell passed is middle component cell
        /// </summary>
        /// <returns></returns>
        public static bool IsMultiPositionComponentCell(SchematicCell cell)
        {
            if (cell.MCRoot == null)
            {
                return false;
            }
            SchematicCell MCRootCell = cell.ParentGrid.Cell(cell.MCRoot.Row, cell.MCRoot.Column) as SchematicCell;

            // Positions / 2 is integer division: 3 positions give middle row 2 (root + 1), 4 give
            // row 3 (root + 2), and 2 give row 2, which is also the last row.
            int middleComponentIndex = Convert.ToInt32(Math.Floor(ConvertToDouble(MCRootCell.Positions / 2)) + 1);
            if (cell.Row - MCRootCell.Row + 1 == middleComponentIndex)
            {
                return true;
            }
            return false;
        }
        /// <summary>
        /// The name a value is declared with first, which the symbol files are named after and the
        /// layout picker shows; with names given (the multi-position picks), the first of them the
        /// value carries, else the declared one. Enum.GetName and ToString may give any of a value's
        /// second names (ConnectorWithOrifice_V for TBotLeft). Null for an undefined value.
        /// </summary>
        public static string GetDeclaredName(Type enumType, object value, params string[] names)
        {
            string declared = null;
            // GetFields promises no order; the metadata tokens follow the declaration.
            foreach (FieldInfo field in enumType.GetFields(BindingFlags.Public | BindingFlags.Static).OrderBy(f => f.MetadataToken))
            {
                if (!field.GetValue(null).Equals(value))
                    continue;
                if (names.Contains(field.Name))
                    return field.Name;
                if (declared == null)
                    declared = field.Name;
            }
            return declared;
        }

        /// <summary>
        /// Returns true if the functionality is manifold
        /// </summary>
        /// <param name="schem"></param>
        /// <returns></returns>
        public static bool IsManifold(Schem schem)
        {
            // The non-short-circuit | evaluates both checks every time.
            return (Utils.IsManifoldLeftOrRight(schem)
                | Utils.IsManifoldThru(schem));
        }

        public static bool IsValidForInlineManifold(SchematicCell cell)
        {
            if(cell == null)
            {
                return false;
            }
            Schem functionality;

            // A multi-position cell is judged by the role at its row, so middle rows are judged as
            // Others.
            if (cell.Functionality == Schem.MultiPosition)
                functionality = GetMultiPositionFunctionality(cell);
            else
                functionality = cell.Functionality;
            return Utils.IsValidForInlineManifold(functionality);
        }
        public static void OpenWebsite(String url)
        {
            // Passing a URL to Process.Start lets the shell open it with the default handler.
            System.Diagnostics.Process.Start(url);
        }
        /// <summary>
        /// returns the flipped version of the SSV functionality
        /// </summary>
        /// <param name="ssvFunctionality"></param>
        /// <returns></returns>
        public static SSVFunctionality FlipSSVFunctionality(SSVFunctionality ssvFunctionality)
        {
            // Called by GetSSVFunctionality after the column index is mirrored, so a mirrored
            // column still uses its matching flipped artwork.
            switch (ssvFunctionality)
            {
                case SSVFunctionality.OneWayStd:
                    return SSVFunctionality.OneWayStdFlipped;
                case SSVFunctionality.VentRvCoil2:
                    return SSVFunctionality.VentRvCoil2Flipped;
                case SSVFunctionality.VentRvCoil1:
                    return SSVFunctionality.VentRvCoil1Flipped;
                case SSVFunctionality.SSVBypassTubeVent2:
                    return SSVFunctionality.SSVBypassTubeVent2Flipped;
                case SSVFunctionality.SSVBypassTubeVent1:
                    return SSVFunctionality.SSVBypassTubeVent1Flipped;
                case SSVFunctionality.SSV01OPCOOff:
                    return SSVFunctionality.SSV01OPCOOffFlipped;
                case SSVFunctionality.TwoWayStd:
                    return SSVFunctionality.TwoWayStdFlipped;
                case SSVFunctionality.SSVHeatRegulatorCoil:
                    return SSVFunctionality.SSVHeatRegulatorCoilFlipped;
                case SSVFunctionality.BatchStream1And2:
                    return SSVFunctionality.BatchStream1And2Flipped;
                case SSVFunctionality.BatchStream1To2:
                    return SSVFunctionality.BatchStream1To2Flipped;
                case SSVFunctionality.OneWayManual:
                    return SSVFunctionality.OneWayManualFlipped;
                case SSVFunctionality.TwoWayManualHOA:
                    return SSVFunctionality.OneWayManualHOAFlipped;
                case SSVFunctionality.SensitiveElementBit2:
                    return SSVFunctionality.SensitiveElementBit2Flipped;
                case SSVFunctionality.SensitiveElement:
                    return SSVFunctionality.SensitiveElementFlipped;
                default:
                    return SSVFunctionality.VentRvCoil2;
            }
        }
        /// <summary>
        /// change the sensitive element flow switch to outlet switch
        /// </summary>
        /// <param name="ssvFunctionality"></param>
        /// <returns></returns>
        public static SSVFunctionality ChangeSSVFunctionalityToOutlet(SSVFunctionality ssvFunctionality)
        {
            // Applied only to the column at the sensitive element index. A heat regulator coil
            // becomes SensitiveElementBit2, SSV01OPCOOff stays as it is, and everything else
            // becomes SensitiveElement.
            switch (ssvFunctionality)
            {
                case SSVFunctionality.SSVHeatRegulatorCoil:
                    return SSVFunctionality.SensitiveElementBit2;
                case SSVFunctionality.BatchStream1To2:
                    return SSVFunctionality.SensitiveElement;
                case SSVFunctionality.SSV01OPCOOff:
                    return SSVFunctionality.SSV01OPCOOff;
                case SSVFunctionality.BatchStream1And2:
                default:
                    return SSVFunctionality.SensitiveElement;
            }
        }
        /// <summary>
        /// Counts the number of lines in a remote stream
        /// </summary>
        /// <returns></returns>
        public static int CountLinesOfRemoteStream(Uri uri)
        {
            // GetRemoteStream reads a pack URI from the application's site of origin.
            StreamResourceInfo resource = Application.GetRemoteStream(uri);
            Stream stream = resource.Stream;
            StreamReader strmReader = new StreamReader(stream);
            int numberOfLines = 0;
            // A last line without a trailing newline is still counted; an empty stream gives 0.
            while (strmReader.ReadLine() != null)
            {
                numberOfLines++;
            }
            // Closing the reader also closes the underlying stream.
            strmReader.Close();
            return numberOfLines;
        }
        /// <summary>
        /// Counts the number of lines in a stream
        /// </summary>
        /// <returns></returns>
        public static int CountLinesOfStream(string filePath)
        {
            StreamReader strmReader = new StreamReader(filePath);
            int numberOfLines = 0;
            while (strmReader.ReadLine() != null)
            {
                numberOfLines++;
            }
            strmReader.Close();
            return numberOfLines;
        }
        /// <summary>
        /// Used to find the ancestor of a dependenct object.
        /// </summary>
        /// <param name="child"></param>
        /// <returns></returns>
        public static T FindAncestor<T>(DependencyObject child)where T : DependencyObject
        {
            // The search starts at the parent, so child itself is never returned; null means the
            // root was reached without a match.
            DependencyObject parent = VisualTreeHelper.GetParent(child);

            if (parent == null)
                return null;

            T parentT = parent as T;
            if (parentT != null)
                return parentT;
            else 
                return FindAncestor<T>(parent);
        }
        /// <summary>
        /// convert a control to image
        /// </summary>
        /// <returns></returns>
        public static ImageSource ToImageSource(FrameworkElement obj)
        {
            // Save current canvas transform
            Transform transform = obj.LayoutTransform;
            // fix margin offset as well
            Thickness margin = obj.Margin;

            // Get the size of canvas
            Size size = new Size(obj.Width, obj.Height);

            // force control to Update
            obj.LayoutTransform = null;
            // The margin is moved so left and top are zero and the content starts at the bitmap's
            // origin: (10,5,10,5) becomes (0,0,0,0).
            obj.Margin = new Thickness(0,0,(margin.Right-margin.Left),(margin.Bottom-margin.Top));

            // Measure and Arrange at the set Width and Height force a fresh layout without the
            // transform. Width and Height must be set explicitly, since ActualWidth is not used.
            obj.Measure(size);
            obj.Arrange(new Rect(size));


            // At 96 dpi one pixel equals one device-independent unit; fractional sizes are
            // truncated, so a width of 300.7 gives 300 pixels.
            RenderTargetBitmap bmp = new RenderTargetBitmap(
                (int)obj.Width, (int)obj.Height, 96, 96, PixelFormats.Pbgra32);
            bmp.Render(obj);

            // return the layout, representations back to normal
            obj.LayoutTransform = transform;
            // Restores the saved transform and margin so the on-screen control looks as before.
            obj.Margin = margin;
            return bmp;
        }
        public static bool SaveFileInIsolatedStorage(string directoryName, string fileName, Stream fileStream)
        {
            // save the file in directory name in user's isolated storage
            
            using (System.IO.IsolatedStorage.IsolatedStorageFile isoStore = System.IO.IsolatedStorage.IsolatedStorageFile.GetUserStoreForApplication())
            {

                // check the directory exist (C:\Users\<username>\AppData\Local\LocalLow\IXVOTRA\CalsaNex\<AppName.APPSpecificID>\directroyName)
                if (isoStore.GetDirectoryNames(directoryName).Count() == 0)
                {
                    // The directory is created only when GetDirectoryNames finds no match.
                    isoStore.CreateDirectory(directoryName);
                }
                System.IO.IsolatedStorage.IsolatedStorageFileStream fs = new System.IO.IsolatedStorage.IsolatedStorageFileStream(fileName, FileMode.Create, FileAccess.ReadWrite, isoStore);
                // Engine.UtilityFunctions.CopyStream writes the incoming stream into the isolated
                // file.
                Engine.UtilityFunctions.CopyStream(fileStream, fs);
                fs.Close();
                isoStore.Close();
            }
            // Returns true on every path that gets here; failures surface as exceptions.
            return true;
        }
        /// <summary>
        /// function returns when App.Shared.PathToResults is set, otherwise shows the dialog to set the path
        /// </summary>
        /// <returns></returns>
        public static bool GetPathToResults()
        {
            // App.Shared.PathToResults is shared state; once it is set, later calls never show the
            // dialog.
            if (!string.IsNullOrEmpty(App.Shared.PathToResults))
                return true;

            System.Windows.Forms.FolderBrowserDialog dialog = new System.Windows.Forms.FolderBrowserDialog();
            dialog.SelectedPath = App.Shared.PathToResults;
            // If the user cancels, the result is false and PathToResults stays as it was.
            if (dialog.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                App.Shared.PathToResults = dialog.SelectedPath;
                return true;
            }
            return false;
        }
        /// <summary>
        /// convert inches to mm
        /// </summary>
        /// <param name="inches"></param>
        /// <returns></returns>
        public static double InchToMM(double inches)
        {
            // One inch is 25.4 mm, so 2 gives 50.8.
            return inches * 25.4;
        }

        /// <summary>
        /// For the given path, creates recursively all required directories.
        /// Returns true if directories found or created successfully.
        /// </summary>
        /// <param name="path"></param>
        /// <returns></returns>
        public static bool CreateFolder(string path)
        {
            try
            {
                // CreateDirectory also creates any missing parent folders; a path that already
                // exists returns true at once.
                if (!Directory.Exists(path))
                {
                    Directory.CreateDirectory(path);
                }
                return true;
            }
            catch (Exception exp)
            {
                // The error is shown to the user, and false lets callers stop their save.
                MPCMessageBox.Show(exp.Message, Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Exclamation);
                return false;   // some bad happened.
            }
        }
        /// <summary>
        /// Get CalsaNex version number
        /// </summary>
        /// <returns></returns>
        public static string GetCalsaNexVersion()
        {
            Assembly asm = Assembly.GetExecutingAssembly();
            // FullName has the form "Name, Version=…, Culture=…, PublicKeyToken=…", so arr[1] is
            // the version field, including its leading space and "Version=" prefix.
            string[] arr = asm.FullName.Split(',');
            if (arr.Count() > 0)
            {
                return arr[1];
            }
            return "";
        }
    }
}
