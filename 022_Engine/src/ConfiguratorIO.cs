/*
 * Loads, compiles, instantiates and saves configurator (.kbc) and configuration (.kbcfg) files.
 * Each file is an Open Packaging Conventions package whose parts hold generated source, an
 * XML-serialized ConfiguratorInfo, and either a prebuilt DLL (configurators) or an undo-queue
 * recording (configurations). Opening reads the info part, then either loads the embedded DLL or
 * compiles the source through Compiler, and finally reflects over the assembly for a
 * ConfiguratorProject subclass and constructs it. While that constructor runs, assembly resolution
 * goes through the instance field of referenced-assembly paths, which is filled just before the
 * AppDomain handlers are attached. Saving runs the other way: ConfiguratorCodeGenerator produces
 * the source, the parts are rewritten, and a valid configurator is also compiled in a throwaway
 * AppDomain so its DLL can be embedded. The load and save methods report failures through
 * KBMessage and return null or false.
 */
using System;
using System.IO;
using System.IO.Packaging;
using System.Collections.Generic;
using System.Windows;
using System.Linq;
using System.Text;
using System.Diagnostics;
using Microsoft.Win32;
using Microsoft.VisualBasic;
using System.Reflection;

namespace Engine
{
    /// <summary>
    /// The load methods are instance members because the AssemblyResolve handler reads the
    /// per-instance path list; saving and package-reading helpers are static and need no instance.
    /// </summary>
    public class ConfiguratorIO
    {
        /// <summary>
        /// Full paths of the configurator's referenced assemblies, rebuilt from the info part on
        /// each GetConfiguratorInstanceFromAssembly call; CurrentDomain_AssemblyResolve compares
        /// requested assembly names against the file names in this list.
        /// </summary>
        List<string> m_pathifiedReferencedAssemblyPaths = new List<string>();

        /// <summary>
        /// Shows a modal open dialog owned by owner, filtered to .kbc files. Returns the chosen
        /// path, or null on cancel, because ShowDialog returns a nullable bool and only true passes
        /// the check.
        /// </summary>
        public static string GetConfiguratorFilenameFromOFD(Window owner)
        {
            var ofd = new OpenFileDialog();
            ofd.Filter = "ELTALIA Configurator file (*.kbc)|*.kbc";
            if (ofd.ShowDialog(owner) == true)
            {
                return ofd.FileName;
            }
            return null;
        }

        /// <summary>
        /// Same as GetConfiguratorFilenameFromOFD, but filtered to .kbcfg configuration files.
        /// </summary>
        public static string GetConfigurationFilenameFromOFD(Window owner)
        {
            var ofd = new OpenFileDialog();
            ofd.Filter = "ELTALIA Configuration file (*.kbcfg)|*.kbcfg";
            if (ofd.ShowDialog(owner) == true)
            {
                return ofd.FileName;
            }
            return null;
        }

        #region open configurator / configuration

        /// <summary>
        /// Produces a live ConfiguratorProject from a package, either by loading its embedded DLL
        /// or by compiling its source, then builds the instance through
        /// GetConfiguratorInstanceFromAssembly. In full trust the embedded DLL is the only route,
        /// so a package saved by a different version is refused. In partial trust the DLL is reused
        /// only in one narrow case and everything else is compiled. An empty configName is later
        /// derived from the type name. Returns null after showing a message on any refusal or
        /// failure.
        /// </summary>
        public ConfiguratorProject GetConfiguratorFromPath(ConfiguratorProject parentConfigurator, string configFilePath, 
            FileExtensions.KBAppEnum owningApp, string configName, bool withDebug, bool openForStudio)
        {
            Assembly configAssy = null;
            //if trust is full, then get the dll from the package and go
            bool isELTALIAVersionsSame = IsSameELTALIAVersion(configFilePath);
            if (!TrustDetection._me.IsPartialTrust)
            {
                //if we're in full trust, and the versions aren't the same, we need to not allow it
                if (!isELTALIAVersionsSame)
                {
                    KBMessage.Show(Properties.Resources.WebConfigMustBeMadeWithSameELTALIAVersion);
                    return null;
                }

                // The file stream can be closed as soon as the DLL is read, because
                // GetAssemblyFromPackageStream loads the assembly from a byte array, not from the
                // file.
                using (Stream fs = UtilityFunctions.GetFileStream(configFilePath))
                {
                    configAssy = GetAssemblyFromPackageStream(fs);
                }
            }
            else
            {
                //either we're in partial trust mode, or the kbcfg was created in a previous version
                if (isELTALIAVersionsSame && owningApp != FileExtensions.KBAppEnum.Create ? !openForStudio : false)
                {
                    using (Stream fs = UtilityFunctions.GetFileStream(configFilePath))
                    {
                        configAssy = GetAssemblyFromPackageStream(fs);
                    }
                }
                else
                {
                    //we're in partial trust, and either this is a kbcfg from a future version, or we're opening to run in the wild.
                    //need to check if it was made by future version of ELTALIA, in that case, it won't compile
                    if (IsFutureELTALIAVersion(configFilePath))
                    {
                        // Only reached on the compile path; in full trust a newer package has
                        // already been rejected by the same-version test above.
                        KBMessage.Show(Properties.Resources.MadeByFutureELTALIAVersion);
                        return null;
                    }
                    // Older-version packages also end up here, and their stored source is compiled
                    // by the current Compiler.
                    configAssy = MakeConfiguratorAssembly(configFilePath, withDebug, openForStudio);
                }
            }

            //if the assembly is null, the compile failed, so there's nothing to create...so return
            if (configAssy == null) return null;

            //create an instance of the configuratorproject class, and then return it...it will have the subclassed Configurator project class inside...
            return GetConfiguratorInstanceFromAssembly(configAssy, parentConfigurator, configFilePath, owningApp, configName);
        }

