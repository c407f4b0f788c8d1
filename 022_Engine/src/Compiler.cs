/*
 * Compiles Visual Basic script text, given directly or read from a file, into an assembly with
 * CodeDOM and keeps the outcome on one Compiler instance. Compile first resets the stored assembly
 * and message list, then builds the compiler parameters and reference list. It may pass the text
 * through CommentOutAllRules, and then either stores the compiled assembly or turns every compiler
 * entry into an XCompilerMessage. The message list is one collection kept for the object's
 * lifetime, so callers that hold it see each compile's results. The two lookup methods at the end
 * annotate those same message objects with owner names and owner-relative line numbers.
 */
using System;
using System.CodeDom.Compiler;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows;
using System.Xml;
using Microsoft.VisualBasic;


namespace Engine
{
    /// <summary>
    /// - This type derives from MarshalByRefObject so that the CompiledAssembly property can be used from AppDomains other than the 
    /// one in which this object is created.
    /// </summary>
    public class Compiler : MarshalByRefObject
    {
        /// <summary>
        /// Null until a Compile call succeeds; it is set back to null at the start of every
        /// Compile, so after a failed compile it stays null.
        /// </summary>
        private System.Reflection.Assembly m_compiledAssembly;
        public System.Reflection.Assembly CompiledAssembly
        {
            get
            {
                return this.m_compiledAssembly;
            }
        }

        /// <summary>
        /// Created once and only ever cleared, never replaced, so a reference or binding taken to
        /// CompilerMessages stays valid across compiles. Entries are added only when compilation
        /// reports errors.
        /// </summary>
        private System.Collections.ObjectModel.ObservableCollection<XCompilerMessage> m_compilerMessages = new System.Collections.ObjectModel.ObservableCollection<XCompilerMessage>();
        public System.Collections.ObjectModel.ObservableCollection<XCompilerMessage> CompilerMessages
        {
            get
            {
                return this.m_compilerMessages;
            }
        }

