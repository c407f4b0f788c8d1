/*
 * Holds the fixed file-type data the program's dialogs and exports need, all as static members
 * that need no instance or setup. String constants pair each bare extension with a dialog filter
 * string. Two switches turn a FileExtensionEnum value into the matching extension or filter. Three
 * factory methods build fresh collections of resource extensions and of export format choices for
 * models and drawings. The one piece of shared state is the reserved-word list: it is filled on
 * first access and then handed out as the same instance on every later call.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Diagnostics;
using System.Windows.Media.Effects;
using System.Windows;
using Engine;

namespace Engine
{
    /// <summary>
    /// Everything here is static or const, so callers use the class name directly. Nothing in the
    /// class creates an instance of it.
    /// </summary>
    public class FileExtensions
    {
        #region Variables

        // extensions
        public const string Configurator = "kbc";
        /// <summary>
        /// Each Filter constant has the two-part form that Windows Forms and WPF file dialogs
        /// expect: display text, a pipe, then the match pattern. Two entries can be joined with
        /// another pipe to offer both in one dialog. For example, ConfiguratorFilter + "|" +
        /// ConfigurationFilter gives a dropdown with two choices, one matching *.kbc and one
        /// matching *.kbcfg.
        /// </summary>
        public const string ConfiguratorFilter = "ELTALIA Configurator file (*.kbc)|*.kbc";

        /// <summary>
        /// The extension constants carry no leading dot. A file name built from one needs the dot
        /// added by the caller: "Pump" + "." + Configuration gives "Pump.kbcfg".
        /// </summary>
        public const string Configuration = "kbcfg";
        public const string ConfigurationFilter = "ELTALIA Configuration file (*.kbcfg)|*.kbcfg";

        /// <summary>
        /// The dialog text in the filter below must keep naming the same pattern as this extension.
        /// Otherwise the dialog would show one extension and match another.
        /// </summary>
        public const string Recorder = "kbrec";
        public const string RecorderFilter = "ELTALIA Recorder file (*.kbrec)|*.kbrec";

        /// <summary>
        /// GetExtension and GetFilter return this pair for FileExtensionEnum.Import.
        /// </summary>
        public const string Import = "kbimp";
        public const string ImportFilter = "ELTALIA Import file (*.kbimp)|*.kbimp";

        /// <summary>
        /// The constant is named AutoExec, but its dialog text calls the file an Extension file.
        /// Both switches reach this pair through FileExtensionEnum.AutoExec.
        /// </summary>
        public const string AutoExec = "kbext";
        public const string AutoExecFilter = "ELTALIA Extension file (*.kbext)|*.kbext";

        /// <summary>
        /// The three SolidWorks constants are the only CAD formats that FileExtensionEnum can
        /// reach. The other CAD constants below are only used by name.
        /// </summary>
        public const string SWPart = "sldprt";
        public const string SWPartFilter = "Solidworks Part (*.sldprt)|*.sldprt";

        public const string SWAssy = "sldasm";
        public const string SWAssyFilter = "Solidworks Assembly (*.sldasm)|*.sldasm";

        /// <summary>
        /// This is the drawing file's own extension. The formats a drawing can be exported to come
        /// from GetSWDWGSaveAsExtensions instead, and that list does not include slddrw.
        /// </summary>
        public const string SWDrawing = "slddrw";
        public const string SWDrawingFilter = "Solidworks Drawing (*.slddrw)|*.slddrw";

        /// <summary>
        /// No FileExtensionEnum member maps to this pair, so GetExtension and GetFilter never
        /// return it. Code that needs it must refer to the constants directly.
        /// </summary>
        public const string ACADDrawing = "dwg";
        public const string ACADDrawingFilter = "AutoCAD Drawing (*.dwg)|*.dwg";

        /// <summary>
        /// Like the AutoCAD pair, the three Inventor pairs have no enum members and are only
        /// reachable by name.
        /// </summary>
        public const string InventorPart = "ipt";
        public const string InventorPartFilter = "Inventor Part (*.ipt)|*.ipt";

        public const string InventorAssy = "iam";
        public const string InventorAssyFilter = "Inventor Assembly (*.iam)|*.iam";

        public const string InventorDrawing = "idw";
        public const string InventorDrawingFilter = "Inventor Drawing (*.idw)|*.idw";

        /// <summary>
        /// Both switches reach this pair through FileExtensionEnum.WizardSettingsFile; no member is
        /// named after the constant itself. Renaming either side keeps the mapping only if the
        /// switch cases are updated too.
        /// </summary>
        public const string ConfigureSettingsFile = "kbcon";
        public const string ConfigureSettingsFileFilter = "ELTALIA Settings File (*.kbcon)|*.kbcon";

        /// <summary>
        /// The Excel and Word pairs are reachable through FileExtensionEnum.ExcelWorkbook and
        /// FileExtensionEnum.WordDocument.
        /// </summary>
        public const string ExcelWorkbook = "xlsx";
        public const string ExcelWorkbookFilter = "Excel Workbook (*.xlsx)|*.xlsx";

        public const string WordDocument = "docx";
        public const string WordDocumentFilter = "Word Document (*.docx)|*.docx";

        /// <summary>
        /// The XML pair has no enum member, so only direct references reach it.
        /// </summary>
        public const string XMLDocument = "xml";
        public const string XMLDocumentFilter = "XML Document (*.xml)|*.xml";

        /// <summary>
        /// FileExtensionEnum.VBCodeFile is the last case in both switches and returns this pair.
        /// </summary>
        public const string VBCodeFile = "vb";
        public const string VBCodeFileFilter = "Visual Basic Code File (*.vb)|*.vb";

        //program exts
        public const string Assembly = "dll";
        /// <summary>
        /// The program-file constants have their own single-type filters. ComponentFilter below
        /// combines both types into one entry.
        /// </summary>
        public const string AssemblyFilter = "Assembly file (*.dll)|*.dll";

        public const string Executable = "exe";
        public const string ExecutableFilter = "Executable file (*.exe)|*.exe";

        /// <summary>
        /// A single filter entry can match several patterns if they are separated by semicolons
        /// after the pipe. This one lets a dialog show both .exe and .dll files under one choice.
        /// Without the combined pattern a user would have to switch between AssemblyFilter and
        /// ExecutableFilter.
        /// </summary>
        public const string ComponentFilter = "Component files (*.exe;*.dll;)|*.exe;*.dll";

        //resources
        public const string ResourceExtensionsFilter = "Resource Files(*.gif;*.jpg;*.png;*.bmp;*.xaml)|*.gif;*.jpg;*.png;*.bmp;*.xaml";
        /// <summary>
        /// This covers the same four image patterns as ResourceExtensionsFilter but leaves out
        /// xaml. It suits a dialog that must accept only pictures.
        /// </summary>
        public const string ImageFilter = "Image Files(*.gif;*.jpg;*.png;*.bmp)|*.gif;*.jpg;*.png;*.bmp";

        /// <summary>
        /// The members have no explicit values, so C# numbers them from zero in declaration order:
        /// Create is 0 and WordAddIn is 5. Inserting or reordering members changes those numbers
        /// for any code that stores or compares them as integers.
        /// </summary>
        public enum KBAppEnum
        {
            Create,
            Configure,
            DriverHub,
            SWAddIn,
            ExcelAddIn,
            WordAddIn,
            MPC_Component_Configurator,
            Classic3D
        }

        /// <summary>
        /// The members are numbered 0 to 11 in declaration order, so Configurator is 0 and
        /// VBCodeFile is 11. A new member needs a case in both GetExtension and GetFilter.
        /// Otherwise both methods fall to their default branch for it.
        /// </summary>
        public enum FileExtensionEnum
        {
            Configurator,
            Configuration,
            Recorder,
            Import,
            AutoExec,
            SWPart,
            SWAssy,
            SWDrawing,
            WizardSettingsFile,
            ExcelWorkbook,
            WordDocument,
            VBCodeFile
        }


        /// <summary>
        /// Stays null until the first read of ReservedWords fills it. From then on it keeps the
        /// same list for the life of the process.
        /// </summary>
        private static List<string> m_reservedWords;

        #endregion

        #region Public Methods

        ///<summary>Gets the file extension associated with the FileExtensionEnum</summary>
        public static string GetExtension(FileExtensions.FileExtensionEnum ext)
        {
            // Works as a lookup table from enum member to the bare extension constant with the
            // matching role. For example, FileExtensionEnum.SWAssy returns "sldasm", and
            // FileExtensionEnum.Configurator returns "kbc". The result has no leading dot.
            switch (ext)
            {
                case FileExtensionEnum.Configurator:
                    return Configurator;
                case FileExtensionEnum.Configuration:
                    return Configuration;
                case FileExtensionEnum.Recorder:
                    return Recorder;
                case FileExtensionEnum.Import:
                    return Import;
                case FileExtensionEnum.AutoExec:
                    return AutoExec;
                case FileExtensionEnum.SWPart:
                    return SWPart;
                case FileExtensionEnum.SWAssy:
                    return SWAssy;
                case FileExtensionEnum.SWDrawing:
                    return SWDrawing;
                case FileExtensionEnum.WizardSettingsFile:
                    // This is the one case where the enum member and the constant have different
                    // names. WizardSettingsFile returns the ConfigureSettingsFile extension,
                    // "kbcon".
                    return ConfigureSettingsFile;
                case FileExtensionEnum.ExcelWorkbook:
                    return ExcelWorkbook;
                case FileExtensionEnum.WordDocument:
                    return WordDocument;
                case FileExtensionEnum.VBCodeFile:
                    return VBCodeFile;
                // Only a value outside the twelve declared members reaches this branch, such as an
                // integer cast to the enum.
                default:
                    // In a debug build the assertion stops the run here so the missing case is
                    // noticed. In a release build the call is removed, and the method returns an
                    // empty string instead of throwing.
                    Debug.Assert(false);
                    return "";
            }

        }

        /// <summary>Gets the dialog filter associated with the FileExtensionEnum</summary>
        public static string GetFilter(FileExtensions.FileExtensionEnum ext)
        {
            // Has the same case list and order as GetExtension but returns the dialog filter
            // constant. For a given member, the pattern in the returned filter names the extension
            // GetExtension returns: Recorder gives "*.kbrec" in the filter and "kbrec" as the
            // extension.
            switch (ext)
            {
                case FileExtensionEnum.Configurator:
                    return ConfiguratorFilter;
                case FileExtensionEnum.Configuration:
                    return ConfigurationFilter;
                case FileExtensionEnum.Recorder:
                    return RecorderFilter;
                case FileExtensionEnum.Import:
                    return ImportFilter;
                case FileExtensionEnum.AutoExec:
                    return AutoExecFilter;
                case FileExtensionEnum.SWPart:
                    return SWPartFilter;
                case FileExtensionEnum.SWAssy:
                    return SWAssyFilter;
                case FileExtensionEnum.SWDrawing:
                    return SWDrawingFilter;
                // Like the matching case in GetExtension, WizardSettingsFile leads to the
                // ConfigureSettingsFile constant, here its filter.
                case FileExtensionEnum.WizardSettingsFile:
                    return ConfigureSettingsFileFilter;
                case FileExtensionEnum.ExcelWorkbook:
                    return ExcelWorkbookFilter;
                case FileExtensionEnum.WordDocument:
                    return WordDocumentFilter;
                case FileExtensionEnum.VBCodeFile:
                    return VBCodeFileFilter;
                // This branch works like the default in GetExtension: it asserts in debug builds
                // and returns an empty string in release builds.
                default:
                    Debug.Assert(false);
                    return "";
            }
        }

        ///<summary>Returns an observable collection of file extensions used for resources</summary>
        public static ObservableCollection<string> GetResourceExtenstions()
        {
            // A new collection is built on every call. A caller can add or remove entries, for
            // instance in a bound list, without affecting other callers.
            ObservableCollection<string> resources = new ObservableCollection<string>();
            // Entries are bare extensions without dots, in the same form as the extension
            // constants above.
            resources.Add("jpg");
            resources.Add("bmp");
            resources.Add("gif");
            resources.Add("png");
            // This list also includes ico, which neither ResourceExtensionsFilter nor ImageFilter
            // names. This is the six-entry list to use when checking extensions rather than
            // filtering a dialog.
            resources.Add("ico");
            resources.Add("xaml");
            return resources;
        }

        ///<summary>Returns an observable collection of file extensions used for SolidWorks SaveAs </summary>
        public static ObservableCollection<SaveAsExtension> GetSWSaveAsExtensions()
        {
            // Also builds a new collection on each call, so each caller can change its copy
            // freely. Unlike the extension constants, every extension here starts with a dot, and
            // the second argument is the text shown to the user. An ObservableCollection keeps
            // insertion order, so a list bound to it shows the twenty formats in the order added.
            ObservableCollection<SaveAsExtension> swSavAsExtensions = new ObservableCollection<SaveAsExtension>();
            // The native part format comes first, so it is the first item a bound list shows. All
            // twenty entries pass false as the third constructor argument.
            swSavAsExtensions.Add(new SaveAsExtension(".sldprt", "Solidworks Part (*.sldprt)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".x_t", "Parasolid (*.x_t)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".x_b", "Parasolid Binary (*.x_b)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".igs", "IGES (*.igs)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".step", "STEP (*.step)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".sat", "ACIS (*.sat)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".stl", "STL (*.stl)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".wrl", "VRML (*.wrl)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".easm", "eDrawings Assembly (*.easm)", false));
            // The display text must keep the pattern in parentheses matching the first argument.
            // Nothing in this method checks the two against each other.
            swSavAsExtensions.Add(new SaveAsExtension(".pdf", "Adobe Portable Document Format (*.pdf)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".u3d", "Universal 3D (*.u3d)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".psd", "Adobe Photoshop Files (*.psd)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".ai", "Adobe Illustrator Files (*.ai)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".xaml", "Microsoft XAML (*.xaml)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".cgr", "Catia Graphics (*.cgr)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".asm", "ProE Assembly (*.asm)", false));
            // The raster image formats come last. The drawing list below ends with the same two
            // extensions.
            swSavAsExtensions.Add(new SaveAsExtension(".jpg", "JPEG (*.jpg)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".hcg", "HCG (*.hcg)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".hsf", "HOOPS HSF (*.hsf)", false));
            swSavAsExtensions.Add(new SaveAsExtension(".tif", "Tif (*.tif)", false));
            return swSavAsExtensions;
        }

        ///<summary>Returns an observable collection of file extensions used for SolidWorks SaveAs Drawing</summary>
        public static ObservableCollection<SaveAsExtension> GetSWDWGSaveAsExtensions()
        {
            // This list offers eight formats for drawings, separate from the twenty model formats
            // above. Several extensions, such as .pdf, .jpg and .tif, appear in both lists with
            // their own display text. A new collection is built on each call, so callers can
            // change their copy freely.
            ObservableCollection<SaveAsExtension> swDwgSavAsExtensions = new ObservableCollection<SaveAsExtension>();
            swDwgSavAsExtensions.Add(new SaveAsExtension(".dxf", "DXF (*.dxf)", false));
            // Here the dwg extension carries a leading dot, while ACADDrawing holds it without
            // one. Code comparing values from the two sources must add or strip the dot first.
            swDwgSavAsExtensions.Add(new SaveAsExtension(".dwg", "DWG (*.dwg)", false));
            swDwgSavAsExtensions.Add(new SaveAsExtension(".psd", "Adobe Photoshop File (*.psd)", false));
            swDwgSavAsExtensions.Add(new SaveAsExtension(".ai", "Adobe Illustrator File (*.ai)", false));
            swDwgSavAsExtensions.Add(new SaveAsExtension(".pdf", "PDF (*.pdf)", false));
            swDwgSavAsExtensions.Add(new SaveAsExtension(".edrw", "EDrawings (*.edrw)", false));
            swDwgSavAsExtensions.Add(new SaveAsExtension(".jpg", "JPEG (*.jpg)", false));
            swDwgSavAsExtensions.Add(new SaveAsExtension(".tif", "Tif (*.tif)", false));
            return swDwgSavAsExtensions;
        }
        #endregion

        #region Properities

        /// <summary>
        /// Returns names a user may not choose. The list holds Visual Basic keywords, then names of
        /// the program's own types and files, then one entry read from the project's string
        /// resources.
        /// </summary>
        public static List<string> ReservedWords
        {
            get
            {
                // Builds the list only on the first read. Every later read skips this block and
                // returns the list already built.
                if (m_reservedWords == null)
                {
                    m_reservedWords = new List<string>();
                    // The Visual Basic keywords begin here, in the same spelling and casing the
                    // language uses. List<string>.Contains compares case-sensitively by default,
                    // so "dim" would not match "Dim" unless the caller compares without case.
                    m_reservedWords.Add("AddHandler");
                    m_reservedWords.Add("AddressOf");
                    m_reservedWords.Add("Alias");
                    m_reservedWords.Add("And");
                    m_reservedWords.Add("AndAlso");
                    m_reservedWords.Add("As");
                    m_reservedWords.Add("Boolean");
                    m_reservedWords.Add("ByRef");
                    m_reservedWords.Add("Byte");
                    m_reservedWords.Add("ByVal");
                    m_reservedWords.Add("Call");
                    m_reservedWords.Add("Case");
                    m_reservedWords.Add("Catch");
                    m_reservedWords.Add("CBool");
                    m_reservedWords.Add("CByte");
                    m_reservedWords.Add("CChar");
                    m_reservedWords.Add("CDate");
                    m_reservedWords.Add("CDec");
                    m_reservedWords.Add("CDbl");
                    m_reservedWords.Add("Char");
                    m_reservedWords.Add("CInt");
                    m_reservedWords.Add("Class");
                    m_reservedWords.Add("CLng");
                    m_reservedWords.Add("CObj");
                    m_reservedWords.Add("Const");
                    m_reservedWords.Add("Continue");
                    m_reservedWords.Add("CSByte");
                    m_reservedWords.Add("CShort");
                    m_reservedWords.Add("CSng");
                    m_reservedWords.Add("CStr");
                    m_reservedWords.Add("CType");
                    m_reservedWords.Add("CUInt");
                    m_reservedWords.Add("CULng");
                    m_reservedWords.Add("CUShort");
                    m_reservedWords.Add("Date");
                    m_reservedWords.Add("Decimal");
                    m_reservedWords.Add("Declare");
                    m_reservedWords.Add("Default");
                    m_reservedWords.Add("Delegate");
                    m_reservedWords.Add("Dim");
                    m_reservedWords.Add("DirectCast");
                    m_reservedWords.Add("Do");
                    m_reservedWords.Add("Double");
                    m_reservedWords.Add("Each");
                    m_reservedWords.Add("Else");
                    m_reservedWords.Add("ElseIf");
                    m_reservedWords.Add("End");
                    m_reservedWords.Add("EndIf");
                    m_reservedWords.Add("Enum");
                    m_reservedWords.Add("Erase");
                    m_reservedWords.Add("Error");
                    m_reservedWords.Add("Event");
                    m_reservedWords.Add("Exit");
                    m_reservedWords.Add("False");
                    m_reservedWords.Add("Finally");
                    m_reservedWords.Add("For");
                    m_reservedWords.Add("Friend");
                    m_reservedWords.Add("Function");
                    m_reservedWords.Add("Get");
                    m_reservedWords.Add("GetType");
                    m_reservedWords.Add("GetXMLNamespace");
                    m_reservedWords.Add("Global");
                    m_reservedWords.Add("GoSub");
                    m_reservedWords.Add("GoTo");
                    m_reservedWords.Add("Handles");
                    m_reservedWords.Add("If");
                    m_reservedWords.Add("Implements");
                    m_reservedWords.Add("Imports");
                    m_reservedWords.Add("In");
                    m_reservedWords.Add("Inherits");
                    m_reservedWords.Add("Integer");
                    m_reservedWords.Add("Interface");
                    m_reservedWords.Add("Is");
                    m_reservedWords.Add("IsNot");
                    m_reservedWords.Add("Let");
                    m_reservedWords.Add("Lib");
                    m_reservedWords.Add("Like");
                    m_reservedWords.Add("Long");
                    m_reservedWords.Add("Loop");
                    m_reservedWords.Add("Me");
                    m_reservedWords.Add("Mod");
                    m_reservedWords.Add("Module");
                    m_reservedWords.Add("MustInherit");
                    m_reservedWords.Add("MustOverride");
                    m_reservedWords.Add("MyBase");
                    m_reservedWords.Add("MyClass");
                    m_reservedWords.Add("Namespace");
                    m_reservedWords.Add("Narrowing");
                    m_reservedWords.Add("New");
                    m_reservedWords.Add("Next");
                    m_reservedWords.Add("Not");
                    m_reservedWords.Add("Nothing");
                    m_reservedWords.Add("NotInheritable");
                    m_reservedWords.Add("NotOverridable");
                    m_reservedWords.Add("Object");
                    m_reservedWords.Add("Of");
                    m_reservedWords.Add("On");
                    m_reservedWords.Add("Operator");
                    m_reservedWords.Add("Option");
                    m_reservedWords.Add("Optional");
                    m_reservedWords.Add("Or");
                    m_reservedWords.Add("OrElse");
                    m_reservedWords.Add("Overloads");
                    m_reservedWords.Add("Overridable");
                    m_reservedWords.Add("Overrides");
                    m_reservedWords.Add("ParamArray");
                    m_reservedWords.Add("Partial");
                    m_reservedWords.Add("Private");
                    m_reservedWords.Add("Property");
                    m_reservedWords.Add("Protected");
                    m_reservedWords.Add("Public");
                    m_reservedWords.Add("RaiseEvent");
                    m_reservedWords.Add("ReadOnly");
                    m_reservedWords.Add("ReDim");
                    m_reservedWords.Add("REM");
                    m_reservedWords.Add("RemoveHandler");
                    m_reservedWords.Add("Resume");
                    m_reservedWords.Add("Return");
                    m_reservedWords.Add("SByte");
                    m_reservedWords.Add("Select");
                    m_reservedWords.Add("Set");
                    m_reservedWords.Add("Shadows");
                    m_reservedWords.Add("Shared");
                    m_reservedWords.Add("Short");
                    m_reservedWords.Add("Single");
                    m_reservedWords.Add("Static");
                    m_reservedWords.Add("Step");
                    m_reservedWords.Add("Stop");
                    m_reservedWords.Add("String");
                    m_reservedWords.Add("Structure");
                    m_reservedWords.Add("Sub");
                    m_reservedWords.Add("SyncLock");
                    m_reservedWords.Add("Then");
                    m_reservedWords.Add("Throw");
                    m_reservedWords.Add("To");
                    m_reservedWords.Add("True");
                    m_reservedWords.Add("Try");
                    m_reservedWords.Add("TryCast");
                    m_reservedWords.Add("TypeOf");
                    m_reservedWords.Add("Variant");
                    m_reservedWords.Add("Wend");
                    m_reservedWords.Add("UInteger");
                    m_reservedWords.Add("ULong");
                    m_reservedWords.Add("UShort");
                    m_reservedWords.Add("Using");
                    m_reservedWords.Add("When");
                    m_reservedWords.Add("While");
                    m_reservedWords.Add("Widening");
                    m_reservedWords.Add("With");
                    m_reservedWords.Add("WithEvents");
                    m_reservedWords.Add("WriteOnly");
                    m_reservedWords.Add("Xor");
                    // From here the entries are Visual Basic's contextual keywords, such as
                    // Aggregate, From and Where. The language reserves them only in certain
                    // positions, and this list blocks them everywhere.
                    m_reservedWords.Add("Aggregate");
                    m_reservedWords.Add("Ansi");
                    m_reservedWords.Add("Assembly");
                    m_reservedWords.Add("Auto");
                    m_reservedWords.Add("Binary");
                    m_reservedWords.Add("Compare");
                    m_reservedWords.Add("Custom");
                    m_reservedWords.Add("Distinct");
                    m_reservedWords.Add("Equals");
                    m_reservedWords.Add("Explicit");
                    m_reservedWords.Add("From");
                    m_reservedWords.Add("Into");
                    m_reservedWords.Add("IsFalse");
                    m_reservedWords.Add("IsTrue");
                    m_reservedWords.Add("Join");
                    m_reservedWords.Add("Key");
                    m_reservedWords.Add("Mid");
                    m_reservedWords.Add("Off");
                    m_reservedWords.Add("Preserve");
                    m_reservedWords.Add("Skip");
                    m_reservedWords.Add("Strict");
                    m_reservedWords.Add("Take");
                    m_reservedWords.Add("Text");
                    m_reservedWords.Add("Unicode");
                    m_reservedWords.Add("Until");
                    m_reservedWords.Add("Where");
                    m_reservedWords.Add("");
                    m_reservedWords.Add("");
                    // From here the entries are names of the program's own classes, interfaces,
                    // windows and styles. They are blocked so a user-chosen name cannot clash with
                    // an existing type name.
                    m_reservedWords.Add("AboutWindow");
                    m_reservedWords.Add("BOMColumn");
                    m_reservedWords.Add("BreakPoint");
                    m_reservedWords.Add("CADDrawing");
                    m_reservedWords.Add("aldevel.snk");
                    m_reservedWords.Add("ClassCodePack");
                    m_reservedWords.Add("CodeViewerDialog");
                    m_reservedWords.Add("CommandQItem");
                    m_reservedWords.Add("CommandQueue");
                    m_reservedWords.Add("ConfiguratorCodeGenerator2");
                    m_reservedWords.Add("ConfiguratorDataSourcesWindow");
                    m_reservedWords.Add("ConfiguratorGroup");
                    m_reservedWords.Add("ConfiguratorIO");
                    m_reservedWords.Add("ConfiguratorPage");
                    m_reservedWords.Add("ConfiguratorParent");
                    m_reservedWords.Add("ConfiguratorProject");
                    m_reservedWords.Add("ConfiguratorResourcesWindow");
                    m_reservedWords.Add("ConfiguratorWatcher");
                    m_reservedWords.Add("ConfigureCore");
                    m_reservedWords.Add("ConfigureResultPage");
                    m_reservedWords.Add("ConfigureSettingsClass");
                    m_reservedWords.Add("CustomMessageBox");
                    m_reservedWords.Add("DataSetDialog");
                    m_reservedWords.Add("DataTableDialog");
                    m_reservedWords.Add("DataTableDialog");
                    m_reservedWords.Add("DBWUtilities");
                    m_reservedWords.Add("DragAdorner");
                    m_reservedWords.Add("DriverLogMessage");
                    m_reservedWords.Add("EngineCproj");
                    m_reservedWords.Add("Enums");
                    m_reservedWords.Add("GenericField");
                    m_reservedWords.Add("GenericOutput");
                    m_reservedWords.Add("GridLengthAnimation");
                    m_reservedWords.Add("ICodeOwner");
                    m_reservedWords.Add("IGenericField");
                    m_reservedWords.Add("IHierarchicalObject");
                    m_reservedWords.Add("IKBObject");
                    m_reservedWords.Add("IMasterListCell");
                    m_reservedWords.Add("INotifyChildrenChanged");
                    m_reservedWords.Add("InputTree");
                    m_reservedWords.Add("InputTree");
                    m_reservedWords.Add("IOutput");
                    m_reservedWords.Add("ItemDetail");
                    m_reservedWords.Add("ITreeviewInterop");
                    m_reservedWords.Add("KBProperty");
                    m_reservedWords.Add("LanguageTag");
                    m_reservedWords.Add("LogItem");
                    m_reservedWords.Add("MasterListCell");
                    m_reservedWords.Add("MasterListRow");
                    m_reservedWords.Add("MIMETypes");
                    m_reservedWords.Add("MinMaxAttribute");
                    m_reservedWords.Add("NameComparer");
                    m_reservedWords.Add("NameValue");
                    m_reservedWords.Add("NewConfiguratorDialog");
                    m_reservedWords.Add("NewOfficeFileDialog");
                    m_reservedWords.Add("ObservableCollectionIHierchicalObject");
                    m_reservedWords.Add("ObservableCollectionItemEvents");
                    m_reservedWords.Add("OutputAction");
                    m_reservedWords.Add("OutputBOM");
                    m_reservedWords.Add("OutputExcel");
                    m_reservedWords.Add("OutputSW");
                    m_reservedWords.Add("OutputTree");
                    m_reservedWords.Add("OutputTree");
                    m_reservedWords.Add("OutputWord");
                    m_reservedWords.Add("PageNote");
                    m_reservedWords.Add("RedoStackClass");
                    m_reservedWords.Add("ReferencedField");
                    m_reservedWords.Add("ResizingInkCanvas");
                    m_reservedWords.Add("SaveAsExtension");
                    m_reservedWords.Add("Serializer");
                    m_reservedWords.Add("SharedResourceDictionaryManager");
                    m_reservedWords.Add("StartingBOMItem");
                    m_reservedWords.Add("SWFieldSelectWindow");
                    m_reservedWords.Add("SWFieldSelectWindow");
                    m_reservedWords.Add("SWUtilities");
                    m_reservedWords.Add("TextViewerDialog");
                    m_reservedWords.Add("ThreeDViewer");
                    m_reservedWords.Add("UtilityFunctions");
                    m_reservedWords.Add("XButton");
                    m_reservedWords.Add("XComboBoxItem");
                    m_reservedWords.Add("XCompilerMessage");
                    m_reservedWords.Add("XDataGrid");
                    m_reservedWords.Add("XDataSetViewer");
                    m_reservedWords.Add("XErrorViewer");
                    m_reservedWords.Add("XImageFader");
                    m_reservedWords.Add("XListBox");
                    m_reservedWords.Add("XListBoxItem");
                    m_reservedWords.Add("XPathBar");
                    m_reservedWords.Add("XPathBarItem");
                    m_reservedWords.Add("XPreviewPage");
                    m_reservedWords.Add("XPreviewTreeItem");
                    m_reservedWords.Add("XRuleBuilder");
                    m_reservedWords.Add("XRuleBuilderDialog");
                    m_reservedWords.Add("XTabControl");
                    m_reservedWords.Add("XTabItem");
                    m_reservedWords.Add("XToggleButton");
                    m_reservedWords.Add("XTrackBall");
                    m_reservedWords.Add("XTreeView");
                    m_reservedWords.Add("XTreeViewControl");
                    m_reservedWords.Add("XTreeViewItem");
                    m_reservedWords.Add("XViewer");
                    m_reservedWords.Add("Converters");
                    m_reservedWords.Add("DataGridStyles");
                    m_reservedWords.Add("KBCheckBoxStyles");
                    m_reservedWords.Add("KBComboBoxStyles");
                    m_reservedWords.Add("KBLabelShellStyles");
                    m_reservedWords.Add("KBTextBoxStyles");
                    m_reservedWords.Add("SharedResourceDictionary");
                    // Not every entry is a plain identifier: this one contains a space. Later
                    // entries contain dots or file extensions, so a caller that checks only
                    // identifier-shaped names would never match them.
                    m_reservedWords.Add("Simple Styles");
                    m_reservedWords.Add("XButtonStyles");
                    m_reservedWords.Add("XButtonStylesOld");
                    m_reservedWords.Add("XClearToolbarButtonStyles");
                    m_reservedWords.Add("XContextMenuStyles");
                    m_reservedWords.Add("XDataGridEditorStyles");
                    m_reservedWords.Add("XDataGridStyles");
                    m_reservedWords.Add("XFieldControlStyles");
                    m_reservedWords.Add("XListBoxStyles");
                    m_reservedWords.Add("XMenuStyles");
                    m_reservedWords.Add("XScrollBarStyles");
                    m_reservedWords.Add("XTabControlStyles");
                    m_reservedWords.Add("XTextBoxControlStyles");
                    m_reservedWords.Add("BOMColumnNameIsUniqueValidationRule");
                    m_reservedWords.Add("MasterListIDIsUniqueValidationRule");
                    m_reservedWords.Add("XActionProperties");
                    m_reservedWords.Add("XBOMProperties");
                    m_reservedWords.Add("XConfiguratorProperties");
                    m_reservedWords.Add("XDataSourceProperties");
                    m_reservedWords.Add("XFieldProperties");
                    m_reservedWords.Add("XGroupProperties");
                    m_reservedWords.Add("XOutputProperties");
                    m_reservedWords.Add("XOutputSWProperties");
                    m_reservedWords.Add("XPageProperties");
                    m_reservedWords.Add("XProperties");
                    // The entries from here on are the base names of standard project files, plus
                    // files listed with their extension. They block names that would collide with
                    // those files.
                    m_reservedWords.Add("AssemblyInfo");
                    m_reservedWords.Add("Resources.Designer");
                    m_reservedWords.Add("Resources.resx");
                    m_reservedWords.Add("Settings.Designer");
                    m_reservedWords.Add("Settings.settings");
                    m_reservedWords.Add("CADAxisField");
                    m_reservedWords.Add("CADCustomPropertyField");
                    m_reservedWords.Add("CADDimensionField");
                    m_reservedWords.Add("CADDynamicComponentField");
                    m_reservedWords.Add("CADFeatureField");
                    m_reservedWords.Add("CADLibFeatureField");
                    m_reservedWords.Add("CADPartOrAssemblyField");
                    m_reservedWords.Add("CADPlaneField");
                    m_reservedWords.Add("ExcelCellField");
                    m_reservedWords.Add("ExcelImageField");
                    m_reservedWords.Add("ExcelSheetField");
                    m_reservedWords.Add("ExcelTableField");
                    m_reservedWords.Add("GenericOutputField");
                    m_reservedWords.Add("ICADDynamicComponentField");
                    m_reservedWords.Add("IGenericOutputField");
                    m_reservedWords.Add("WordContentField");
                    m_reservedWords.Add("WordContentImageField");
                    m_reservedWords.Add("WordImageField");
                    m_reservedWords.Add("WordLineField");
                    m_reservedWords.Add("WordTableField");
                    // The next entries continue the names of the program's own types and controls.
                    // The list ends with the converter and attribute class names.
                    m_reservedWords.Add("Excel2007");
                    m_reservedWords.Add("Word2007");
                    m_reservedWords.Add("EngineC");
                    m_reservedWords.Add("KBTextBoxButton");
                    m_reservedWords.Add("BooleanField");
                    m_reservedWords.Add("ColorField");
                    m_reservedWords.Add("DoubleField");
                    m_reservedWords.Add("GenericInputField");
                    m_reservedWords.Add("IGenericInputField");
                    m_reservedWords.Add("IntegerField");
                    m_reservedWords.Add("ObjectField");
                    m_reservedWords.Add("TextField");
                    m_reservedWords.Add("WizardResult");
                    m_reservedWords.Add("IGenericFieldControl");
                    m_reservedWords.Add("IPageControl");
                    m_reservedWords.Add("XCADDrawingBox");
                    m_reservedWords.Add("XCardBox");
                    m_reservedWords.Add("XCheckBox");
                    m_reservedWords.Add("XColorPicker");
                    m_reservedWords.Add("XComboBox");
                    m_reservedWords.Add("XCustomPage");
                    m_reservedWords.Add("XDBComboBox");
                    m_reservedWords.Add("XFieldButton");
                    m_reservedWords.Add("XGroup");
                    m_reservedWords.Add("XImage");
                    m_reservedWords.Add("XLocalizeStringBox");
                    m_reservedWords.Add("XMultilineTextBox");
                    m_reservedWords.Add("XOutputFieldBox");
                    m_reservedWords.Add("XPage");
                    m_reservedWords.Add("XReferencedFieldsBox");
                    m_reservedWords.Add("XSaveAsExtensions");
                    m_reservedWords.Add("XTextBox");
                    m_reservedWords.Add("XTextBoxButton");
                    m_reservedWords.Add("XValueListBox");
                    m_reservedWords.Add("XWizardResult");
                    // This entry is a file name that includes its extension. It matches only if
                    // the caller compares the full name, extension included.
                    m_reservedWords.Add("ABOUT_32x32.png");
                    m_reservedWords.Add("ActiproManager");
                    m_reservedWords.Add("FileWatcherManager");
                    m_reservedWords.Add("WindowSettings");
                    m_reservedWords.Add("BOMDataTypeToStringConverter");
                    m_reservedWords.Add("BooleanOppositeConverter");
                    m_reservedWords.Add("ColorToBrushConverter");
                    m_reservedWords.Add("DoubleToCornerRadiusConverter");
                    m_reservedWords.Add("DoubleToGridLengthStarConverter");
                    m_reservedWords.Add("DoubleToThicknessConverter");
                    m_reservedWords.Add("DummyConverter");
                    m_reservedWords.Add("FieldControlNameToControlConverter");
                    m_reservedWords.Add("FieldHeightConverter");
                    m_reservedWords.Add("FieldPositionConverter");
                    m_reservedWords.Add("FieldTypeToStringConverter");
                    m_reservedWords.Add("FieldWidthConverter");
                    m_reservedWords.Add("IsCustomPageToLayoutColumnWidthConverter");
                    m_reservedWords.Add("ObjectExistsToBooleanConverter");
                    m_reservedWords.Add("ObjectExistsToVisibilityConverter");
                    m_reservedWords.Add("PageControlNameToControlConverter");
                    m_reservedWords.Add("SetEmptyStringToNothingConverter");
                    m_reservedWords.Add("SQLModeStringToBooleanConverter");
                    m_reservedWords.Add("StringIsNotNullOrEmptyConverter");
                    m_reservedWords.Add("StringToBrushConverter");
                    m_reservedWords.Add("StringToEnumConverter");
                    m_reservedWords.Add("ThreeTimesControlHeightConverter");
                    m_reservedWords.Add("ValueListToObjectConverter");
                    m_reservedWords.Add("XBooleanToVisibilityConverter");
                    m_reservedWords.Add("XNotBooleanToVisibilityConverter");
                    m_reservedWords.Add("XPathBarItemTypeToBackgroundConverter");
                    m_reservedWords.Add("XTextboxCornerRadiusToThickness");
                    m_reservedWords.Add("XTreeViewItemToMarginConverter");
                    // The attribute classes are listed under their full names, ending in
                    // Attribute. The short form a C# or Visual Basic attribute usage allows is not
                    // listed separately.
                    m_reservedWords.Add("IncludeInFileAttribute");
                    m_reservedWords.Add("IncludeWhenNotUserDefinedAttribute");
                    m_reservedWords.Add("IRuleAttribute");
                    m_reservedWords.Add("KBObjectAttribute");
                    m_reservedWords.Add("KBSpecialTreatmentAttribute");
                    m_reservedWords.Add("RuleEventAttribute");
                    m_reservedWords.Add("RuleFunctionAttribute");
                    // The last entry is read from the project's string resources once, when the
                    // list is first built. Its value is not re-read on later accesses, even if the
                    // resources would return something different afterwards.
                    m_reservedWords.Add(Properties.Resources.None);
                }

                // Returns the same list instance to every caller rather than a copy. An Add or
                // Remove by one caller changes the reserved words that every other caller sees.
                return m_reservedWords;
            }
        }

        #endregion

    }
}