        /// <summary>
        /// Opens a .kbcfg configuration. Unlike GetConfiguratorFromPath, it always compiles the
        /// package source and never loads a DLL, since configuration packages carry none. It passes
        /// no parent and an empty name, so the instance name comes from the type name, and compiles
        /// without debug or studio flags. Packages from a newer version are refused first.
        /// </summary>
        public ConfiguratorProject GetConfigurationFromPath(string configFilePath, FileExtensions.KBAppEnum owningApp)
        {
            Assembly configAssy = null;
            bool isELTALIAVersionsSame = IsSameELTALIAVersion(configFilePath);
            //need to check if it was made by future version of ELTALIA, in that case, it won't compile
            if (IsFutureELTALIAVersion(configFilePath))
            {
                KBMessage.Show(Properties.Resources.MadeByFutureELTALIAVersion);
                return null;
            }
            configAssy = MakeConfiguratorAssembly(configFilePath, false, false);

            //if the assembly is null, the compile failed, so there's nothing to create...so return
            if (configAssy == null) return null;

            //create an instance of the configuratorproject class, and then return the Configurator project class inside...
            return GetConfiguratorInstanceFromAssembly(configAssy, null, configFilePath, owningApp, "");
        }

        /// <summary>
        /// Reads the source part chosen by the file's extension, compiles it with a Compiler
        /// created in the current AppDomain, and returns its CompiledAssembly. The package info and
        /// the package's directory are passed to Compile with the source. Returns null after
        /// showing a message when compilation fails or anything throws.
        /// </summary>
        public Assembly MakeConfiguratorAssembly(string configFilePath, bool withDebug, bool openForStudio)
        {
            try
            {
                string codeString = GetConfiguratorCodeStringFromFile(configFilePath);
                var configInfo = new ConfiguratorInfo();
                // GetConfiguratorInfoFromFile already catches its own errors and returns a blank
                // ConfiguratorInfo, so compilation goes ahead with default info either way; this
                // catch is a second guard.
                try
                {
                    configInfo = GetConfiguratorInfoFromFile(configFilePath);
                }
                catch
                {
                    // Debug.Assert only fires in Debug builds; in Release the failure is silent
                    // and the blank info is used.
                    Debug.Assert(false, "Problem opening Configurator Info in the package.  this should fix itself after saving the configurator");
                }
                var compiler = new Compiler();
                var compileResult = compiler.Compile(codeString, false, withDebug, openForStudio, false, "", configInfo, Path.GetDirectoryName(configFilePath));
                // In the Create app the user may open the code viewer on the failed source. Every
                // branch still returns null, so viewing the code never lets a failed compile
                // continue. Other apps just get a plain compile-error message.
                if (!compileResult)
                {
                    if (UtilityFunctions.GetActiveApplicationType() == UtilityFunctions.KBApplicationEnum.Create)
                    {
                        string result = KBMessage.Show(Properties.Resources.ConfiguratorFileCompileErrorShowCode, Properties.Resources.AppName,
                            CustomMessageBox.CustomMessageBoxIconEnum.Error, new[] { "Show Code", "Cancel" });
                        // The comparison is against the button caption passed just above; if one
                        // caption is changed without the other, the Show Code branch can no longer
                        // be reached.
                        if (result == "Show Code")
                        {
                            try
                            {
                                var cvd = new CodeViewerDialog(codeString, configFilePath, configInfo);
                                cvd.ShowDialog();
                                return null;
                            }
                            catch (Exception)
                            {
                                Debug.Assert(false);
                                //ignore it
                                return null;
                            }
                        }
                        else
                        {
                            return null;
                        }
                    }
                    KBMessage.Show(Properties.Resources.ConfiguratorFileCompileError);
                    return null;
                }
                return compiler.CompiledAssembly;
            }
            catch (Exception ex)
            {
                // Any exception from reading the package or compiling lands here and is reported
                // with the file-not-found message, whatever its real cause; the exception is
                // passed along for detail.
                KBMessage.ShowError(Properties.Resources.ConfiguratorFileNotFound, ex);
                return null;
            }
        }