        /// <summary>
        /// Returns true only when the source compiles without errors. argStr is a file path when
        /// isFilePath is true, otherwise the script text itself. openForStudio comments out the
        /// rule blocks and leaves out the configurator's own referenced assemblies, while bDebug
        /// and saveToDisk choose where the assembly goes. Exceptions during compiling are caught,
        /// shown through KBMessage, and return false.
        /// </summary>
        public bool Compile(string argStr, bool isFilePath, bool bDebug, bool openForStudio, bool saveToDisk, string saveFilename, ConfiguratorInfo configInfo, string configuratorDirectory)
        {
            // Runs first so that every false return below leaves neither the previous assembly nor
            // the previous messages visible.
            this.ResetEngine();

            string path = "";
            if (isFilePath)
            {
                if (!System.IO.File.Exists(argStr))
                {
                    System.Windows.MessageBox.Show(String.Format(Properties.Resources.FileNotFound, argStr), "NET Script", System.Windows.MessageBoxButton.OK, System.Windows.MessageBoxImage.Error);
                    return false;
                }
                path = argStr;
            }
            else // is code
            {
                // Empty script text returns false without showing any message.
                if (argStr.Length <= 0)
                {
                    return false;
                }
            }

            try
            {
                CompilerResults compilerResults = null;
                CompilerErrorCollection errorInformation = null;

                // Asks the VB provider for the 3.5 compiler.
                var providerOptions = new Dictionary<string, string>
                {
                    {"CompilerVersion", "v3.5"}
                };

                var codeProvider = new Microsoft.VisualBasic.VBCodeProvider(providerOptions);
                // These three settings are assigned again by the debug branch below, whichever way
                // it goes.
                var cp = new CompilerParameters
                {
                    GenerateInMemory = true,
                    IncludeDebugInformation = false,
                    CompilerOptions = "/optimize"
                };


                #region Compiler Parameters
                cp.ReferencedAssemblies.Add("system.dll");
                cp.ReferencedAssemblies.Add("mscorlib.dll");
                cp.ReferencedAssemblies.Add("System.Data.dll");
                cp.ReferencedAssemblies.Add("System.Xml.dll");
                cp.ReferencedAssemblies.Add("Microsoft.VisualBasic.dll");

                // The WPF assemblies are found by loading them by partial name and passing their
                // locations, so scripts can use WPF types.
                cp.ReferencedAssemblies.Add(System.Reflection.Assembly.LoadWithPartialName("PresentationFramework").Location);
                cp.ReferencedAssemblies.Add(System.Reflection.Assembly.LoadWithPartialName("PresentationCore").Location);
                cp.ReferencedAssemblies.Add(System.Reflection.Assembly.LoadWithPartialName("WindowsBase").Location);

                // various automatic references
                System.Reflection.AssemblyName[] reflist = Assembly.GetExecutingAssembly().GetReferencedAssemblies();
                // Case-insensitive suffix match: any assembly this one references whose name ends
                // in sldworks or swconst is loaded and its location passed on, giving scripts the
                // SolidWorks API types.
                foreach (AssemblyName an in reflist)
                {
                    if (an.Name.ToLower().EndsWith("sldworks"))
                    {
                        cp.ReferencedAssemblies.Add(Assembly.Load(an.FullName).Location);
                    }
                    else if (an.Name.ToLower().EndsWith("swconst"))
                    {
                        cp.ReferencedAssemblies.Add(Assembly.Load(an.FullName).Location);
                    }
                }
                
                // add referenced assemblies
                if (!openForStudio && configInfo.ReferencedAssemblyPaths != null)
                {
                    foreach (StringClass refAssembly in configInfo.ReferencedAssemblyPaths)
                    {
                        string refPath = UtilityFunctions.PathifyString(refAssembly.Value, configuratorDirectory);

                        if (!String.IsNullOrEmpty(refPath))
                        {
                            cp.ReferencedAssemblies.Add(refPath);
                        }
                    }
                }

                // The running assembly is always referenced, so scripts can use the Engine types.
                string thisAssembly = System.Reflection.Assembly.GetExecutingAssembly().Location;
                cp.ReferencedAssemblies.Add(thisAssembly);

                // Debug writes the assembly to a file with full debug information; otherwise it is
                // built in memory and optimized.
                if (bDebug)
                {
                    cp.GenerateInMemory = false;
                    cp.IncludeDebugInformation = true;
                    cp.CompilerOptions = "/debug:full";
                }
                else
                {
                    cp.GenerateInMemory = true;
                    cp.IncludeDebugInformation = false;
                    cp.CompilerOptions = "/optimize";
                }

                // Applied after the debug choice, so saving turns GenerateInMemory back on even in
                // a debug build and names the output file saveFilename.
                if (saveToDisk)
                {
                    cp.GenerateInMemory = true;
                    cp.OutputAssembly = saveFilename;
                }
                #endregion

                string scriptText = null;

                // load code into scriptText
                if (!isFilePath)
                {
                    scriptText = argStr;
                }
                else
                {
                    scriptText = System.IO.File.ReadAllText(path);
                    // For a file in debug mode the output takes the script's path with a .dll
                    // extension, overriding any saveFilename set above. Example: Rules.vb becomes
                    // Rules.dll.
                    if (bDebug)
                    {
                        cp.OutputAssembly = System.IO.Path.ChangeExtension(path, ".dll");
                    }
                }

                // If the markers are malformed, CommentOutAllRules shows the error and returns the
                // text unchanged, so compiling still goes ahead on the original text.
                if (openForStudio)
                {
                    scriptText = CommentOutAllRules(scriptText);
                }

                compilerResults = codeProvider.CompileAssemblyFromSource(cp, scriptText);

                errorInformation = compilerResults.Errors;
                // On success, warnings are only written to the debug output and are not added to
                // CompilerMessages.
                if (!compilerResults.Errors.HasErrors)
                {
                    if (compilerResults.Errors.HasWarnings) // output warnings to console
                    {
                        for (int i = 0; i <= errorInformation.Count - 1; i++)
                        {
                            System.Diagnostics.Debug.Write(Environment.NewLine + errorInformation[i].ToString());
                        }
                    }

                    this.m_compiledAssembly = compilerResults.CompiledAssembly;
                    return true;
                }
                else
                {
                    // On failure, every entry, warnings included, is recorded with its own
                    // severity.
                    for (int i = 0; i <= errorInformation.Count - 1; i++)
                    {
                        AddConfiguratorCompilerError(errorInformation[i]);
                    }

                    return false;
                }




            }
            catch (System.Exception ex)
            {
                // An exception with an empty message falls back to the generic script failure
                // text.
                if (ex.Message == "")
                {
                    Engine.KBMessage.ShowError(Properties.Resources.ScriptExecFailed, ex);
                }
                else
                {
                    Engine.KBMessage.ShowError(ex.Message, ex);
                }
                return false;
            }
        }