        /// <summary>
        /// Reflects over a loaded configurator assembly for the first type whose direct base class
        /// is named ConfiguratorProject. It constructs that type with (parent, path, owning app,
        /// name) and copies version, build, GUID and referenced paths from the package's info part
        /// onto it. The four AppDomain handlers stay attached while types load and the constructor
        /// runs, and the finally block detaches them on every exit path, including the early
        /// returns.
        /// </summary>
        public ConfiguratorProject GetConfiguratorInstanceFromAssembly(Assembly configAssy, ConfiguratorProject parentConfigurator, string configFilePath,
            FileExtensions.KBAppEnum owningApp, string configName)
        {
            try
            {
                ConfiguratorProject config;
                var configInfo = new ConfiguratorInfo();
                try
                {
                    configInfo = GetConfiguratorInfoFromFile(configFilePath);
                    // The resolver list is rebuilt from scratch. Each referenced entry's Value is
                    // passed through PathifyString with the package's directory before the
                    // resolver compares file names against it.
                    m_pathifiedReferencedAssemblyPaths = new List<string>();
                    foreach (var file in configInfo.ReferencedAssemblyPaths)
                        m_pathifiedReferencedAssemblyPaths.Add(UtilityFunctions.PathifyString(file.Value, Path.GetDirectoryName(configFilePath)));
                }
                catch
                {
                    Debug.Assert(false, "problem opening configurator info from the package.  this should fix itself after saving the configurator");
                }
                // The handlers must be attached before GetTypes, because loading the types can
                // trigger resolution of referenced assemblies.
                AppDomain.CurrentDomain.TypeResolve += CurrentDomain_TypeResolve;
                AppDomain.CurrentDomain.UnhandledException += CurrentDomain_UnhandledException;
                AppDomain.CurrentDomain.AssemblyResolve += CurrentDomain_AssemblyResolve;
                AppDomain.CurrentDomain.ReflectionOnlyAssemblyResolve += CurrentDomain_ReflectionOnlyAssemblyResolve;
                Type[] types = null;
                try
                {
                    //iterate through the types of the configurator looking for the Configurator Project
                    types = configAssy.GetTypes();
                }
                catch (ReflectionTypeLoadException ex)
                {
                    // If any type fails to load, GetTypes throws and nothing is created, even when
                    // the ConfiguratorProject subclass itself could have loaded.
                    KBMessage.ShowError(ex.Message, ex);
                    return null;
                }

                for (int i = 0; i <= types.Length - 1; i++)
                {
                    //if this type's base type is Configurator Project, then we're only going to create an instance of it...
                    if (types[i].BaseType.Name == "ConfiguratorProject")
                    {
                        try
                        {
                            object[] args = new object[4];
                            args[0] = parentConfigurator;
                            args[1] = configFilePath;
                            args[2] = owningApp;

                            if (string.IsNullOrEmpty(configName))
                            {
                                // Removes every occurrence of "Class" from the type name,
                                // case-insensitively (start 1, count -1, CompareMethod.Text). For
                                // example, MyDeskClass yields MyDesk, and ClassicDesk yields
                                // icDesk.
                                args[3] = Strings.Replace(types[i].Name, "Class", "", 1, -1, CompareMethod.Text);
                            }
                            else
                            {
                                args[3] = configName;
                            }
                            //create an assembly instance of the configurator
                            config = (ConfiguratorProject)configAssy.CreateInstance(types[i].FullName, true, BindingFlags.CreateInstance, null, args, null, null);
                            // These values come from the package's info part, not from the
                            // compiled class; with the blank fallback info they are defaults.
                            config.MajorVersion = configInfo.MajorVersion;
                            config.MinorVersion = configInfo.MinorVersion;
                            config.BuildNumber = configInfo.BuildNumber;
                            config.GUID = configInfo.GUID;
                            config.ReferencedAssemblyPaths = configInfo.ReferencedAssemblyPaths;
                            return config;
                        }
                        catch (Exception ex)
                        {
                            // In the Create app the message adds the innermost exception text and
                            // offers the code viewer, which re-reads the source from the package
                            // file; either way null is returned.
                            if (UtilityFunctions.GetActiveApplicationType() == UtilityFunctions.KBApplicationEnum.Create)
                            {
                                string result = KBMessage.Show(Properties.Resources.ErrorCreatingConfiguratorInstance + Environment.NewLine +
                                    UtilityFunctions.GetInnerExMessage(ex), Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Error, new[] { "Show Code", "Cancel" });
                                if (result == "Show Code")
                                {
                                    try
                                    {
                                        var cvd = new CodeViewerDialog(GetConfiguratorCodeStringFromFile(configFilePath), configFilePath, configInfo);
                                        cvd.ShowDialog();
                                    }
                                    catch (Exception)
                                    {
                                        Debug.Assert(false);
                                        //ignore it
                                    }
                                }
                                return null;
                            }
                            KBMessage.Show(Properties.Resources.ConfigProjectCreateInstanceError);
                            return null;
                        }
                    }
                }
                // Reached when no type in the assembly derives directly from ConfiguratorProject.
                KBMessage.Show(Properties.Resources.ConfigProjectCreateInstanceError);
                return null;
            }
            catch (Exception ex)
            {
                KBMessage.ShowError(ex.Message, ex);
                return null;
            }
            finally
            {
                // Each -= removes the single subscription added above on this call, so the
                // resolver stops answering requests once this load returns.
                AppDomain.CurrentDomain.TypeResolve -= CurrentDomain_TypeResolve;
                AppDomain.CurrentDomain.UnhandledException -= CurrentDomain_UnhandledException;
                AppDomain.CurrentDomain.AssemblyResolve -= CurrentDomain_AssemblyResolve;
                AppDomain.CurrentDomain.ReflectionOnlyAssemblyResolve -= CurrentDomain_ReflectionOnlyAssemblyResolve;
            }
        }

        #region Error Handling

        /// <summary>
        /// Returning null declines the request, so the runtime's normal failure for reflection-only
        /// loads applies.
        /// </summary>
        Assembly CurrentDomain_ReflectionOnlyAssemblyResolve(object sender, ResolveEventArgs args)
        {
            return null;
        }

        Assembly CurrentDomain_AssemblyResolve(object sender, ResolveEventArgs args)
        {
            AssemblyName assyName = new AssemblyName(args.Name);
            if (m_pathifiedReferencedAssemblyPaths != null)
            {
                foreach (var aPath in m_pathifiedReferencedAssemblyPaths)
                {
                    var fname = Path.GetFileNameWithoutExtension(aPath);
                    if (fname.ToLower() == assyName.Name.ToLower())
                    {
                        if (File.Exists(aPath))
                        {
                            return Assembly.LoadFrom(aPath);
                        }
                    }
                }
            }
            return null;
        }

        /// <summary>
        /// Attached only while GetConfiguratorInstanceFromAssembly runs, and does nothing with the
        /// event.
        /// </summary>
        void CurrentDomain_UnhandledException(object sender, UnhandledExceptionEventArgs e)
        {
        }

        /// <summary>
        /// Returning null declines the request, so an unresolved type fails in the usual way.
        /// </summary>
        Assembly CurrentDomain_TypeResolve(object sender, ResolveEventArgs args)
        {
            return null;
        }

        #endregion

        #endregion

        #region Save Configurator

        /// <summary>
        /// Saves to the configurator's current path when a file exists there, and otherwise falls
        /// back to the Save As dialog. A null config returns false without showing anything.
        /// </summary>
        public static bool SaveConfigurator(ConfiguratorProject config)
        {
            if (config == null) return false;
            try
            {
                if (File.Exists(config.ConfiguratorPath))
                {
                    return WriteConfiguratorPackage(config, config.ConfiguratorPath);
                }
                else
                {
                    return SaveAsConfigurator(config);
                }
            }
            catch (Exception ex)
            {
                KBMessage.ShowError(Properties.Resources.ErrorSavingConfigurator, ex);
                return false;
            }
        }

        /// <summary>
        /// Offers .kbc and .dll as targets. Choosing .kbc points ConfiguratorPath at the new file
        /// before writing, so later SaveConfigurator calls go there. Choosing .dll only builds the
        /// assembly and leaves ConfiguratorPath unchanged. Cancelling, or a name with any other
        /// extension, returns false.
        /// </summary>
        public static bool SaveAsConfigurator(ConfiguratorProject config)
        {
            if (config == null) return false;
            try
            {
                var ofd = new SaveFileDialog();
                ofd.AddExtension = true;
                ofd.Filter = "ELTALIA Configurator file (*.kbc)|*.kbc|Assembly file (*.dll)|*.dll";
                ofd.InitialDirectory = config.ConfiguratorDirectory;
                ofd.FileName = Path.GetFileNameWithoutExtension(config.ConfiguratorPath);
                ofd.DefaultExt = "dll";
                if (ofd.ShowDialog() == true)
                {
                    // The extension is lower-cased before the check, so MyDesk.KBC counts as kbc.
                    if (Path.GetExtension(ofd.FileName).ToLower().EndsWith("kbc".ToLower()))
                    {
                        config.ConfiguratorPath = ofd.FileName;
                        return WriteConfiguratorPackage(config, ofd.FileName);
                    }
                    if (Path.GetExtension(ofd.FileName).ToLower().EndsWith("dll".ToLower()))
                    {
                        return SaveConfiguratorAsAssembly(config, ofd.FileName);
                    }
                }
                return false;
            }
            catch (Exception ex)
            {
                KBMessage.ShowError(Properties.Resources.ErrorSavingConfigurator, ex);
                return false;
            }
        }