        // Comments the lines "'----------------BeginRules--------------" and "'-----------------EndRules---------------"
        private string CommentOutAllRules(string codeString)
        {
            try
            {

                // First determine which lines need to be commented out based on the text
                // "'----------------BeginRules--------------" and "'-----------------EndRules---------------"
                ObservableCollection<CommentSwitch> switches = new ObservableCollection<CommentSwitch>();

                System.IO.StringReader sr = new System.IO.StringReader(codeString);
                string sline = sr.ReadLine();
                int i = 0;
                while (sline != null)
                {
                    // A line containing both markers counts only as a begin, because the end test
                    // sits in the else branch.
                    if (Strings.InStr(sline, @"'------------BeginRules-----------", CompareMethod.Binary) != 0)
                    {
                        switches.Add(new CommentSwitch(i, CommentSwitch.BeginOrEnd.Begin));
                    }
                    else if (Strings.InStr(sline, @"'-----------EndRules----------",CompareMethod.Binary) != 0)
                    {
                        switches.Add(new CommentSwitch(i, CommentSwitch.BeginOrEnd.End));
                    }

                    sline = sr.ReadLine();
                    i += 1;
                }

                // if no switches are found, return the original text
                if (switches.Count == 0)
                {
                    // No markers means there is nothing to comment out.
                    return codeString;
                }

                // check to be sure that exactly one 'END' comes after each 'BEGIN'
                IEnumerable<CommentSwitch> begins = switches.Where(cs => ( cs.Type == CommentSwitch.BeginOrEnd.Begin));
                IEnumerable<CommentSwitch> ends = switches.Where(cs => (cs.Type == CommentSwitch.BeginOrEnd.End));

                // Equal counts alone would still allow orders such as End, Begin. The loop below
                // also requires strict alternation starting with Begin, so blocks can neither nest
                // nor overlap.
                if (begins.Count() != ends.Count())
                {
                    throw new Exception(Properties.Resources.UnevenNumberOfRuleSwitches);
                }

                // Even positions must be Begin and odd positions End. Example: Begin, End, Begin,
                // End passes; Begin, Begin, End, End fails at position 1.
                for (i = 0; i < switches.Count; i++)
                {
                    if (i % 2 == 1)
                    {
                        if (switches[i].Type != CommentSwitch.BeginOrEnd.End)
                        {
                            throw new Exception(Properties.Resources.RuleSwitchesNotInCorrectOrder);
                        }
                    }
                    else
                    {
                        if (switches[i].Type != CommentSwitch.BeginOrEnd.Begin)
                        {
                            throw new Exception(Properties.Resources.RuleSwitchesNotInCorrectOrder);
                        }
                    }
                }

                // create pairs to indicate the start and end lines
                Collection<CommentSwitchPair> pairs = new Collection<CommentSwitchPair>();

                // Reading i + 1 stays in range because the checks above guarantee an even count,
                // with each Begin directly followed by its End.
                for (i=0; i <= switches.Count - 1; i += 2)
                {
                    pairs.Add(new CommentSwitchPair(switches[i].LineIndex, switches[i + 1].LineIndex));
                }

                // second, comment out all lines in that multiple rectangles
                sr = new System.IO.StringReader(codeString);
                // AppendLine ends every output line with Environment.NewLine, the last one
                // included, whatever line breaks the input used.
                var stext = new System.Text.StringBuilder();

                sline = sr.ReadLine();
                i = 0;

                while (sline != null)
                {
                    // Inclusive range test against every pair.
                    bool comment = (pairs.Where(sp => ((i >= sp.Start) & (i <= sp.End))).Count() > 0);

                    if (comment)
                    {
                        stext.AppendLine("'" + sline);
                    }
                    else
                    {
                        stext.AppendLine(sline);
                    }
                    
                    sline = sr.ReadLine();
                    i += 1;
                }

                return stext.ToString();

            }
            catch (Exception ex)
            {
                Engine.KBMessage.ShowError(ex.Message, ex);
                return codeString;
            }
        }