        /// <summary>
        /// Generates the configurator source, checks it with IsValidSynch, builds the
        /// ConfiguratorInfo for the info part, and passes both to
        /// WriteConfiguratorPackageFromCodeString along with the configurator's directory.
        /// </summary>
        public static bool WriteConfiguratorPackage(ConfiguratorProject config, string filename)
        {
            try
            {
                Debug.Assert(config != null);
                Debug.Assert(!string.IsNullOrEmpty(filename));
                if (config == null || string.IsNullOrEmpty(filename)) return false;

                var generator = new ConfiguratorCodeGenerator(config, IncludeInFileAttribute.FileTypeEnum.kbc);
                var codeString = generator.GetCodeString();
                // This flag decides later whether a compiled DLL is embedded in the package.
                bool isValid = config.IsValidSynch(codeString);
                // With auto-increment on, BuildNumber uses post-increment: the info records the
                // current number and the project moves past it. With BuildNumber 7, the file gets
                // 7 and the project holds 8. The increment happens even if the write later fails.
                var info = new ConfiguratorInfo
                {
                    MajorVersion = config.MajorVersion,
                    MinorVersion = config.MinorVersion,
                    BuildNumber = config.AutoIncrementBuildNumber ? config.BuildNumber++ : config.BuildNumber,
                    GUID = config.GUID,
                    FilePath = filename,
                    IsValid = isValid
                };
                foreach (var assyPath in config.ReferencedAssemblyPaths)
                    info.ReferencedAssemblyPaths.Add(assyPath);
                return WriteConfiguratorPackageFromCodeString(codeString, info, filename, config.ConfiguratorDirectory);
            }
            catch (System.Exception ex)
            {
                KBMessage.ShowError(ex.Message, ex);
                return false;
            }
        }

        /// <summary>
        /// Writes the source part, the info part and, when info.IsValid, a DLL part into the
        /// package at filename. Because the file is opened with OpenOrCreate, parts not touched
        /// here survive from an earlier save. Each part written is deleted and recreated so its
        /// content is exactly the new data. Returns false on empty source or filename, or after
        /// reporting any exception.
        /// </summary>
        public static bool WriteConfiguratorPackageFromCodeString(string codeString, ConfiguratorInfo info, string filename, string configDirectory)
        {
            try
            {
                Debug.Assert(!string.IsNullOrEmpty(filename));
                Debug.Assert(!string.IsNullOrEmpty(codeString));
                if (string.IsNullOrEmpty(codeString) || string.IsNullOrEmpty(filename)) return false;

                using (Package package = Package.Open(filename, FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.None))
                {
                    //add the text content
                    string sPath = Properties.Resources.PackagePathConfigurator;
                    string sMimeType = UtilityFunctions.GetMIMETypeFromPath(sPath);
                    Uri uriPackageFile = PackUriHelper.CreatePartUri(new Uri(sPath, UriKind.Relative));
                    Debug.Assert(!string.IsNullOrEmpty(sMimeType));
                    //delete the part as it exists...
                    if (package.PartExists(uriPackageFile)) package.DeletePart(uriPackageFile);
                    //re-create the part
                    PackagePart newPart = package.CreatePart(uriPackageFile, sMimeType, CompressionOption.Normal);
                    using (Stream stream = UtilityFunctions.ConvertStringToStream(codeString))
                    {
                        UtilityFunctions.CopyStream(stream, newPart.GetStream());
                    }

                    //add the configurator info
                    sPath = Properties.Resources.PackagePathInfo;
                    sMimeType = UtilityFunctions.GetMIMETypeFromPath(sPath);
                    uriPackageFile = PackUriHelper.CreatePartUri(new Uri(sPath, UriKind.Relative));
                    Debug.Assert(!string.IsNullOrEmpty(sMimeType));
                    //delete the part as it exists...
                    if (package.PartExists(uriPackageFile)) package.DeletePart(uriPackageFile);
                    //re-create the part
                    newPart = package.CreatePart(uriPackageFile, sMimeType, CompressionOption.Normal);
                    using (Stream stream = UtilityFunctions.ConvertStringToStream(Serializer<ConfiguratorInfo>.SerializeXMLToString(ref info)))
                    {
                        UtilityFunctions.CopyStream(stream, newPart.GetStream());
                    }

                    //add the referenced assemblies xml
                    uriPackageFile = PackUriHelper.CreatePartUri(new Uri(Properties.Resources.PackagePathReferencedAssemblies, UriKind.Relative));
                    //delete the part as it exists...
                    if (package.PartExists(uriPackageFile)) package.DeletePart(uriPackageFile);
                    //nothing to save anymore since this is stored in the configurator info part

                    if (info.IsValid)
                    {
                        //add the current validated config's dll
                        string assyPath = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".dll");
                        // The DLL is built by SaveConfiguratorAsAssembly into a randomly named
                        // temp file and then copied in. If that build fails, or IsValid is false,
                        // any DLL part already in the package is left as it was.
                        if (SaveConfiguratorAsAssembly(codeString, assyPath, info, configDirectory))
                        {
                            sPath = Properties.Resources.PackagePathConfiguratorDLL;
                            sMimeType = UtilityFunctions.GetMIMETypeFromPath(sPath);
                            uriPackageFile = PackUriHelper.CreatePartUri(new Uri(sPath, UriKind.Relative));
                            Debug.Assert(!string.IsNullOrEmpty(sMimeType));
                            //delete the part as it exists...
                            if (package.PartExists(uriPackageFile)) package.DeletePart(uriPackageFile);
                            //re-create the part
                            newPart = package.CreatePart(uriPackageFile, sMimeType, CompressionOption.Normal);
                            // The temp file is open only for the copy and is closed before the
                            // package is disposed at the end of the outer using.
                            using (Stream stream = File.Open(assyPath, FileMode.Open))
                            {
                                UtilityFunctions.CopyStream(stream, newPart.GetStream());
                            }
                        }
                    }//end if isValid
                }//end using the file
                return true;
            }
            catch (System.Exception ex)
            {
                KBMessage.ShowError(ex.Message, ex);
                return false;
            }
        }

        #endregion

        #region Save code file

        /// <summary>
        /// Writes the kbcfg-flavoured generated source to a plain file through the generator; this
        /// method adds no error handling of its own.
        /// </summary>
        public static bool SaveConfigurationAsCodeFile(ConfiguratorProject config, string filename)
        {
            var generator = new ConfiguratorCodeGenerator(config, IncludeInFileAttribute.FileTypeEnum.kbcfg);
            return generator.WriteToFile(filename);
        }

        /// <summary>
        /// Same as SaveConfigurationAsCodeFile, but generates the kbc-flavoured source.
        /// </summary>
        public static bool SaveConfiguratorAsCodeFile(ConfiguratorProject config, string filename)
        {
            var generator = new ConfiguratorCodeGenerator(config, IncludeInFileAttribute.FileTypeEnum.kbc);
            return generator.WriteToFile(filename);
        }

        #endregion

        #region save dll file

        /// <summary>
        /// Generates the source and delegates, using config.Info as it stands rather than building
        /// a new info the way WriteConfiguratorPackage does, so the build number is not advanced.
        /// </summary>
        public static bool SaveConfiguratorAsAssembly(ConfiguratorProject config, string filename)
        {
            var generator = new ConfiguratorCodeGenerator(config, IncludeInFileAttribute.FileTypeEnum.kbc);
            return SaveConfiguratorAsAssembly(generator.GetCodeString(), filename, config.Info, config.ConfiguratorDirectory);
        }

        /// <summary>
        /// Compiles the source into an assembly at filename inside a temporary AppDomain that the
        /// finally block unloads, even after an exception. The domain's base directory is the
        /// executing assembly's folder so "Engine" can be found there, and it runs with an
        /// unrestricted permission set. Compile gets true and the target filename where
        /// MakeConfiguratorAssembly passes false and an empty string. Returns true only when
        /// Compile reports success.
        /// </summary>
        public static bool SaveConfiguratorAsAssembly(string codeString, string filename, ConfiguratorInfo configInfo, string configuratorDirectory)
        {
            AppDomain domain = null;
            try
            {
                //load the assy into another app domain so that it isn't a memory leak
                //create an appdomain setup object with the base directory of the current appdomain.
                AppDomainSetup setup = new AppDomainSetup();
                setup.ApplicationBase = UtilityFunctions.GetDirectory(Assembly.GetExecutingAssembly().CodeBase);
                //create a permissionset with unrestricted access for this domain
                var permSet = new System.Security.PermissionSet(System.Security.Permissions.PermissionState.Unrestricted);
                domain = AppDomain.CreateDomain("tempELTALIACompiler", null, setup, permSet);
                //create an instance of the compiler in this new domain
                var compiler = (Compiler)domain.CreateInstanceAndUnwrap("Engine", "Engine.Compiler");
                bool compileResult = compiler.Compile(codeString, false, false, false, true, filename, configInfo, configuratorDirectory);
                if (!compileResult)
                {
                    KBMessage.Show(string.Format(Properties.Resources.ErrorSavingAssemblyFORMAT, filename));
                    return false;
                }
                return compileResult;
            }
            catch (Exception ex)
            {
                KBMessage.ShowError(string.Format(Properties.Resources.ErrorSavingAssemblyFORMAT, filename), ex);
                return false;
            }
            finally
            {
                if (domain != null) AppDomain.Unload(domain);
            }
        }

        #endregion

        #region static methods to help get at the config file