        /// <summary>
        /// One marker line found by the first pass: its zero-based line index and whether it opens
        /// or closes a block.
        /// </summary>
        internal class CommentSwitch
        {
            public CommentSwitch(int lineIndex, BeginOrEnd type)
            {
                this.LineIndex = lineIndex;
                this.Type = type;
            }

            public int LineIndex;

            public BeginOrEnd Type;
            public enum BeginOrEnd { Begin, End };

        }

        /// <summary>
        /// Inclusive zero-based line range of one block, from the Begin marker line to the End
        /// marker line.
        /// </summary>
        internal class CommentSwitchPair
        {
            public CommentSwitchPair(int start, int myEnd)
            {
                this.Start = start;
                this.End = myEnd;
            }

            public int Start;
            public int End;
        }

        /// <summary>
        /// Copies line, text and severity from a CodeDOM entry. OwnerName starts empty and
        /// RelativeLine starts at -1; only the two lookup methods below change them.
        /// </summary>
        private void AddConfiguratorCompilerError(System.CodeDom.Compiler.CompilerError e)
        {
            string ownerName = "";
            int relativeLine= -1;

            XCompilerMessage msg = new XCompilerMessage();
            msg.Line = e.Line;
            msg.OwnerName = ownerName;
            msg.Description = e.ErrorText;
            msg.RelativeLine = relativeLine;

            if (e.IsWarning)
            {
                msg.Severity = XCompilerMessage.SeverityEnum.Warning;
            }
            else
            {
                msg.Severity = XCompilerMessage.SeverityEnum.Error;
            }

            m_compilerMessages.Add(msg);
        }

        public System.Collections.ObjectModel.ObservableCollection<XCompilerMessage> GetCompilerMessagesFromLines(int CodeLineStart, int CodeLineEnd)
        {
            System.Collections.ObjectModel.ObservableCollection<XCompilerMessage> messages = new System.Collections.ObjectModel.ObservableCollection<XCompilerMessage>();

            foreach (XCompilerMessage message in CompilerMessages)
            {
                bool bMessageNotInOwnerCode = message.Line < CodeLineStart || message.Line > CodeLineEnd;

                if (!bMessageNotInOwnerCode) {
                    message.RelativeLine = message.Line - CodeLineStart + 1;
                    messages.Add(message);
                }
            }

            return messages;
        }

        /// <summary>
        /// Sets OwnerName and RelativeLine on each stored message from the owner whose
        /// CodeLineStart to CodeLineEnd range contains its line, and returns CompilerMessages
        /// itself. The inner loop does not stop at a match, so when ranges overlap the last
        /// matching owner in the list wins.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<XCompilerMessage> GetCompilerMessagesWithOwnerInformation(System.Collections.ObjectModel.ObservableCollection<ICodeOwner> codeOwners)
        {
            foreach (XCompilerMessage message in CompilerMessages)
            {
                bool ownerFound = false;

                foreach (ICodeOwner owner in codeOwners)
                {
                    bool bMessageIsInOwnerCode = message.Line >= owner.CodeLineStart && message.Line <= owner.CodeLineEnd;

                    if (bMessageIsInOwnerCode)
                    {
                        message.OwnerName = owner.Name;
                        message.RelativeLine = message.Line - owner.CodeLineStart + 1;
                        ownerFound = true;
                    }

                }

                // Unmatched messages get an empty owner name, but their RelativeLine keeps
                // whatever value it already had.
                if (!ownerFound)
                {
                    message.OwnerName = ""; //no owner found
                }

            }
            
            return CompilerMessages;
        }

        /// <summary>
        /// Clears the message list in place rather than replacing it, so observers see the removal,
        /// and then forces a garbage collection.
        /// </summary>
        private void ResetEngine()
        {
            this.m_compiledAssembly = null;
            this.m_compilerMessages.Clear();

            System.GC.Collect();
        }
    }
}