        /// <summary>
        /// Chooses the source part by extension after lower-casing: .kbc gives the configurator
        /// source part, .kbcfg the configuration source part. Testing "kbc" first is sound because
        /// a .kbcfg path ends in "cfg". Any other extension returns an empty string without opening
        /// the file; read errors propagate.
        /// </summary>
        public static string GetConfiguratorCodeStringFromFile(string configFilePath)
        {
            string partContentPath = "";
            if (configFilePath.ToLower().EndsWith("kbc".ToLower())) partContentPath = Properties.Resources.PackagePathConfigurator;
            else if (configFilePath.ToLower().EndsWith("kbcfg".ToLower())) partContentPath = Properties.Resources.PackagePathConfiguration;
            else
            {
                Debug.Assert(false, "unexpected extension");
                return "";
            }
            return GetContentStringFromPackage(configFilePath, partContentPath);
        }

        /// <summary>
        /// Reads and deserializes the info part. Any failure, including a missing part or
        /// unreadable XML, yields a new default ConfiguratorInfo instead of an exception, so
        /// callers cannot tell a blank info from a missing one.
        /// </summary>
        public static ConfiguratorInfo GetConfiguratorInfoFromFile(string configFilePath)
        {
            try
            {
                string content = GetContentStringFromPackage(configFilePath, Properties.Resources.PackagePathInfo);
                var info = new ConfiguratorInfo();
                Serializer<ConfiguratorInfo>.DeSerializeXMLFromString(ref info, content);
                return info;
            }
            catch
            {
                Debug.Assert(false, "error opening configurator info from file...should fix itself after saving configurator");
                return new ConfiguratorInfo();
            }
        }

        /// <summary>
        /// Returns the recording part of a configuration package as text; errors propagate to the
        /// caller.
        /// </summary>
        public static string GetRecordingFromConfigurationFile(string configFilePath)
        {
            return GetContentStringFromPackage(configFilePath, Properties.Resources.PackagePathRecording);
        }

        /// <summary>
        /// Opens the package read-only over the stream from GetFileStream and returns the named
        /// part decoded as UTF-8. CreatePartUri turns the relative resource path into a part URI,
        /// and Package.GetPart throws when no such part exists, so a missing part surfaces as an
        /// exception. The package and the file stream are both disposed on return.
        /// </summary>
        public static string GetContentStringFromPackage(string packageFilePath, string contentPath)
        {
            using (Stream packStream = UtilityFunctions.GetFileStream(packageFilePath))
            {
                using (Package package = Package.Open(packStream, FileMode.Open, FileAccess.Read))
                {
                    Uri uri = PackUriHelper.CreatePartUri(new Uri(contentPath, UriKind.Relative));
                    PackagePart part = package.GetPart(uri);
                    byte[] result = UtilityFunctions.GetStreamAsByteArray(part.GetStream());
                    StreamReader reader = new StreamReader(part.GetStream(), new System.Text.UTF8Encoding());
                    return reader.ReadToEnd();
                }
            }
        }

        /// <summary>
        /// Reads the DLL part fully into a byte array and loads it with Assembly.Load, so the
        /// assembly does not depend on the stream staying open. A package without a DLL part makes
        /// GetPart throw.
        /// </summary>
        public static Assembly GetAssemblyFromPackageStream(Stream packageStream)
        {
            using (Package package = Package.Open(packageStream))
            {
                Uri uri = PackUriHelper.CreatePartUri(new Uri(Properties.Resources.PackagePathConfiguratorDLL, UriKind.Relative));
                PackagePart part = package.GetPart(uri);
                byte[] result = UtilityFunctions.GetStreamAsByteArray(part.GetStream());
                return Assembly.Load(result);
            }
        }

        #endregion

        #region save configuration

        /// <summary>
        /// Saves a configuration. It generates kbcfg source, builds info from the project without
        /// advancing the build number or running a validity check, and serializes the undo queue as
        /// the recording. Unlike WriteConfiguratorPackage, the info's FilePath is the project's
        /// ConfiguratorPath, not the target filename.
        /// </summary>
        public static bool WriteConfigurationPackage(ConfiguratorProject config, string filename)
        {
            try
            {
                Debug.Assert(config != null);
                Debug.Assert(!string.IsNullOrEmpty(filename));
                if (config == null || string.IsNullOrEmpty(filename)) return false;

                var generator = new ConfiguratorCodeGenerator(config, IncludeInFileAttribute.FileTypeEnum.kbcfg);
                var codeString = generator.GetCodeString();

                var info = new ConfiguratorInfo
                {
                    MajorVersion = config.MajorVersion, MinorVersion = config.MinorVersion, BuildNumber = config.BuildNumber, GUID = config.GUID,
                    FilePath = config.ConfiguratorPath
                };
                foreach (var assyPath in config.ReferencedAssemblyPaths)
                    info.ReferencedAssemblyPaths.Add(assyPath);

                var recordingString = config.UndoQ.GetSerializedXMLString();
                return WriteConfigurationPackageFromCodeString(codeString, recordingString, filename, info);
            }
            catch (System.Exception ex)
            {
                KBMessage.ShowError(ex.Message, ex);
                return false;
            }
        }

        /// <summary>
        /// Any existing file is deleted first, so the new package holds only the three parts
        /// written here: source, recording and info. No DLL part is written for a configuration,
        /// which is why GetConfigurationFromPath always compiles.
        /// </summary>
        public static bool WriteConfigurationPackageFromCodeString(string codeString, string recordingString, string filename, ConfiguratorInfo info)
        {
            try
            {
                Debug.Assert(!string.IsNullOrEmpty(filename));
                Debug.Assert(!string.IsNullOrEmpty(codeString));
                if (string.IsNullOrEmpty(codeString) || string.IsNullOrEmpty(filename)) return false;
                if (File.Exists(filename)) File.Delete(filename);
                using (Package package = Package.Open(filename, FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.None))
                {
                    //add the text content
                    string sPath = Properties.Resources.PackagePathConfiguration;
                    string sMimeType = UtilityFunctions.GetMIMETypeFromPath(sPath);
                    Uri uriPackageFile = PackUriHelper.CreatePartUri(new Uri(sPath, UriKind.Relative));
                    Debug.Assert(!string.IsNullOrEmpty(sMimeType));
                    //delete the part as it exists...
                    if (package.PartExists(uriPackageFile)) package.DeletePart(uriPackageFile);
                    //re-create the part
                    PackagePart newPart = package.CreatePart(uriPackageFile, sMimeType, CompressionOption.Normal);
                    using (Stream stream = UtilityFunctions.ConvertStringToStream(codeString))
                    {
                        UtilityFunctions.CopyStream(stream, newPart.GetStream());
                    }

                    //save the record
                    sPath = Properties.Resources.PackagePathRecording;
                    sMimeType = UtilityFunctions.GetMIMETypeFromPath(sPath);
                    uriPackageFile = PackUriHelper.CreatePartUri(new Uri(sPath, UriKind.Relative));
                    Debug.Assert(!string.IsNullOrEmpty(sMimeType));
                    //delete the part as it exists...
                    if (package.PartExists(uriPackageFile)) package.DeletePart(uriPackageFile);
                    //re-create the part
                    newPart = package.CreatePart(uriPackageFile, sMimeType, CompressionOption.Normal);
                    using (Stream stream = UtilityFunctions.ConvertStringToStream(recordingString))
                    {
                        UtilityFunctions.CopyStream(stream, newPart.GetStream());
                    }

                    //add the configurator info
                    sPath = Properties.Resources.PackagePathInfo;
                    sMimeType = UtilityFunctions.GetMIMETypeFromPath(sPath);
                    uriPackageFile = PackUriHelper.CreatePartUri(new Uri(sPath, UriKind.Relative));
                    Debug.Assert(!string.IsNullOrEmpty(sMimeType));
                    //delete the part as it exists...
                    if (package.PartExists(uriPackageFile)) package.DeletePart(uriPackageFile);
                    //re-create the part
                    newPart = package.CreatePart(uriPackageFile, sMimeType, CompressionOption.Normal);
                    using (Stream stream = UtilityFunctions.ConvertStringToStream(Serializer<ConfiguratorInfo>.SerializeXMLToString(ref info)))
                    {
                        UtilityFunctions.CopyStream(stream, newPart.GetStream());
                    }
                }//end using package
                return true;
            }
            catch (Exception ex)
            {
                KBMessage.ShowError(ex.Message, ex);
                return false;
            }
        }

        #endregion

        #region help methods

        public static bool IsFutureELTALIAVersion(string configFilePath)
        {
            var config = GetConfiguratorInfoFromFile(configFilePath);
            if (config == null) return false;
            var configVersions = config.ELTALIAVersion.Split('.').Select(s => Convert.ToInt32(s)).ToArray();
            var currentEltaLiaVersion = UtilityFunctions.GetELTALIAVersion().Split('.').Select(s => Convert.ToInt32(s)).ToArray();
            for (int i = 0; i <= 3; i++)
            {
                if (configVersions[i] > currentEltaLiaVersion[i])
                {
                    return true;
                }
                if (configVersions[i] < currentEltaLiaVersion[i])
                {
                    return false;
                }
            }
            //we get here if these were equal...
            return false;
        }

        public static bool IsSameELTALIAVersion(string configFilePath)
        {
            var config = GetConfiguratorInfoFromFile(configFilePath);
            var configVersions = config.ELTALIAVersion.Split('.').Select(s => Convert.ToInt32(s)).ToArray();
            var currentEltaLiaVersion = UtilityFunctions.GetELTALIAVersion().Split('.').Select(s => Convert.ToInt32(s)).ToArray();
            for (int i = 0; i <= 3; i++)
            {
                if (configVersions[i] != currentEltaLiaVersion[i])
                {
                    return false;
                }
            }
            return true;
        }

        #endregion
    }
}
