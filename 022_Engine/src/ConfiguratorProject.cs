/*
 * Holds one configurator project: its wizard pages with groups and input fields, its outputs with
 * output fields and actions, its data sources and its nested configurators. It also serves as the
 * tree root, the name registry and the rule host for all of them. The constructor sets name,
 * parent, path and owning app in that order, then Initialize builds the built-in properties and
 * finish pages and wires collection events that raise ChildStructureOrNameChanged and re-link
 * pages. While Initializing is true, child value notifications are dropped; switching it to false
 * runs DoneInitializing once, which replays field events and runs completion hooks. Validation
 * generates code and compiles it, either inline or on a BackgroundWorker, and fills
 * XCompilerMessages.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.ComponentModel;
using System.IO;
using System.Windows;
using Microsoft.Win32;
using System.Windows.Controls;
using System.Windows.Media;
using System.Collections.ObjectModel;
using System.Collections.Specialized;
using System.Diagnostics;
using System.Reflection;

namespace Engine
{
    /// <summary>
    /// The four property names, the typed parameter list and the argument list all describe the
    /// constructor's four parameters in the same order, so any change to the constructor signature
    /// has to be mirrored in all three attribute strings.
    /// </summary>
    [KBObject(true, false, true, new string[] { "ParentConfigurator", "ConfiguratorPath", "$OwningApp", "Name" }, "ConfiguratorProject", "parentConfigurator as ConfiguratorProject, path as String, owningApp as FileExtensions.KBAppEnum, name as String", "parentConfigurator, path, owningApp, name")]
    public class ConfiguratorProject : DependencyObject, INotifyPropertyChanged, INamedObject, ITreeviewInterop, IHierarchicalObject, ICodeOwner, IDisposable
    {
        #region Public Events

        #region PropertyChanged
        public event PropertyChangedEventHandler PropertyChanged;

        // Every property setter and dependency-property callback in this class reports through
        // here, so WPF bindings and plain INotifyPropertyChanged listeners see the same change
        // names; with no subscribers the call does nothing.
        public void NotifyPropertyChanged(String propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion

        #region OpenViewerFileRequest
        public delegate void OpenViewerFileRequestEventHandler(String fileName);
        public event OpenViewerFileRequestEventHandler OpenViewerFileRequest;

        // The project never opens the file itself; it only forwards the name to whichever handler
        // is attached, so with no subscriber the request is dropped without any message.
        public void RaiseOpenViewerFileRequestEvent(String filename)
        {

            if (null != OpenViewerFileRequest)
            {
                OpenViewerFileRequest(filename);
            }
        }
        #endregion

        #region ChildStructureOrNameChanged
        public delegate void ChildStructureOrNameChangedEventHandler(Object sender);
        public event ChildStructureOrNameChangedEventHandler ChildStructureOrNameChanged;

        // While LargeEditMode is on, notifications are discarded rather than queued; the
        // LargeEditMode setter raises this event again after every change, so switching the mode
        // off delivers one catch-up notification covering all the batched edits.
        public void RaiseChildStructureOrNameChanged(Object sender)
        {
            if (LargeEditMode)
            {
                //no events raised while adding large setup
                return;
            }

            // The constructor subscribes ConfiguratorProject_ChildStructureOrNameChanged here, so
            // every notification that gets past the LargeEditMode check can also rebuild the rule
            // builder header and footer.
            if (null != ChildStructureOrNameChanged)
            {
                ChildStructureOrNameChanged(sender);
            }
        }
        #endregion

        #region SaveRequest
        public delegate void SaveRequestEventHandler();
        public event SaveRequestEventHandler SaveRequest;

        public void RaiseSaveRequestEvent()
        {
            if (null != SaveRequest)
            {
                SaveRequest();
            }
        }
        #endregion

        #region OnUpdateSQLs
        public delegate void OnUpdateSQLsEventHandler();
        public event OnUpdateSQLsEventHandler OnUpdateSQLs;

        // RaiseOnChildValueChangedEvent calls this before any rule handler runs, so SQL-dependent
        // listeners refresh first and OnChildValueChanged rules see the updated data.
        public void RaiseOnUpdateSQLs()
        {
            if (null != OnUpdateSQLs)
            {
                OnUpdateSQLs();
            }
        }
        #endregion

        #region OnCodify
        public delegate void OnCodifyEventHandler();
        // Rule code attaches to this event; the empty first argument of RuleEvent matches the
        // parameterless OnCodifyEventHandler, just as OnChildValueChanged's attribute spells out
        // its four parameters.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [RuleEvent("", "RuleEventOnCodifyDesc", false)]
        public event OnCodifyEventHandler OnCodify;

        // Any exception thrown by an attached rule handler is caught and shown as a rule error
        // naming this configurator and "OnCodify", so a failing rule does not propagate to the
        // caller that raised the event.
        public void RaiseOnCodifyEvent()
        {
            try
            {
                if (null != OnCodify)
                {
                    OnCodify();
                }
            }
            catch (Exception ex)
            {
                String str = String.Format(Properties.Resources.RuleError, Name, "OnCodify", ex.Message);
                String[] buttons = new String[] { Properties.Resources.OK };
                KBMessage.ShowError(str, buttons, ex);
            }
        }
        #endregion

        #region OnCodifyCode

        // The raw rule text is marked None and is not written to files itself; it is persisted
        // through EncodedOnCodifyCode, which carries the kbc marking.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public String OnCodifyCode
        {
            get { return (String)GetValue(OnCodifyCodeProperty); }
            set { SetValue(OnCodifyCodeProperty, value); }
        }

        public static readonly DependencyProperty OnCodifyCodeProperty = DependencyProperty.Register("OnCodifyCode", typeof(String), typeof(ConfiguratorProject), new PropertyMetadata("",
            new PropertyChangedCallback(OnCodifyCodePropertyChanged)));

        // Both names are raised because EncodedOnCodifyCode has no storage of its own and is
        // recomputed from this value on every read, so bindings on either property stay current.
        static private void OnCodifyCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            ConfiguratorProject myObj = (ConfiguratorProject)obj;
            myObj.NotifyPropertyChanged("OnCodifyCode");
            myObj.NotifyPropertyChanged("EncodedOnCodifyCode");
        }
        #endregion

        #region EncodedOnCodifyCode
        /// <summary>
        /// Encoded version of OnCodifyCode.
        /// String is xml encoded and any carriage returns are converted to /r
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [DefaultValue("")]
        virtual public String EncodedOnCodifyCode
        {
            get
            {
                // Encoding happens on each read, so the encoded form always matches the current
                // OnCodifyCode and no cached copy can go stale.
                return UtilityFunctions.EncodeString(OnCodifyCode);
            }
            set
            {
                // Assigning the decoded text runs the dependency-property callback, which already
                // raises both names. The extra notification below covers a decoded value equal to
                // the current text, for which WPF does not call the callback.
                OnCodifyCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnCodifyCode");
            }
        }
        #endregion

        #region OnChildValueChanged
        public delegate void OnChildValueChangedEventHandler(ConfiguratorProject sender, IGenericField changedField, object oldValue, object newValue);
        /// <summary>
        /// Indicates that some field has a changed its value
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [RuleEvent("ByVal sender As ConfiguratorProject, ByVal changedField As IGenericField, ByVal oldValue As Object, ByVal newValue As Object", "RuleEventOnChildValueChangedDesc", true)]
        public event OnChildValueChangedEventHandler OnChildValueChanged;

        // Re-entrancy guard. A rule handler that sets another field's value would call back into
        // RaiseOnChildValueChangedEvent; while this flag is set, those nested changes are ignored
        // instead of recursing.
        private bool m_onChildValueChangedInProgress = false;

        // Dropped entirely while Initializing is true, so values loaded during construction or
        // file reading do not fire rules. DoneInitializing later makes one call with all-null
        // arguments to cover the loaded state.
        public void RaiseOnChildValueChangedEvent(IGenericField changedField, Object oldValue, Object newValue)
        {
            if (Initializing || m_onChildValueChangedInProgress)
            {
                return;
            }

            // The flag is set before OnUpdateSQLs so that SQL listeners which change field values
            // cannot re-enter either.
            m_onChildValueChangedInProgress = true;

            // Handler errors, including those of SQL listeners, are shown instead of rethrown, so
            // execution always reaches the reset below and the guard cannot stay stuck on after a
            // failing rule.
            try
            {
                RaiseOnUpdateSQLs();

                if (null != OnChildValueChanged)
                {
                    // Handlers must cope with changedField, oldValue and newValue all being null,
                    // because DoneInitializing raises the event that way.
                    OnChildValueChanged(this, changedField, oldValue, newValue);
                }
            }
            catch (Exception ex)
            {
                String str = String.Format(Properties.Resources.RuleError, Name, "OnChildValueChanged", ex.Message);
                String[] buttons = new String[] { Properties.Resources.OK };
                KBMessage.ShowError(str, buttons, ex);
            }

            m_onChildValueChangedInProgress = false;
        }

        // Like OnCodifyCode, the plain text is marked None and is persisted only through its
        // encoded twin, EncodedOnChildValueChangedCode.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]        
        [DefaultValue("")]
        public String OnChildValueChangedCode 
        {
            get { return (String)GetValue(OnChildValueChangedCodeProperty); }
            set { SetValue(OnChildValueChangedCodeProperty, value); }
        }

        public static readonly DependencyProperty OnChildValueChangedCodeProperty = DependencyProperty.Register("OnChildValueChangedCode", typeof(String), typeof(ConfiguratorProject), new PropertyMetadata("",
            new PropertyChangedCallback(OnChildValueChangedCodePropertyChanged)));

        // Both names are raised for the same reason as OnCodifyCodePropertyChanged: the encoded
        // property is derived from this one on every read.
        static private void OnChildValueChangedCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            ConfiguratorProject myObj = (ConfiguratorProject)obj;
            myObj.NotifyPropertyChanged("OnChildValueChangedCode");
            myObj.NotifyPropertyChanged("EncodedOnChildValueChangedCode");
        }        

        #endregion

        #region EncodedOnChildValueChangedCode
        /// <summary>
        /// Encoded version of OnChildValueChangedCode.
        /// String is xml encoded and any carriage returns are converted to /r
        /// </summary>        
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        virtual public String EncodedOnChildValueChangedCode
        {
            get
            {
                return UtilityFunctions.EncodeString(OnChildValueChangedCode);
            }
            set
            {
                // As with EncodedOnCodifyCode, the explicit notify covers a decoded value that
                // equals the current text, for which the dependency-property callback does not
                // run.
                OnChildValueChangedCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnChildValueChangedCode");
            }
        }
        #endregion

        #endregion
               
        #region properties
        // Returns the single shared ConfigureSettingsClass._me instance, so every project, nested
        // ones included, reads the same contact name, customer list and default results path.
        public ConfigureSettingsClass Settings
        {
            get
            {
                return ConfigureSettingsClass._me;
            }
        }

        #region Initializing
        // Starts as true, so a freshly built project stays in initializing mode, with child value
        // events suppressed, until a caller sets Initializing to false.
        bool m_initializing = true;
        /// <summary>
        /// Used to track if Initialize should call its rule events or not.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]      
        public bool Initializing
        {
            get
            {
                return m_initializing;
            }
            set
            {
                // DoneInitializing runs only on a true-to-false transition. Setting false a second
                // time, or setting true, just raises the property notification, so the post-load
                // replay happens at most once per transition.
                bool somethingChanged = !object.Equals(m_initializing, value);
                m_initializing = value;
                NotifyPropertyChanged("Initializing");

                if (somethingChanged && !value)
                {
                    DoneInitializing();
                }
            }
        }

        // Order matters here. In DriverHub mode, output field values are computed first and output
        // actions run. Then every input field replays its value, one OnChildValueChanged fires
        // with nulls, and completion hooks run field, then group, then page. Page links are
        // recomputed last.
        private void DoneInitializing()
        {
            if (OwningApp == FileExtensions.KBAppEnum.DriverHub)
            {
                //do outputs if driver hub
                foreach (IGenericOutputField field in GetAllOutputFields())
                {
                    // Finds a public method on the runtime type whose name is the field's
                    // ValueRuleName and invokes it with no arguments, so the rule must be
                    // parameterless. A field whose rule is not found keeps its current value.
                    MethodInfo method = this.GetType().GetMethod(field.ValueRuleName);
                    {
                        if (method != null)
                        {
                            field.Value = method.Invoke(this, null);
                        }
                    }
                }

                // Flattens the actions of every output into one sequence in output order. They run
                // only after all output field values above have been computed, so actions see the
                // final values.
                foreach (OutputAction action in Outputs.SelectMany(output => output.Actions).Select(action => action))
                {
                    action.RaiseRunEvent();
                }
            }
           

            foreach (ConfiguratorPage page in Pages)
            {
                foreach (ConfiguratorGroup group in page.Groups)
                {
                    foreach (IGenericInputField field in group.Fields)
                    {
                        // Passing the current value as both old and new replays the value-changed
                        // event for each field. Rules that were suppressed during loading then see
                        // the loaded state; the third argument is false for every field.
                        field.RaiseValueChangedEvent(field.Value, field.Value, false);
                    }
                }
            }

            // Initializing is already false and the re-entrancy flag is clear at this point, so
            // this call gets through; all-null arguments mean no single field triggered it.
            RaiseOnChildValueChangedEvent(null, null, null);
            // This notification now passes the Initializing check in
            // ConfiguratorProject_ChildStructureOrNameChanged, so in Create mode the rule builder
            // header and footer are rebuilt for the loaded structure.
            RaiseChildStructureOrNameChanged(this);


            //things to do after OnChildValueChanged is finished initializing            
            foreach (ConfiguratorPage page in Pages)
            {
                foreach (ConfiguratorGroup group in page.Groups)
                {
                    foreach (IGenericInputField field in group.Fields)
                    {
                        field.OnConfiguratorDoneInitializing();
                    }
                    group.OnConfiguratorDoneInitializing();
                }
                page.OnConfiguratorDoneInitializing();
            }

            UpdateNextPageNames();
        }
        #endregion

        #region IconFilename
        String m_iconFilename = "";
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [DefaultValue("")]
        public String IconFilename
        {
            get
            {
                return m_iconFilename;
            }
            set
            {
                m_iconFilename = value;
                NotifyPropertyChanged("IconFilename");
            }
        }
        #endregion

        #region OwningApp        
        // Defaults to Configure until the constructor assigns it. The constructor sets Name and
        // ParentConfigurator first, so name coercion during those two steps runs under Configure
        // rules, where IsNameUnique accepts every name.
        FileExtensions.KBAppEnum m_owningApp = FileExtensions.KBAppEnum.Configure;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public FileExtensions.KBAppEnum OwningApp
        {
            get
            {
                return m_owningApp;
            }
            set
            {
                m_owningApp = value;
                NotifyPropertyChanged("OwningApp");
            }
        }
        #endregion

        #region UndoQ
        // Its enqueue and dequeue events are subscribed in Initialize; the queue is created with
        // the project and is never replaced, since there is no setter.
        private CommandQueue m_undoQ = new CommandQueue();
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public CommandQueue UndoQ
        {
            get
            {
                return m_undoQ;
            }
        }
        #endregion

        #region RedoStack
        private RedoStackClass m_redoStack = new RedoStackClass();
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public RedoStackClass RedoStack
        {
            get
            {
                return m_redoStack;
            }
        }
        #endregion

        #region RecordCommandQ
        bool m_recordCommandQ = false;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(false)]
        public bool RecordCommandQ
        {
            get
            {
                return m_recordCommandQ;
            }
            set
            {
                m_recordCommandQ = value;
                NotifyPropertyChanged("RecordCommandQ");
            }
        }
        #endregion

        #region SuppressMessages
        // Feeds MsgBox, which returns OK without showing anything while this is true.
        bool m_suppressMessages = false;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(false)]
        public bool SuppressMessages
        {
            get
            {
                return m_suppressMessages;
            }
            set
            {
                // Each nested configurator's setter repeats this loop for its own children, so one
                // assignment reaches the whole nested tree, however deep.
                m_suppressMessages = value;

                //update nested configurators
                foreach (ConfiguratorProject configurator in NestedConfigurators)
                {
                    configurator.SuppressMessages = value;
                }

                NotifyPropertyChanged("SuppressMessages");
            }
        }
        #endregion

        #region Tag
        Object m_tag = null;
        /// <summary>
        /// General purpose property that may come in handy
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public Object Tag
        {
            get
            {
                return m_tag;
            }
            set
            {
                // PropertyChanged fires only when the new value differs by object.Equals, so
                // assigning the same object twice raises a single notification.
                bool somethingChanged = !object.Equals(m_tag, value);
                m_tag = value;
                if (somethingChanged)
                {
                    NotifyPropertyChanged("Tag");
                }
            }
        }
        #endregion        

        #region RootConfigurator
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfiguratorProject RootConfigurator
        {
            // Climbs ParentConfigurator links until one is null. For example, a project C nested
            // in B nested in A returns A, and a top-level project returns itself; recursion depth
            // equals nesting depth.
            get
            {
                return GetRootConfiguratorLoop(this);
            }
        }

        private ConfiguratorProject GetRootConfiguratorLoop(ConfiguratorProject config)
        {
            if (config.ParentConfigurator == null)
            {
                return config; //this is the root config
            }
            else
            {
                return GetRootConfiguratorLoop(config.ParentConfigurator);
            }
        }
        #endregion

        #region InternalVersion
        /// <summary>
        /// Used by the XML Serializer to assist in old file backwards compatability
        /// </summary>
        short m_internalVersion = 1; //used by Xml Serialzier, Do not remove
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [Browsable(false)]
        public virtual short InternalVersion
        {
            get
            {
                return m_internalVersion;
            }
            set
            {
                m_internalVersion = value;
                NotifyPropertyChanged("InternalVersion");
            }
        }
        #endregion

        #region MajorVersion
        int m_majorVersion = 1;        
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(1)]
        public int MajorVersion
        {
            get
            {
                return m_majorVersion;
            }
            set
            {
                // Values below 1 are clamped to 1 before the change test, so setting 0 or -5 on a
                // major version already at 1 stores 1 and raises no notification.
                if (!(value >= 1))
                {
                    value = 1;
                }

                bool somethingChanged = !object.Equals(m_majorVersion, value);
                m_majorVersion = value;

                if (somethingChanged)
                {
                    NotifyPropertyChanged("MajorVersion");
                }
            }
        }
        #endregion

        #region MinorVersion
        int m_minorVersion = 1;
        [DefaultValue(1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public int MinorVersion
        {
            get
            {
                return m_minorVersion;
            }
            set
            {
                // Same clamp-to-1 rule as MajorVersion: anything below 1 is stored as 1, and a
                // notification is raised only when the clamped value differs.
                if (!(value >= 1))
                {
                    value = 1;
                }

                bool somethingChanged = !object.Equals(m_minorVersion, value);
                m_minorVersion = value;

                if (somethingChanged)
                {
                    NotifyPropertyChanged("MinorVersion");
                }
            }
        }
        #endregion

        #region BuildNumber
        int m_buildNumber = 1;
        [DefaultValue(1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public int BuildNumber
        {
            get
            {
                return m_buildNumber;
            }
            set
            {
                // Same clamp-to-1 rule as the other version parts.
                if (!(value >= 1))
                {
                    value = 1;
                }

                bool somethingChanged = !object.Equals(m_buildNumber, value);
                m_buildNumber = value;

                if (somethingChanged)
                {
                    NotifyPropertyChanged("BuildNumber");
                }
            }
        }
        #endregion

        #region AutoIncrementBuildNumber
        /// <summary>
        /// When true buildnumber is incremented every time configurator is saved
        /// </summary>
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public bool AutoIncrementBuildNumber
        {
            get
            {
                return m_autoIncrementBuildNumber;
            }
            set
            {
                bool somethingChanged = !object.Equals(m_autoIncrementBuildNumber, value);
                m_autoIncrementBuildNumber = value;

                if (somethingChanged)
                {
                    NotifyPropertyChanged("AutoIncrementBuildNumber");
                }
            }
        }
        bool m_autoIncrementBuildNumber = false;
        #endregion

        #region Version
        /// <summary>
        /// readonly .NET assembly style version following the scheme: Major.Minor.Build
        /// </summary>
        public String Version
        {
            get
            {
                // Example: Major 2, Minor 1, Build 7 gives "2.1.7". Since each part is clamped to
                // at least 1, the smallest result is "1.1.1".
                return MajorVersion.ToString() + "." + MinorVersion.ToString() + "." + BuildNumber.ToString();
            }
        }
        #endregion

        #region GUID
        string m_guid = "";
        /// <summary>
        /// Unique ID a GUID in the form of a string
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public String GUID
        {
            get
            {
                // Generated lazily: the first read while the field is empty creates and stores a
                // new GUID string without raising PropertyChanged. Assigning "" or null therefore
                // makes the next read return a fresh GUID, never an empty one.
                if (String.IsNullOrEmpty(m_guid))
                {
                    m_guid = System.Guid.NewGuid().ToString();
                }
                return m_guid;
            }
            set
            {
                bool somethingChanged = !object.Equals(m_guid, value);
                m_guid = value;

                if (somethingChanged)
                {
                    NotifyPropertyChanged("GUID");
                }
            }
        }
        #endregion
               
        #region Info
        public ConfiguratorInfo Info
        {
            get
            {
                // A new ConfiguratorInfo is built on every read from the current version numbers
                // and ConfiguratorPath; the compile calls at the end of this class pass it
                // together with ConfiguratorDirectory.
                var info = new ConfiguratorInfo
                {
                    MajorVersion = MajorVersion,
                    MinorVersion = MinorVersion,
                    BuildNumber = BuildNumber,
                    FilePath = ConfiguratorPath
                };

                // Each referenced assembly entry is added individually to the info object's own
                // collection instead of handing over the project's collection.
                foreach (var refs in ReferencedAssemblyPaths)
                {
                    info.ReferencedAssemblyPaths.Add(refs);
                }

                return info;
            }
        }
        #endregion

        #region Name
        /// <summary>
        /// Name for the configurator
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public String Name
        {
            get { return (String)GetValue(NameProperty); }
            set { SetValue(NameProperty, value); }
        }

        // The coerce callback runs on every assignment, including re-assigning the current name,
        // so each set passes through GetUniqueName before the stored value changes.
        public static readonly DependencyProperty NameProperty = DependencyProperty.Register("Name", typeof(String), typeof(ConfiguratorProject), new FrameworkPropertyMetadata("",
            FrameworkPropertyMetadataOptions.None, new PropertyChangedCallback(NamePropertyChanged), new CoerceValueCallback(NamePropertyCoerce)));

        static private void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            ConfiguratorProject myConfigurator = (ConfiguratorProject)obj;
            myConfigurator.NotifyPropertyChanged("Name");
        }

        static private object NamePropertyCoerce(DependencyObject sender, object value)
        {
            ConfiguratorProject headConfigurator = (ConfiguratorProject)sender;
            if (!headConfigurator.IsNameUnique((String)value, headConfigurator) & headConfigurator.OwningApp == FileExtensions.KBAppEnum.Configure)
            {
                throw new Exception(String.Format(Properties.Resources.NameAlreadyExistsInConfiguratorFORMAT, (String)value));
            }
            // The stored name is the value returned by GetUniqueName with this project as the
            // asking object. An empty name becomes the default configurator name, and a name
            // already used elsewhere in this project gains a number, for example a page called
            // "Frame" turns the request "Frame" into "Frame1".
            return headConfigurator.GetUniqueName((String)value, headConfigurator);
        }
        #endregion

        #region CreationDate
        String m_creationDate = "";
        /// <summary>
        /// The date this file was created
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public String CreationDate
        {
            get
            {
                return m_creationDate;
            }
            set
            {
                m_creationDate = value;
                NotifyPropertyChanged("CreationDate");
            }
        }
        #endregion

        #region ConfiguratorPath
        String m_configuratorPath = "";
        /// <summary>
        /// The path for this configurator, will be "" if never been saved
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public String ConfiguratorPath
        {
            get
            {
                return m_configuratorPath;
            }
            set
            {
                m_configuratorPath = value;
                NotifyPropertyChanged("ConfiguratorPath");
            }
        }
        #endregion

        #region ConfiguratorDirectory
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public String ConfiguratorDirectory
        {
            get
            {
                // Derived from ConfiguratorPath on each read. An unsaved project, whose path is
                // "", yields "" here, and PathToResources then starts with the separator
                // character.
                if (!string.IsNullOrEmpty(m_configuratorPath))
                {
                    return UtilityFunctions.GetDirectory(m_configuratorPath);
                }

                else
                {
                    return "";
                }
            }
        }
        #endregion

        #region ParentConfigurator
        ConfiguratorProject m_ParentConfigurator = null;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(null)]
        public ConfiguratorProject ParentConfigurator
        {
            get { return m_ParentConfigurator; }
            // Keeps NestedConfigurators in step with this link: the project is removed from the
            // old parent's list and added to the new parent's. Move a nested configurator by
            // setting this property, not by editing the lists; assigning the same parent again
            // changes neither list.
            set
            {
                bool somethingChanged = !Object.Equals(m_ParentConfigurator, value);

                //remove from previous parent            
                if (somethingChanged && ParentConfigurator != null && ParentConfigurator.NestedConfigurators.Contains(this))
                {
                    ParentConfigurator.NestedConfigurators.Remove(this);
                }

                // The field is updated between the removal and the addition; ParentConfigurator
                // still returns the old parent during the removal step above.
                m_ParentConfigurator = value;

                //add to new parent
                if (somethingChanged && value != null)
                {
                    // Re-assigning the current Name runs NamePropertyCoerce again, so the name
                    // passes through GetUniqueName before the project appears in the parent's
                    // list.
                    Name = Name; //makes name unique when coercing

                    value.NestedConfigurators.Add(this);
                }

                NotifyPropertyChanged("ParentConfigurator");
            }
        }
        #endregion

        #region CurrentPage
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfiguratorPage CurrentPage
        {
            get { return (ConfiguratorPage)GetValue(CurrentPageProperty); }
            set { SetValue(CurrentPageProperty, value); }
        }

        public static readonly DependencyProperty CurrentPageProperty = DependencyProperty.Register("CurrentPage", typeof(ConfiguratorPage), typeof(ConfiguratorProject), new FrameworkPropertyMetadata(new PropertyChangedCallback(CurrentPagePropertyChanged)));

        static private void CurrentPagePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            ConfiguratorProject myConfigurator = (ConfiguratorProject)obj;
            myConfigurator.NotifyPropertyChanged("CurrentPage");
        }
        #endregion

        #region CallingPage
        /// <summary>
        /// Stores the Configurator's caller window (usually Configure) page at the time this form is opened. Used to flip page index back to calling page.
        /// </summary>
        ConfiguratorPage m_callingPage = null;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfiguratorPage CallingPage
        {
            get { return m_callingPage; }
            set
            {
                m_callingPage = value;
                NotifyPropertyChanged("CallingPage");
            }
        }
        #endregion

        #region HasBeenRun
        bool m_hasBeenRun = false;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool HasBeenRun
        {
            get
            {
                return m_hasBeenRun;
            }
            set
            {
                m_hasBeenRun = value;
                NotifyPropertyChanged("HasBeenRun");
            }
        }
        #endregion

        #region HidePropertiesPage
        // AddConfigurator sets this to true for every configurator it nests, so only a top-level
        // project normally shows its own properties page.
        bool m_hidePropertiesPage = false;
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public bool HidePropertiesPage
        {
            get
            {
                return m_hidePropertiesPage;
            }
            set
            {
                m_hidePropertiesPage = value;
                NotifyPropertyChanged("HidePropertiesPage");
            }
        }
        #endregion

        #region Visible
        // AddConfigurator sets this from its isVisible argument when nesting a configurator.
        bool m_visible = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(true)]
        public bool Visible
        {
            get
            {
                return m_visible;
            }
            set
            {
                m_visible = value;
                NotifyPropertyChanged("Visible");
            }
        }
        #endregion        

        #region PathToResources
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public String PathToResources 
        { 
            get 
            { 
                // Rebuilt from ConfiguratorDirectory on each read; GetUniqueResourceFilename
                // probes for existing files in this folder.
                return ConfiguratorDirectory + Path.DirectorySeparatorChar + Properties.Resources.ResourcesFolderName; 
            }
        }
        #endregion

        #region IsToManufacture
        bool m_isToManufacture = true;

        /// <summary>
        /// Used to determine whether configurator is intended to manufacture a part or not
        /// </summary>
        [DefaultValue(true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool IsToManufacture
        {
            get
            {
                return m_isToManufacture;
            }
            set
            {
                m_isToManufacture = value;
                NotifyPropertyChanged("IsToManufacture");
            }
        }
        #endregion

        #region IsSimulation
        bool m_isSimulation = false;
        /// <summary>
        /// Determines if configurator is in simulation mode or not
        /// </summary>
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool IsSimulation
        {
            get
            {
                return m_isSimulation;
            }
            set
            {
                m_isSimulation = value;
                NotifyPropertyChanged("IsSimulation");
            }
        }
        #endregion


        #region RuleBuilderHeader
        // Filled by RefreshRulebuilderHeader with generated kbcfg code in rule mode. The metadata
        // gives no default, so the value is null until the first refresh.
        public String RuleBuilderHeader
        {
            get { return (String)GetValue(RuleBuilderHeaderProperty); }
            set { SetValue(RuleBuilderHeaderProperty, value); }
        }

        public static readonly DependencyProperty RuleBuilderHeaderProperty = DependencyProperty.Register("RuleBuilderHeader", typeof(String), typeof(ConfiguratorProject), new FrameworkPropertyMetadata(new PropertyChangedCallback(RuleBuilderHeaderPropertyChanged)));

        static private void RuleBuilderHeaderPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            ConfiguratorProject myConfigurator = (ConfiguratorProject)obj;
            myConfigurator.NotifyPropertyChanged("RuleBuilderHeader");
        }
        #endregion

        #region RuleBuilderFooter
        // Set together with RuleBuilderHeader by RefreshRulebuilderHeader and likewise null before
        // the first refresh.
        public String RuleBuilderFooter
        {
            get { return (String)GetValue(RuleBuilderFooterProperty); }
            set { SetValue(RuleBuilderFooterProperty, value); }
        }

        public static readonly DependencyProperty RuleBuilderFooterProperty = DependencyProperty.Register("RuleBuilderFooter", typeof(String), typeof(ConfiguratorProject), new FrameworkPropertyMetadata(new PropertyChangedCallback(RuleBuilderFooterPropertyChanged)));

        static private void RuleBuilderFooterPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            ConfiguratorProject myConfigurator = (ConfiguratorProject)obj;
            myConfigurator.NotifyPropertyChanged("RuleBuilderFooter");
        }
        #endregion

        #region DBWorks
        DBWUtility m_dbWorks = new DBWUtility();
        public DBWUtility DBWorks
        {
            get
            {
                return m_dbWorks;
            }
        }
        #endregion

        #region UserDefined
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool UserDefined
        {
            // Always reports true and discards any assignment. The built-in pages, groups and
            // fields created in Initialize are the items marked UserDefined false, and
            // UpdateNextPageNames skips those.
            get
            {
                return true;
            }
            set
            {
            }
        }
        #endregion

        #region IsWatched
        /// <summary>
        /// Determines of configurator is watched. I.e. certain actions still ocur. For example if field value changes, RequestedIsValid still fire.
        /// </summary>
        bool m_isWatched = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]        
        public bool IsWatched
        {
            get
            {
                return m_isWatched;
            }
            set
            {
                // PropertyChanged fires only on an actual change, so re-applying the same flag is
                // silent.
                bool somethingChanged = !object.Equals(m_isWatched, value);
                m_isWatched = value;

                if (somethingChanged)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }

        
        #endregion
               
        #region RawCode
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public String RawCode
        {
            get { return (String)GetValue(RawCodeProperty); }
            set { SetValue(RawCodeProperty, value); }
        }

        // The empty-string default means RawCode reads "" until assigned; its persisted form is
        // EncodedRawCode, which carries the kbc marking.
        public static readonly DependencyProperty RawCodeProperty = DependencyProperty.Register("RawCode", typeof(String), typeof(ConfiguratorProject), new PropertyMetadata("",
            new PropertyChangedCallback(RawCodePropertyChanged)));

        // Both names are raised because EncodedRawCode is computed from RawCode and has no storage
        // of its own.
        static private void RawCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            ConfiguratorProject myObj = (ConfiguratorProject)obj;
            myObj.NotifyPropertyChanged("RawCode");
            myObj.NotifyPropertyChanged("EncodedRawCode");
        }
        #endregion

        #region EncodedRawCode
        /// <summary>
        /// Encoded version of RawCode.
        /// String is xml encoded and any carriage returns are converted to /r
        /// </summary>
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        virtual public String EncodedRawCode
        {
            get
            {
                return UtilityFunctions.EncodeString(RawCode);
            }
            set
            {
                // As with the other encoded properties, this explicit notify also covers a decoded
                // value equal to the current RawCode, for which the dependency-property callback
                // does not run.
                RawCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedRawCode");
            }
        }
        #endregion

        #region Imports
        ObservableCollection<StringClass> m_imports = new ObservableCollection<StringClass>();
        /// <summary>
        /// The imports as a string
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public ObservableCollection<StringClass> Imports
        {
            get 
            {
                // If null was assigned through the setter, an empty collection is created on the
                // next read, so readers never receive null; the setter itself raises no
                // notification.
                if (m_imports == null)
                {
                    m_imports = new ObservableCollection<StringClass>();
                }
                return m_imports;
            }
            set
            {
                m_imports = value;
            }
        }
        #endregion

        #region ReferencedAssemblyPaths
        ObservableCollection<StringClass> m_referencedAssemblyPaths = new ObservableCollection<StringClass>();
        /// <summary>
        /// The Assembly paths as a string
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public ObservableCollection<StringClass> ReferencedAssemblyPaths
        {
            get 
            {
                // Same null fallback as Imports. Info copies these entries, and
                // ReferencedAssemblyPaths_CollectionChanged registers and unregisters them with
                // the editor's resolver in Create mode.
                if (m_referencedAssemblyPaths == null)
                {
                    m_referencedAssemblyPaths = new ObservableCollection<StringClass>();
                }
                return m_referencedAssemblyPaths;
            }
            set
            {
                m_referencedAssemblyPaths = value;
            }
        }
        #endregion

        #region TwoLevelFolderStructure
        /// <summary>
        /// Determines if this configurator's files are stored in a single folder, or a well-organized tree hierarchy 
        /// </summary>
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool TwoLevelFolderStructure
        {
            get
            {
                return m_TwoLevelFolderStructure;
            }
            set
            {
                m_TwoLevelFolderStructure = value;
                NotifyPropertyChanged("TwoLevelFolderStructure");
            }
        }
        bool m_TwoLevelFolderStructure = false; 
        #endregion

        #region NestedConfigurators
        // Membership follows the ParentConfigurator setter, which adds and removes entries here.
        // SuppressMessages, GetConfiguratorByName and AddConfigurator's duplicate-name check all
        // walk this list.
        ObservableCollection<ConfiguratorProject> m_NestedConfigurators = new ObservableCollection<ConfiguratorProject>();
        /// <summary>
        /// Stores all nested configurator inforation.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg, 10000)]//too large of a number to change order
        public ObservableCollection<ConfiguratorProject> NestedConfigurators
        {
            get
            {
                return m_NestedConfigurators;
            }
        }
        #endregion

        #region PageNotes
        ObservableCollection<PageNote> m_pageNotes = new ObservableCollection<PageNote>();
        /// <summary>
        /// Stores all specific notes attached to specific pages. In format "I need this specific thing"
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ObservableCollection<PageNote> PageNotes
        {
            get
            {
                return m_pageNotes;
            }
        }
        #endregion

        #region Functions
        ObservableCollection<String> m_functions = new ObservableCollection<String>();
        /// <summary>
        /// Holds custom functions added by the user
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public ObservableCollection<String> Functions
        {
            get
            {
                return m_functions;
            }
        }
        #endregion

        #region Pages
        // The tree's Children and HierarchicalChildren both return this collection; its
        // ChildrenChanged, ChildNameChanged and CollectionChanged events are wired in Initialize
        // and drive structure notifications and page linking.
        ObservableCollectionIHierarchicalObject<ConfiguratorPage> m_pages = new ObservableCollectionIHierarchicalObject<ConfiguratorPage>(true);
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both, 100)] //really large number to make pages load after groups and fields have been declared
        public ObservableCollectionIHierarchicalObject<ConfiguratorPage> Pages
        {
            get
            {
                return m_pages;
            }
        }
        #endregion

        #region DataSources
        // Its CollectionChanged event is routed to RefreshDataSources, which re-raises
        // PropertyChanged for "DataSources" so the tree sees additions and removals.
        ObservableCollection<DataSourceInfo> m_dataSources = new ObservableCollection<DataSourceInfo>();
        /// <summary>
        /// Data Sources that are automatically opened when user goes to configurator
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public ObservableCollection<DataSourceInfo> DataSources
        {
            get
            {
                return m_dataSources;
            }
        }
        #endregion

        #region Outputs
        // Exposed to the tree as Children2, after the pages; ChildrenChanged and ChildNameChanged
        // here raise ChildStructureOrNameChanged just like the page events.
        ObservableCollectionIHierarchicalObject<IOutput> m_Outputs = new ObservableCollectionIHierarchicalObject<IOutput>();
        [IncludeWhenNotUserDefined]  
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both, 200)]//really large number to make pages load after groups and fields have been declared
        public ObservableCollectionIHierarchicalObject<IOutput> Outputs
        {
            get
            {
                return m_Outputs;
            }
        }
        #endregion
               
        #region FieldControlTemplates
        Dictionary<String, IGenericFieldControl> m_fieldControlTemplates = null;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public Dictionary<String, IGenericFieldControl> FieldControlTemplates
        {
            get
            {
                // Built on first read through FieldControlManager and cached for the life of the
                // project; nothing in this class clears the cache, so the templates are fetched
                // only once.
                if (m_fieldControlTemplates == null)
                {
                    m_fieldControlTemplates = FieldControlManager.GetAllFieldControlTemplates(this);
                }
                return m_fieldControlTemplates;
            }
        }
        #endregion

        #region CodeLineEnd
        int m_codeLineEnd = -1;
        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        virtual public int CodeLineEnd
        {
            get
            {
                return m_codeLineEnd;
            }
            set
            {
                m_codeLineEnd = value;
                NotifyPropertyChanged("CodeLineEnd");
            }
        }
        #endregion

        #region CodeLineStart
        int m_codeLineStart = -1;
        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        virtual public int CodeLineStart
        {
            get
            {
                return m_codeLineStart;
            }
            set
            {
                m_codeLineStart = value;
                NotifyPropertyChanged("CodeLineStart");
			}
        }
        #endregion

        #region IncludeRuleEventsFrom
        public ICodeOwner IncludeRuleEventsFrom
        {
            get
            {
                // Always null for a configurator, so GetAllChildCodeOwners adds no extra owner
                // next to the project itself.
                return null;
            }
        }
        #endregion
               
        // Builds a flat list in tree order: the project, then each page with its groups, fields
        // and each field's EasySQL referenced fields, then each output with its output fields,
        // actions and, for BOM outputs, every master-list cell. Any owner's IncludeRuleEventsFrom
        // follows that owner directly. SetErrorViewMessages passes this list to the compiler.
        public ObservableCollection<ICodeOwner> GetAllChildCodeOwners()
        {
            ObservableCollection<ICodeOwner> results = new ObservableCollection<ICodeOwner>();
            results.Add(this);

            //these two are not guaranteed to return UNIQUE codeowners. There may be some duplicates.            
            if (IncludeRuleEventsFrom != null)
            {
                results.Add(IncludeRuleEventsFrom);
            }

            foreach (ConfiguratorPage page in Pages)
            {
                results.Add(page);
                if (page.IncludeRuleEventsFrom != null)
                {
                    results.Add(page.IncludeRuleEventsFrom);
                }
                
                foreach (ConfiguratorGroup group in page.Groups)
                {
                    results.Add(group);
                    if (group.IncludeRuleEventsFrom != null)
                    {
                        results.Add(group.IncludeRuleEventsFrom);
                    }

                    foreach (IGenericInputField field in group.Fields)
                    {
                        results.Add(field);
                        if (field.IncludeRuleEventsFrom != null)
                        {
                            results.Add(field.IncludeRuleEventsFrom);
                        }

                        foreach (ReferencedField refField in field.EasySQLReferencedFields)
                        {
                            results.Add(refField);
                            if (refField.IncludeRuleEventsFrom != null)
                            {
                                results.Add(refField.IncludeRuleEventsFrom);
                            }
                        }
                    }
                }
            }

            foreach (IOutput output in Outputs)
            {
                results.Add(output);
                if (output.IncludeRuleEventsFrom != null)
                {
                    results.Add(output.IncludeRuleEventsFrom);
                }
                
                foreach (IGenericOutputField outputField in output.OutputFields)
                {
                    results.Add(outputField);
                    if (outputField.IncludeRuleEventsFrom != null)
                    {
                        results.Add(outputField.IncludeRuleEventsFrom);
                    }
                }

                foreach (OutputAction action in output.Actions)
                {
                    results.Add(action);
                    if (action.IncludeRuleEventsFrom != null)
                    {
                        results.Add(action.IncludeRuleEventsFrom);
                    }
                }

                //BOM Rows and cells
                if (output.GetType().Equals(typeof(OutputBOM)))
                {
                    OutputBOM bomOut = (OutputBOM)output;
                    foreach (MasterListRow row in bomOut.MasterList)
                    {
                        foreach (IMasterListCell cell in row.Cells)
                        {
                            results.Add(cell);
                            if (cell.IncludeRuleEventsFrom != null)
                            {
                                results.Add(cell.IncludeRuleEventsFrom);
                            }
                        }
                    }
                }                
            }


            return results;
        }

        #region GetAllTreeviewInterops
        // Returns every node below the project in depth-first pre-order; the project itself is not
        // in the list. GetChildITIByName relies on this order when it takes the first match.
        public List<ITreeviewInterop> GetAllTreeviewInterops()
        {            
            var mainList = new List<ITreeviewInterop>();

            mainList.AddRange(GetChildrenTreeViewInterops(this));
           
            return mainList;
        }

        // Each child is added before its own descendants, and for every node the Children branch
        // is walked before Children2. For the project itself that means every page subtree comes
        // before any output subtree; a null parent or null branch contributes nothing.
        private List<ITreeviewInterop> GetChildrenTreeViewInterops(ITreeviewInterop parent)
        {
            var mainList = new List<ITreeviewInterop>();

            if (parent == null)
            {
                return mainList;
            }

            if (parent.Children != null)
            {
                foreach (ITreeviewInterop iti in (System.Collections.IEnumerable)parent.Children)
                {
                    mainList.Add(iti);
                    mainList.AddRange(GetChildrenTreeViewInterops(iti));
                }
            }
            if (parent.Children2 != null)
            {
                foreach (ITreeviewInterop iti in (System.Collections.IEnumerable)parent.Children2)
                {
                    mainList.Add(iti);
                    mainList.AddRange(GetChildrenTreeViewInterops(iti));
                }
            }

            return mainList;            
        }
        #endregion
        #endregion

        #region Default fields
        // References to the built-in items created in Initialize. Rule code and
        // GetProductImagePath read values such as PathToResults, ConfigurationCode and
        // CreateConfigurationFolder directly through these fields.
        public ConfiguratorPage PropertiesPage;
        public XPage PropertiesPageControl;
        public ConfiguratorGroup PropertiesGroup;
        public TextField ConfigurationCode;
        public XTextBoxButton ConfigurationCodeControl;
        public TextField Author;
        public XTextBoxButton AuthorControl;
        public TextField Description;
        public XTextBoxButton DescriptionControl;
        public TextField CustomerSelection;
        public XComboBox CustomerSelectionControl;
        public TextField Customer;
        public XTextBox CustomerControl;
        public TextField CustomerID;
        public XTextBox CustomerIDControl;
        public TextField CustomerAddress;
        public XTextBox CustomerAddressControl;
        public TextField CustomerPhoneNumber;
        public XTextBox CustomerPhoneNumberControl;
        public TextField Note;
        public XMultilineTextBox NoteControl;
        public TextField PathToResults;
        public XTextBoxButton PathToResultsControl;
        public BooleanField CreateConfigurationFolder;
        public XCheckBox CreateConfigurationFolderControl;
        public ConfiguratorPage FinishPage;
        public XPage FinishPageControl;
        public ConfiguratorGroup FinishGroup;
        // Wrapper returned by the Parent property; LargeEditMode pushes its value upward through
        // it.
        private ConfiguratorParent m_parent;
        // One dialog is shared by all existing-file menu handlers. Each handler sets Filter before
        // showing it, so a handler that skipped that step would inherit the previous filter.
        private readonly Microsoft.Win32.OpenFileDialog OFD = new Microsoft.Win32.OpenFileDialog();
        #endregion

        #region public methods
        // Order matters. Name is coerced before the parent link exists, and the ParentConfigurator
        // setter then re-coerces it and joins the parent's NestedConfigurators; all of this runs
        // under the default Configure mode because OwningApp is assigned after them.
        public ConfiguratorProject(ConfiguratorProject parentConfigurator, String path, FileExtensions.KBAppEnum owningApp, String name)
        {
            //order of operations here matters            
            Name = name;
            ParentConfigurator = parentConfigurator;
            ConfiguratorPath = path;
            OwningApp = owningApp;

            // Initializing is still true throughout Initialize, so values assigned to built-in
            // fields there raise no OnChildValueChanged rules.
            Initialize();

            // Attached after Initialize, so building the built-in pages does not trigger rule
            // builder header refreshes.
            ChildStructureOrNameChanged += new ChildStructureOrNameChangedEventHandler(ConfiguratorProject_ChildStructureOrNameChanged);
        }

        // Creates the two built-in pages, Properties at index 0 and Finish at index 1, with their
        // groups, fields and controls, and marks all of them UserDefined false. Captions are
        // localized under the current UI culture, and collection events are subscribed only after
        // the built-in items exist.
        private void Initialize()
        {
            //init parent
            m_parent = new ConfiguratorParent(this);

            //props page and default field members
            PropertiesPage = new ConfiguratorPage(this, Properties.Resources.ConfigurePropertiesPageName);
            // Each model object is paired with its control right after creation: the control
            // constructor receives the page, group or field it presents.
            PropertiesPageControl = new XPage(PropertiesPage);
            PropertiesGroup = new ConfiguratorGroup(PropertiesPage, Properties.Resources.ConfigurePropertiesGroupName);
            ConfigurationCode = new TextField(PropertiesGroup, Properties.Resources.ConfigurePropertiesConfigurationCodeName);
            ConfigurationCodeControl = new XTextBoxButton(ConfigurationCode);            
            Author = new TextField(PropertiesGroup, Properties.Resources.ConfigurePropertiesAuthorName);
            AuthorControl = new XTextBoxButton(Author);
            Description = new TextField(PropertiesGroup, Properties.Resources.ConfigurePropertiesDescName);
            DescriptionControl = new XTextBoxButton(Description);
            CustomerSelection = new TextField(PropertiesGroup, Properties.Resources.ConfigurePropertiesCustomerSelectionName);
            CustomerSelectionControl = new XComboBox(CustomerSelection);
            Customer = new TextField(PropertiesGroup, Properties.Resources.ConfigurePropertiesCustomerName);
            CustomerControl = new XTextBox(Customer);
            CustomerID = new TextField(PropertiesGroup, Properties.Resources.ConfigurePropertiesCustomerIDName);
            CustomerIDControl = new XTextBox(CustomerID);
            CustomerAddress = new TextField(PropertiesGroup, Properties.Resources.ConfigurePropertiesCustomerAddressName);
            CustomerAddressControl = new XTextBox(CustomerAddress);
            CustomerPhoneNumber = new TextField(PropertiesGroup, Properties.Resources.ConfigurePropertiesCustomerPhoneNumberName);
            CustomerPhoneNumberControl = new XTextBox(CustomerPhoneNumber);
            Note = new TextField(PropertiesGroup, Properties.Resources.ConfigurePropertiesNoteName);
            NoteControl = new XMultilineTextBox(Note);

            //Finish Page
            FinishPage = new ConfiguratorPage(this, Properties.Resources.ConfigureFinishPageName);
            FinishPageControl = new XPage(FinishPage);
            FinishGroup = new ConfiguratorGroup(FinishPage, Properties.Resources.ConfigureFinishGroupName);
            PathToResults = new TextField(FinishGroup, Properties.Resources.ConfigurePropertiesPathToResultsName);
            PathToResultsControl = new XTextBoxButton(PathToResults, XTextBoxButton.ButtonBehaviorEnum.SelectFolder);

            CreateConfigurationFolder = new BooleanField(FinishGroup, Properties.Resources.ConfigurePropertiesCreateConfigurationFolderName);
            CreateConfigurationFolderControl = new XCheckBox(CreateConfigurationFolder);                     

            FinishPage.OnLoadPage += FinishPage_OnLoadPage;


            //setup propertiespage
            String currentCultureLowerThree = System.Threading.Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();

            //Properties Page
            //props page members are kind of isolated here. No additional code needed for new pages/fields/important logic, will function with other added pages/fields identically
            PropertiesPage.UseCustomCaption = true;
            PropertiesPage.Index = 0;
            PropertiesPage.UserDefined = false;
            PropertiesPage.IconFilename = "PROPERTY_32x32.png";
            PropertiesPage.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesPageCaption, currentCultureLowerThree));
            PropertiesPage.LocalizedDescriptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesPageDescription, currentCultureLowerThree));

            PropertiesGroup.UseCustomCaption = true;
            PropertiesGroup.UserDefined = false;
            PropertiesGroup.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesPageCaption, currentCultureLowerThree));

            ConfigurationCode.UseCustomCaption = true;
            ConfigurationCode.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesConfigurationCodeCaption, currentCultureLowerThree));
            ConfigurationCode.LocalizedDescriptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesConfigurationCodeDesc, currentCultureLowerThree));
            ConfigurationCode.UserDefined = false;

            Description.UseCustomCaption = true;
            Description.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesDescName, currentCultureLowerThree));
            Description.LocalizedDescriptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesDescDesc, currentCultureLowerThree));
            Description.UserDefined = false;

            Author.UseCustomCaption = true;
            Author.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesAuthorName, currentCultureLowerThree));
            Author.LocalizedDescriptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesAuthorDesc, currentCultureLowerThree));
            Author.UserDefined = false;
            // Pre-filled from the shared settings' contact name for every new project.
            Author.Value = Settings.ContactName;

            //Customer section
            CustomerSelection.UseCustomCaption = true;
            CustomerSelection.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesCustomerSelectionCaption, currentCultureLowerThree));
            CustomerSelection.LocalizedDescriptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesCustomerSelectionDesc, currentCultureLowerThree));
            CustomerSelection.UserDefined = false;
            // The choices are the names of the customers stored in settings, in settings order.
            CustomerSelection.SetValueList(Settings.Customers.Select(c => c.Name).ToArray());
            // Created with CustomerSelection and the CustomCustomer resource text, the same text
            // the ValueChanged handler below tests for.
            XComboBoxItem customComboBoxItem = new XComboBoxItem(CustomerSelection, Properties.Resources.CustomCustomer);
            // Choosing the custom entry clears the four customer fields and shows them for manual
            // input. Any other choice hides them and copies name, ID, address and phone from the
            // first settings customer whose Name matches exactly; if none matches, the hidden
            // fields keep their previous values.
            CustomerSelection.ValueChanged += delegate(object oldValue, object newValue)
            {
                if (CustomerSelection.ValueAsType == Properties.Resources.CustomCustomer)
                {
                    Customer.Value = "";
                    Customer.Visible = true;
                    CustomerID.Value = "";
                    CustomerID.Visible = true;
                    CustomerAddress.Value = "";
                    CustomerAddress.Visible = true;
                    CustomerPhoneNumber.Value = "";
                    CustomerPhoneNumber.Visible = true;
                }
                else
                {
                    Customer.Visible = false;
                    CustomerID.Visible = false;
                    CustomerAddress.Visible = false;
                    CustomerPhoneNumber.Visible = false;
                    Contact newSelection = Settings.Customers.Where(c => c.Name == CustomerSelection.ValueAsType).FirstOrDefault();
                    if (newSelection != null)
                    {
                        Customer.Value = newSelection.Name;
                        CustomerID.Value = newSelection.ID;
                        CustomerAddress.Value = newSelection.Address;
                        CustomerPhoneNumber.Value = newSelection.PhoneNumber;
                    }
                };
            }
            ;


            Customer.UseCustomCaption = true;
            Customer.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesCustomerName, currentCultureLowerThree));
            Customer.LocalizedDescriptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesCustomerDesc, currentCultureLowerThree));
            Customer.UserDefined = false;
            // The customer detail fields start hidden and become visible only when the custom
            // entry is chosen.
            Customer.Visible = false;

            CustomerID.UseCustomCaption = true;
            CustomerID.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesCustomerIDCaption, currentCultureLowerThree));
            CustomerID.LocalizedDescriptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesCustomerIDDesc, currentCultureLowerThree));
            CustomerID.UserDefined = false;
            CustomerID.Visible = false;
            CustomerAddress.UseCustomCaption = true;
            CustomerAddress.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesCustomerAddressCaption, currentCultureLowerThree));
            CustomerAddress.LocalizedDescriptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesCustomerAddressDesc, currentCultureLowerThree));
            CustomerAddress.UserDefined = false;
            CustomerAddress.Visible = false;
            CustomerPhoneNumber.UseCustomCaption = true;
            CustomerPhoneNumber.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesCustomerPhoneNumberCaption, currentCultureLowerThree));
            CustomerPhoneNumber.LocalizedDescriptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesCustomerPhoneNumberDesc, currentCultureLowerThree));
            CustomerPhoneNumber.UserDefined = false;
            CustomerPhoneNumber.Visible = false;
            Note.UseCustomCaption = true;
            Note.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesNoteName, currentCultureLowerThree));
            Note.LocalizedDescriptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesNoteDesc, currentCultureLowerThree));
            Note.UserDefined = false;
            
            FinishPage.UseCustomCaption = true;
            FinishPage.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigureFinishPageCaption, currentCultureLowerThree));
            FinishPage.LocalizedDescriptions.Add(new LanguageTag(Properties.Resources.ConfigureFinishPageDescription, currentCultureLowerThree));
            FinishPage.Index = 1;
            FinishPage.IconFilename = "GREEN_CHECK_32.png";
            FinishPage.UserDefined = false;
            FinishGroup.UseCustomCaption = true;
            FinishGroup.UserDefined = false;
            FinishGroup.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesFinishGroupCaption, currentCultureLowerThree));
            PathToResults.UseCustomCaption = true;
            PathToResults.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesPathToResultsCaption, currentCultureLowerThree));
            PathToResults.LocalizedDescriptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesPathToResultsDesc, currentCultureLowerThree));
            PathToResults.UserDefined = false;
            CreateConfigurationFolder.UseCustomCaption = true;
            CreateConfigurationFolder.LocalizedCaptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesCreateConfigurationFolderCaption, currentCultureLowerThree));
            CreateConfigurationFolder.LocalizedDescriptions.Add(new LanguageTag(Properties.Resources.ConfigurePropertiesCreateConfigurationFolderDesc, currentCultureLowerThree));
            CreateConfigurationFolder.UserDefined = false;
            // Defaults to true, so GetProductImagePath places results in a subfolder named by the
            // configuration code unless the user unticks it.
            CreateConfigurationFolder.Value = true;            

            //undo Q stuff
            UndoQ.ItemEnqueued += new CommandQueue.ItemEnqueuedEventHandler(CommandQItemEnqueued);
            UndoQ.ItemDequeued += new CommandQueue.ItemDequeuedEventHandler(CommandQItemDequeued);

            //setup events
            DataSources.CollectionChanged += new NotifyCollectionChangedEventHandler(RefreshDataSources);
            Pages.ChildrenChanged += new ChildrenChangedEventHandler(Pages_ChildrenChanged);
            Pages.ChildNameChanged += new ChildNameChangedEventHandler(Pages_ChildNameChanged);
            Outputs.ChildrenChanged += new ChildrenChangedEventHandler(Outputs_ChildrenChanged);
            Outputs.ChildNameChanged += new ChildNameChangedEventHandler(Outputs_ChildNameChanged);
            Pages.CollectionChanged += new NotifyCollectionChangedEventHandler(Pages_CollectionChanged);
            // Paths added or removed from this point on are registered with, or removed from, the
            // shared code editor resolver in Create mode.
            ReferencedAssemblyPaths.CollectionChanged += new NotifyCollectionChangedEventHandler(ReferencedAssemblyPaths_CollectionChanged);

            //sometimes calling page is not properties page (we jump get us to a certain rule in the framepage)
            //crashes often occur when the configurator is opened, because of the fields being pressed in the propertiespage. But if we jump straight to them we are sometimes in trouble
            //so we should always open to propertiespage first so all the important fields get updated...
            CurrentPage = PropertiesPage;

            //each project starts with its own empty XCompilerMessages
            XCompilerMessages = new ObservableCollection<XCompilerMessage>();
        }
        

        // Only in Create mode. Each added path is resolved against ConfiguratorDirectory with
        // PathifyString and registered with the shared ActiproManager resolver, and each removed
        // path is unregistered the same way. Errors are shown per item and the loop carries on; a
        // Reset notification, as from Clear, has no OldItems, so nothing is unregistered then.
        private void ReferencedAssemblyPaths_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            if (OwningApp == FileExtensions.KBAppEnum.Create)//only load refs when in construct mode
            {
                if (e.NewItems != null)
                {
                    foreach (StringClass item in e.NewItems)
                    {
                        var newValPath = UtilityFunctions.PathifyString(item.Value, ConfiguratorDirectory);

                        //update dynamic actiproCompiler
                        try
                        {
                            ActiproManager.Me.DotNetResolver.AddExternalReference(newValPath);
                        }
                        catch (Exception ex)
                        {
                            KBMessage.ShowError(string.Format(Properties.Resources.ErrorAddingReferenceFORMAT, newValPath), ex);
                        }
                    }
                }


                if (e.OldItems != null)
                {                    
                    foreach (StringClass item in e.OldItems)
                    {
                        var newValPath = UtilityFunctions.PathifyString(item.Value, ConfiguratorDirectory);
                        //update dynamic actiproCompiler
                        try
                        {
                            ActiproManager.Me.DotNetResolver.RemoveExternalReference(newValPath);
                        }
                        catch (Exception ex)
                        {
                            KBMessage.ShowError(string.Format(Properties.Resources.ErrorRemovingReferenceFORMAT, item.Value), ex);
                        }
                    }
                }
            }            
        }

        // Runs every time the finish page loads. PathToResults is overwritten with the settings
        // default only when that default is non-empty and the folder exists; otherwise the user's
        // current value stays.
        private void FinishPage_OnLoadPage()
        {
            if (!string.IsNullOrEmpty(ConfigureSettingsClass._me.DefaultPathToResults) && Directory.Exists(ConfigureSettingsClass._me.DefaultPathToResults))
            {
                PathToResults.Value = ConfigureSettingsClass._me.DefaultPathToResults;
            }
        }

        private void CommandQItemEnqueued(ref CommandQItem item)
        {
        }
        
        private void CommandQItemDequeued(ref CommandQItem item)
        {
        }

        /// <summary>
        /// Called to notify treeview that the data sources have changed.
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void RefreshDataSources(object sender, NotifyCollectionChangedEventArgs e)
        {
            NotifyPropertyChanged("DataSources");
        }

        // Structural changes among pages and their children bubble up as one
        // ChildStructureOrNameChanged with the original sender; the notification is suppressed
        // while LargeEditMode is on.
        private void Pages_ChildrenChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            RaiseChildStructureOrNameChanged(sender);
        }

        void Outputs_ChildrenChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            RaiseChildStructureOrNameChanged(sender);
        }

        // Renaming a page also re-runs page linking, because NextPageName stores page names, not
        // references, so a stale name would break the wizard chain.
        private void Pages_ChildNameChanged(object sender, String newName)
        {
            RaiseChildStructureOrNameChanged(sender);
            UpdateNextPageNames();
        }

        void Outputs_ChildNameChanged(object sender, String newName)
        {
            RaiseChildStructureOrNameChanged(sender);
        }

        // Adding, removing or reordering pages re-links the wizard in Create mode only.
        private void Pages_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            if (OwningApp == FileExtensions.KBAppEnum.Create)
            {
                UpdateNextPageNames();
            }
        }

        /// <summary>
        /// Called to make sure pages in XWizard are connected properly
        /// </summary>
        void UpdateNextPageNames()
        {
            // Each page other than FinishPage points to the next user-defined page after it in
            // Pages order, skipping built-in pages in between. The last page, if user-defined,
            // points to FinishPage, and with only the two built-in pages Properties points to
            // FinishPage. Example: [Properties, A, Finish, B] gives Properties→A, A→B, B→Finish.
            Int32 i;
            ConfiguratorPage currentPage;
            Int32 count;
            ConfiguratorPage checkingPage;

            if (OwningApp != FileExtensions.KBAppEnum.Create)
            {
                return;
            }

            for (i = 0; i <= Pages.Count - 1; i++)
            {
                currentPage = Pages[i];
                if (currentPage.Equals(FinishPage))
                {
                    continue;
                }

                // A page with no user-defined page after it that is also not last keeps whatever
                // NextPageName it already had; the debug assert below fires if that name is empty.
                count = i + 1;
                while (count <= Pages.Count - 1)
                {
                    checkingPage = Pages[count];
                    if (checkingPage.UserDefined)
                    {
                        currentPage.NextPageName = checkingPage.Name;
                        break;
                    }
                    count++;
                }

                if (Pages.Count == 2 && currentPage.Equals(PropertiesPage))
                {
                    currentPage.NextPageName = FinishPage.Name;
                }

                if (i == Pages.Count - 1 && currentPage.UserDefined)
                {
                    currentPage.NextPageName = FinishPage.Name;
                }

                if (!currentPage.Equals(FinishPage) && string.IsNullOrEmpty(currentPage.NextPageName))
                {
                    Debug.Assert(false, "next page names were not calculated correctly");
                }
            }
        }

        /// <summary>
        /// Called a header or footer needs to be available asynchronously
        /// </summary>
        public void RefreshRulebuilderHeader()
        {
            // Builds a separate generator for the header and for the footer, both in kbcfg mode
            // with RuleMode, so each reflects the project structure at the moment of the call.
            RuleBuilderHeader = new ConfiguratorCodeGenerator(this, IncludeInFileAttribute.FileTypeEnum.kbcfg, false).GetHeader(ConfiguratorCodeGenerator.HeaderFooterMode.RuleMode);
            RuleBuilderFooter = new ConfiguratorCodeGenerator(this, IncludeInFileAttribute.FileTypeEnum.kbcfg, false).GetFooter(ConfiguratorCodeGenerator.HeaderFooterMode.RuleMode);
        }

        private void ConfiguratorProject_ChildStructureOrNameChanged(object sender)
        {
            // Header and footer are rebuilt only in Create mode and only after initialization, and
            // because this handler sits behind RaiseChildStructureOrNameChanged it is also skipped
            // during LargeEditMode.
            if (OwningApp == FileExtensions.KBAppEnum.Create & !Initializing)
            {
                //we need to refresh the rulebuilder footer and header so any new members can be referenced in XML rules
                RefreshRulebuilderHeader();
            }
        }

        public void ShowRuleError(String ruleOwnerName, String ruleName, Exception ex)
        {
            // Same message layout as the rule-event catch blocks: owner name, rule name and
            // exception message filled into the RuleError resource.
            KBMessage.ShowError(String.Format(Properties.Resources.RuleError, ruleOwnerName, ruleName, ex.Message), ex);
        }

        /// <summary>
        /// Used to add a configurator. This method should be used where possible, as it does alot of important work.
        /// </summary>
        /// <param name="nestedConfiguratorPath">The file path to the configurator to be nested</param>
        /// <param name="newName">The new name for the configurator to be nested</param>
        /// <returns></returns>
        public ConfiguratorProject AddConfigurator(String nestedConfiguratorPath, String newName)
        {
            // Nests the configurator as visible; use the three-argument overload to hide it.
            return AddConfigurator(nestedConfiguratorPath, newName, true);
        }

        /// <summary>
        /// Used to add a configurator. This method should be used where possible, as it does alot of important work.
        /// </summary>
        /// <param name="nestedConfiguratorPath">The file path to the configurator to be nested</param>
        /// <param name="newName">The new name for the configurator to be nested</param>
        /// <param name="isVisible">Should the nested configurator be visible</param>
        /// <returns></returns>
        public ConfiguratorProject AddConfigurator(String nestedConfiguratorPath, String newName, bool isVisible)
        {
            // Rejects an empty name, and a name equal to an existing direct child's name ignoring
            // case, with a message and a null result. Only direct children are compared, not
            // deeper nested configurators.
            if (String.IsNullOrEmpty(newName))
            {
                KBMessage.Show(Properties.Resources.NestedConfiguratorNameCantBeNull);
                return null;
            }

            //prevent configurators with the same name
            foreach (ConfiguratorProject config in NestedConfigurators)
            {
                if (config.Name.ToLower() == newName.ToLower())
                {
                    KBMessage.ShowError(Properties.Resources.ConfiguratorNameAlreadyExistsError);
                    return null;
                }
            }

            // Loading is delegated to ConfiguratorIO with this project as parent and Configure as
            // the mode; a null result, whatever the load failure, is passed straight back to the
            // caller.
            ConfiguratorProject nestedConfig = (new ConfiguratorIO()).GetConfiguratorFromPath(this, nestedConfiguratorPath, FileExtensions.KBAppEnum.Configure, newName, false, false);
            if (nestedConfig == null)
            {
                return null;
            }

            // The nested project's properties page is hidden, its name is set again through
            // coercion, and its visibility is applied only after a successful load.
            nestedConfig.HidePropertiesPage = true;
            nestedConfig.Name = newName;
            nestedConfig.Visible = isVisible;

            return nestedConfig;
        }

        public ConfiguratorProject GetConfiguratorByName(String ConfiguratorName)
        {
            
            // Comparison ignores case, so "Door" finds "DOOR". This project is checked first, then
            // nested configurators depth-first, returning the first match in list order, or null
            // if none matches.
            if (Name.ToLower() == ConfiguratorName.ToLower())
            {
                return this;
            }
            else
            {
                return GetConfiguratorByNameNested(ConfiguratorName, this);
            }
        }

        private ConfiguratorProject GetConfiguratorByNameNested(String ConfiguratorName, ConfiguratorProject ParentConfigurator)
        {
            // Searches a child's whole subtree before moving to the next sibling, so a deep match
            // under an earlier child wins over a direct match on a later one.
            foreach (ConfiguratorProject config in ParentConfigurator.NestedConfigurators)
            {
                if (config.Name.ToLower() == ConfiguratorName.ToLower())
                {
                    return config;
                }
                else
                {
                    ConfiguratorProject tempConfig = GetConfiguratorByNameNested(ConfiguratorName, config);
                    if (tempConfig != null)
                    {
                        return tempConfig;
                    }
                }
            }

            return null;
        }

        public ConfiguratorPage GetWizardPageByName(String PageName)
        {
            ConfiguratorPage cp;

            // Case-insensitive; returns the first page in Pages order whose name matches, or null.
            foreach (ConfiguratorPage item in Pages)
            {
                cp = item;
                if (cp.Name.ToLower() == PageName.ToLower())
                {
                    return cp;
                }
            }

            return null;
        }

        public ITreeviewInterop GetChildITIByName(String itiName)
        {
            // Unlike the other lookups, this one compares names exactly, case included. It
            // searches the whole tree from GetAllTreeviewInterops and returns the first hit in
            // depth-first order, or null.
            var list = GetAllTreeviewInterops().Where(iti => iti.Name == itiName).ToList();

            if (list.Count > 0)
            {
                return list[0];
            }
            else
            {
                return null;
            }       
        }
        
        /// <summary>
        /// Shows a message box unless messages are blocked with SuppressMessages, in which case OK is returned
        /// </summary>
        /// <remarks></remarks>
        public MessageBoxResult MsgBox(String prompt, MessageBoxButton buttons, String title)
        {
            // With SuppressMessages set nothing is shown and OK is returned even for Yes/No
            // prompts, so callers that branch on Yes or No take neither branch.
            if (!this.SuppressMessages)
            {
                return MessageBox.Show(prompt, title, buttons);
            }
            else
            {
                return MessageBoxResult.OK;
            }
        }

        public MessageBoxResult MsgBox(String prompt)
        {
            // Uses the application name as the title and a plain OK button; it obeys
            // SuppressMessages in the same way as the three-argument overload.
            String title = Properties.Resources.AppName;
            if (!this.SuppressMessages)
            {
                return MessageBox.Show(prompt, title, MessageBoxButton.OK);
            }
            else
            {
                return MessageBoxResult.OK;
            }
        }

        /// <summary>
        /// Obtains a unique name specific to the name Space defined, such as saveName, saveName1, saveName2, etc. for configurator, page, group, field saved as xmlName, xmlName1, xmlName2, etc.
        /// </summary>
        /// <param name="StartingName">The desired name to check for uniqueness within the scope of the defined obj. If not supplied, defer to the UserDefined obj for a unique value</param>
        /// <returns>Template value for the defined object title derived from other user specified names and the default required name entry</returns>
        public String GetUniqueName(String StartingName, IKBObject askingObj)
        {
            // An empty StartingName is replaced by the default name for the asking object's type,
            // and the result is passed through NamifyString with "_". A number is then appended,
            // counting up from 1 until IsNameUnique succeeds. Example: "Width" with "Width" and
            // "Width1" taken returns "Width2"; under Configure the first check always passes.
            int i = 0;
            bool isNameUnique = false;
            string newName = "";

            if (StartingName == "")
            {
                //want to try to use the default if we don't use the starting name
                StartingName = GetDefaultNameForItem(askingObj);
            }
            StartingName = UtilityFunctions.NamifyString(StartingName, "_");


            if (IsNameUnique(StartingName, askingObj))
            {
                return StartingName;
            }

            newName = StartingName;
            while (!isNameUnique)
            {
                i += 1;
                newName = StartingName + i.ToString();
                isNameUnique = IsNameUnique(newName, askingObj);
            }
            return newName;
        }

        public bool IsNameUnique(String theName, IKBObject askingObj)
        {
            // Configure mode skips every check, so in that mode any name, duplicates and reserved
            // words included, is accepted.
            if (OwningApp == FileExtensions.KBAppEnum.Configure)
            {
                //name doesn't matter in this mode
                return true;
            }

            // Reserved words are matched exactly, case included, whereas every other comparison
            // below ignores case.
            IEnumerable<String> variableList = FileExtensions.ReservedWords.Where(s => s == theName);
            if (variableList.Count() > 0)
            {
                return false;
            }

            // One namespace covers the project, pages, groups, input fields, data sources,
            // outputs, output fields, actions, CAD drawings and their fields. The asking object is
            // skipped, so re-saving an item under its own name counts as unique.
            if (this.Name.ToLower() == theName.ToLower() && !Object.Equals(this, askingObj))
            {
                return false;
            }

            foreach (ConfiguratorPage myPage in Pages)
            {
                if (myPage.Name.ToLower() == theName.ToLower() && !Object.Equals(myPage, askingObj))
                {
                    return false;
                }
                foreach (ConfiguratorGroup myGroup in myPage.Groups)
                {
                    if (myGroup.Name.ToLower() == theName.ToLower() && !Object.Equals(myGroup, askingObj))
                    {
                        return false;
                    }
                    foreach (IGenericInputField myField in myGroup.Fields)
                    {
                        if (myField.Name.ToLower() == theName.ToLower() && !Object.Equals(myField, askingObj))
                        {
                            return false;
                        }
                    }
                }
            }

            foreach (DataSourceInfo dataSourceInfo in DataSources)
            {
                if (dataSourceInfo.Name.ToLower() == theName.ToLower() && !Object.Equals(dataSourceInfo, askingObj))
                {
                    return false;
                }
            }

            foreach (IOutput myOutput in Outputs)
            {
                if (myOutput.Name.ToLower() == theName.ToLower() && !Object.Equals(myOutput, askingObj))
                {
                    return false;
                }

                foreach (IGenericOutputField output in myOutput.OutputFields)
                {
                    if (output.Name.ToLower() == theName.ToLower() && !Object.Equals(output, askingObj))
                    {
                        return false;
                    }
                }

                foreach (OutputAction action in myOutput.Actions)
                {
                    if (action.Name.ToLower() == theName.ToLower() && !Object.Equals(action, askingObj))
                    {
                        return false;
                    }
                }

                // The as-test also matches subclasses of OutputCAD3D, so their drawings and
                // drawing fields take part in the namespace too.
                if (myOutput as OutputCAD3D != null)
                {
                    foreach (CADDrawing cadDrawing in ((OutputCAD3D)myOutput).CADDrawings)
                    {
                        if (cadDrawing.Name.ToLower() == theName.ToLower() && !Object.Equals(cadDrawing, askingObj))
                        {
                            return false;
                        }
                        foreach (IGenericOutputField output in cadDrawing.OutputFields)
                        {
                            if (output.Name.ToLower() == theName.ToLower() && !Object.Equals(output, askingObj))
                            {
                                return false;
                            }
                        }

                    }
                }
            }

            return true;
        }

        /// <summary>
        /// returns a unique file name inside the results directory, with the extension specified
        /// </summary>
        /// <param name="StartingName"></param>
        /// <param name="ext"></param>
        /// <returns></returns>
        public String GetUniqueResourceFilename(String StartingName, String ext)
        {
            // The extension must be non-empty and start with a dot; these asserts fire only in
            // debug builds.
            System.Diagnostics.Debug.Assert(ext.Length != 0);
            System.Diagnostics.Debug.Assert(ext.StartsWith("."));

            // Returns a name without the extension. Example: "Logo" with ".png", where Logo.png
            // exists but Logo1.png does not, gives "Logo1". The result depends on the files on
            // disk under PathToResources at call time.
            int i = 0;
            bool foundUniqueFilename = false;
            string newName = "";

            if (StartingName == "")
            {
                //want to try to use the default if we don't use the starting name
                StartingName = Properties.Resources.DefaultItemName;
            }

            StartingName = UtilityFunctions.NamifyString(StartingName, "_");

            if (!File.Exists(Path.Combine(PathToResources, StartingName + ext)))
            {
                return StartingName;
            }

            newName = StartingName;
            while (!foundUniqueFilename)
            {
                i += 1;
                newName = StartingName + i.ToString();
                foundUniqueFilename = !File.Exists(Path.Combine(PathToResources, newName + ext));
            }
            return newName;
        }

        public static String GetDefaultNameForItem(Object item)
        {
            // Tests run in order and the first matching type wins, so an object that fits more
            // than one type gets the earlier default. Null, or any unlisted type, falls through to
            // DefaultItemName.
            if (item as ConfiguratorProject != null)
            {
                return Properties.Resources.DefaultConfiguratorName;
            }
            else if (item as ConfiguratorPage != null)
            {
                return Properties.Resources.DefaultPageName;                
            }
            else if (item as ConfiguratorGroup != null)
            {
                return Properties.Resources.DefaultGroupName;  
            }
            else if (item as IGenericInputField != null)
            {
                return Properties.Resources.DefaultFieldName;  
            }
            else if (item as IOutput != null)
            {
                return Properties.Resources.DefaultOutputName; 
            }
            else if (item as OutputAction != null)
            {
                return Properties.Resources.DefaultActionName; 
            }
            else if (item as DataSourceInfo != null)
            {
                return Properties.Resources.DefaultDataSourceInfoName;  
            }
            else if (item as CADDrawing != null)
            {
                return Properties.Resources.DefaultCADDrawingName;  
            }
            else if (item as CADDrawingView != null)
            {
                return Properties.Resources.DefaultCADDrawingViewName;  
            }
            else if (item as CADDrawingSheet != null)
            {
                return Properties.Resources.DefaultCADDrawingSheetName;  
            }
            else
            {
                return Properties.Resources.DefaultItemName;  
            }
        }

        public bool IsDataSourceNameUnique(String name, Object askingObj)
        {
            DataSourceInfo currentDataSource;
            bool isUnique;
            int i = 0;

            // Only data sources are compared here, not the project-wide namespace of IsNameUnique.
            // The comparison ignores case, and a match on the asking object itself is skipped.
            while (i < DataSources.Count())
            {
                currentDataSource = DataSources[i];
                if (currentDataSource.Name.ToLower() == name.ToLower())
                {
                    if (!object.Equals(askingObj, currentDataSource))
                    {
                        isUnique = false;
                        return isUnique;
                    }
                }
                i++;
            }
            isUnique = true;
            return isUnique;
        }

        public String GetUniqueDataSourceName(String startingName, Object askingObj)
        {
            // Same counting scheme as GetUniqueName but checked only against data source names.
            // Example: "Parts" with "parts" already taken by another source returns "Parts1".
            int i = 0;
            bool isNameUnique = false;
            string newName = "";

            if (startingName == "")
            {
                //want to try to use the default if we don't use the starting name
                startingName = ConfiguratorProject.GetDefaultNameForItem(askingObj);
            }
            startingName = UtilityFunctions.NamifyString(startingName, "_");

            if (IsDataSourceNameUnique(startingName, askingObj))
            {
                return startingName;
            }

            newName = startingName;
            while (!isNameUnique)
            {
                i += 1;
                newName = startingName + i.ToString();
                isNameUnique = IsDataSourceNameUnique(newName, askingObj);
            }
            return newName;
        }

        public DataSourceInfo GetDataSourceByName(String name)
        {
            //If No name is passed in, return nothing. Prevents problems where developer uses objects without names.
            if (string.IsNullOrEmpty(name))
            {
                return null;
            }

            foreach (DataSourceInfo dataSourceInfo in DataSources)
            {
                // Data sources whose Name is null are skipped; the others are compared ignoring
                // case, and the first match in list order is returned.
                if (dataSourceInfo.Name != null && dataSourceInfo.Name.ToLower() == name.ToLower())
                {
                    return dataSourceInfo;
                }
            }

            return null;
        }

        public IOutput GetOutputByName(String name)
        {
            foreach (IOutput output in Outputs)
            {
                // A null name matches the first output whose Name is also null; otherwise names
                // are compared ignoring case, and the first output in Outputs order wins.
                if (output.Name == null && name == null)
                {
                    return output;
                }
                if (output.Name != null && name != null && output.Name.ToLower() == name.ToLower())
                {
                    return output;
                }
            }

            return null;
        }

        public List<T> GetOutputsOfType<T>() where T : IOutput
        {            
            var myList = new List<T>();

            foreach (IOutput output in Outputs)
            {
                if (output != null)
                {
                    System.Type t = output.GetType();
                    // Accepts the exact type or a subclass. IsSubclassOf ignores interfaces, so T
                    // should be a class type; passing an interface such as IOutput returns an
                    // empty list.
                    if (t.Equals(typeof(T)) || t.IsSubclassOf(typeof(T)))
                    {
                        myList.Add((T)output);
                    }                
                }                      
            }
            
            return myList;
            
        }

        public Object GetFieldValue(String fieldName)
        {
            // Shows an error and returns null when the field is missing, so a null result alone
            // does not tell a missing field from a field whose value is null.
            IGenericInputField myField = GetInputField(fieldName);
            if (myField != null)
            {
                return myField.Value;
            }
            else
            {
                KBMessage.ShowError(Properties.Resources.CouldNotFindField + " '" + fieldName + "'", (Exception)null);
                return null;
            }
        }

        public void SetFieldValue(String fieldName, Object value)
        {
            IGenericInputField myField = GetInputField(fieldName);
            if (myField != null)
            {
                myField.Value = value;
            }
            else
            {
                KBMessage.ShowError(Properties.Resources.CouldNotFindField + " '" + fieldName + "'", (Exception)null);
            }
        }

        // Same lookup as SetFieldValue, but a missing field is ignored without any message, for
        // rules that set optional fields.
        public void SetFieldValueSilent(String fieldName, Object value)
        {
            IGenericInputField myField = GetInputField(fieldName);
            if (myField != null)
            {
                myField.Value = value;
            }
        }
      
        public Object GetFieldProperty(String fieldName, String propertyName)
        {
            IGenericInputField theField = GetInputField(fieldName);

            if (theField == null)
            {
                KBMessage.ShowError(Properties.Resources.CouldNotFindField + " '" + fieldName + "'", (Exception)null);
                return null;
            }

            // The property is found by its exact public name on the field's runtime type. A
            // missing property or a getter exception is reported and yields null, so null is also
            // returned for these failures.
            PropertyInfo propertyToGet = theField.GetType().GetProperty(propertyName);
            if (propertyToGet == null)
            {
                KBMessage.ShowError(Properties.Resources.CouldNotFindFieldProperty + " '" + theField.Name + "." + propertyName + "'", (Exception)null);
                return null;
            }

            try
            {
                return propertyToGet.GetValue(theField, null);
            }
            catch (Exception ex)
            {
                KBMessage.ShowError(Properties.Resources.ErrorWhileSettingFieldProperty + " '" + theField.Name + "." + propertyName + "'" + "\r\n\r\n" + ex.Message, ex);
                return null;
            }
        }

        public void SetFieldProperty(String fieldName, String propertyName, Object value)
        {
            IGenericInputField theField = GetInputField(fieldName);

            if (theField == null)
            {
                KBMessage.ShowError(Properties.Resources.CouldNotFindField + " '" + fieldName + "'", (Exception)null);
                return;
            }

            PropertyInfo propertyToSet = theField.GetType().GetProperty(propertyName);
            if (propertyToSet == null)
            {
                KBMessage.ShowError(Properties.Resources.CouldNotFindFieldProperty + " '" + theField.Name + "." + propertyName + "'", (Exception)null);
                return;
            }

            try
            {
                // Reflection requires the value to be assignable to the property's type; a
                // mismatch raises an exception, which is caught and shown, leaving the property
                // unchanged.
                propertyToSet.SetValue(theField, value, null);
            }
            catch (Exception ex)
            {
                KBMessage.ShowError(Properties.Resources.ErrorWhileSettingFieldProperty + " '" + theField.Name + "." + propertyName + "'" + "\r\n\r\n" + ex.Message, ex);
            }
        }

        public bool InputFieldExists(String fieldName)
        {
            IGenericInputField myField = GetInputField(fieldName);
            if (myField != null)
            {
                return true;
            }
            return false;
        }

        public IGenericInputField GetInputField(String fieldName)
        {
            // Searches each group's Fields.Items by key, pages and groups in order, and returns
            // the first hit. The key comparison is the dictionary's own, not the ToLower matching
            // used by the name checks above.
            foreach (ConfiguratorPage page in Pages)
            {
                foreach (ConfiguratorGroup group in page.Groups)
                {
                    if (group.Fields.Items.ContainsKey(fieldName))
                    {
                        return group.Fields.Items[fieldName];
                    }
                }
            }
            
            return null;
        }

        public void SetFieldEnable(String fieldName, bool value)
        {
            // A missing field is ignored silently, as in SetFieldValueSilent.
            IGenericInputField field = this.GetInputField(fieldName);
            if (field != null)
            {
                field.Enabled = value;
            }
        }

        public ObservableCollection<IGenericInputField> GetAllInputFieldsAsObservableCollection()
        {
            // Flattens page by page and group by group, so the order matches the wizard layout; a
            // new collection is built on each call.
            var enumeratedList = Pages.SelectMany(p => p.Groups).SelectMany(g => g.Fields);
            var observableList = new ObservableCollection<IGenericInputField>();

            foreach (var item in enumeratedList)
            {
                observableList.Add(item);
            }

            return observableList;
        }

        public List<IGenericInputField> GetAllInputFieldsAsList()
        {
            var enumeratedList = Pages.SelectMany(p => p.Groups).SelectMany(g => g.Fields);
            return enumeratedList.ToList<IGenericInputField>();
        }

        public List<IGenericOutputField> GetAllOutputFields()
        {
            // Fields of every output come first, followed by the fields of each CAD drawing of
            // OutputCAD3D outputs, subclasses included. DoneInitializing and
            // ShowAllOutputFieldValues rely on this full set.
            var enumeratedList = Outputs.SelectMany(o => o.OutputFields);
            var enumeratedDrawingsList = this.GetOutputsOfType<OutputCAD3D>().SelectMany(o => o.CADDrawings).SelectMany(cd => cd.OutputFields);

            var mergedList = new List<IGenericOutputField>();

            foreach (var item in enumeratedList)
            {
                mergedList.Add(item);
            }

            foreach (var item in enumeratedDrawingsList)
            {
                mergedList.Add(item);
            }

            return mergedList;
        }

        public String SQLMe(Object o)
        {
            //if null, return "IS NULL" (in a string) for ex: SQL = "UserType" & SQLMe(x)

            //needed because VB.NET can you double as either and
            //object and a string, which doesn't work in C#. 

            if (o == null)
            {
                // Examples: null gives " IS NULL" with a leading space so it can follow a column
                // name directly, 5 gives "=5", true gives "=True", and "O'Neil" gives
                // "='O''Neil'". Doubling the single quote keeps the string literal closed.
                return " IS NULL";
            }
            else if (o is bool || o is int || o is double)
            {
                return "=" + Convert.ToString(o, System.Globalization.CultureInfo.InvariantCulture);
            }
            else if (o is String)
            {
                return "='" + Convert.ToString(o).Replace("'", "''") + "'";
            }
            else
            {
                // Any other type is quoted like a string after a debug assert, so a DateTime, for
                // example, becomes its Convert.ToString text inside quotes.
                System.Diagnostics.Debug.Assert(false, "attempt to add unexpected type to SQL WHERE statement");
                return "='" + Convert.ToString(o).Replace("'", "''") + "'";
            }
        }

        public bool Validate(bool condition, string InvalidReason, IGenericInputField field)
        {

            // pass in null for InvalidReason if valid
            if (condition == true)
            {
                // On success the reason is cleared to null whatever text was passed, so a rule can
                // call Validate with its message every time and the message shows only when the
                // condition fails.
                field.InvalidReason = null;
                field.Valid = true;
                return true;
            }
            else
            {
                // Valid and InvalidReason are always set together, and the returned value equals
                // the condition, so callers can chain several checks.
                field.InvalidReason = InvalidReason;
                field.Valid = false;
                return false;
            }
        }

        public IOutput GetOutputType(OutputType outputType)
        {
            // returns the first output that has outputType OutputType

            foreach (IOutput output in Outputs)
            {
                if (output.OutputType == outputType)
                {
                    return output;
                }
            }

            return null;
        }

        public IGenericOutputField GetOutputFieldOfType(FieldTypeEnum fieldType, IOutput myParentOutput, string fieldName)
        {
            // Maps each supported FieldTypeEnum to a new field object attached to myParentOutput
            // with the given name. Any other value returns null after a debug assert, so callers
            // must handle null.
            switch (fieldType)
            {
                case FieldTypeEnum.CADDimension:
                    return new CADDimensionField(myParentOutput, fieldName);

                case FieldTypeEnum.CADFeature:
                    return new CADFeatureField(myParentOutput, fieldName);

                case FieldTypeEnum.CADLib:
                    return new CADLibFeatureField(myParentOutput, fieldName);

                case FieldTypeEnum.CADCustomProperty:
                    return new CADCustomPropertyField(myParentOutput, fieldName);

                case FieldTypeEnum.CADPartOrAssembly:
                    return new CADPartOrAssemblyField(myParentOutput, fieldName);

                case FieldTypeEnum.CADDrawingView:
                    return new CADDrawingView(myParentOutput, fieldName);

                case FieldTypeEnum.CADDrawingSheet:
                    return new CADDrawingSheet(myParentOutput, fieldName);

                case FieldTypeEnum.CADDynamicComponent:
                    return new CADDynamicComponentField(myParentOutput, fieldName);

                case FieldTypeEnum.CADPlane:
                    return new CADPlaneField(myParentOutput, fieldName);

                case FieldTypeEnum.CADAxis:
                    return new CADAxisField(myParentOutput, fieldName);

                case FieldTypeEnum.WordContent:
                    return new WordContentField(myParentOutput, fieldName);

                case FieldTypeEnum.WordContentImage:
                    return new WordContentImageField(myParentOutput, fieldName);

                case FieldTypeEnum.WordLine:
                    return new WordLineField(myParentOutput, fieldName);

                case FieldTypeEnum.WordImage:
                    return new WordImageField(myParentOutput, fieldName);

                case FieldTypeEnum.WordTable:
                    return new WordTableField(myParentOutput, fieldName);

                case FieldTypeEnum.ExcelCell:
                    return new ExcelCellField(myParentOutput, fieldName);

                case FieldTypeEnum.ExcelSheet:
                    return new ExcelSheetField(myParentOutput, fieldName);

                case FieldTypeEnum.ExcelImage:
                    return new ExcelImageField(myParentOutput, fieldName);

                case FieldTypeEnum.ExcelTable:
                    return new ExcelTableField(myParentOutput, fieldName);

                default:
                    Debug.Assert(false, "field type not defined");
                    return null;
            }
        }

        #region GetProductImagePath
        public String GetProductImagePath()
        {
            // Only the first OutputCAD3D in Outputs order is used. Without one, or without a
            // ".jpg" save-as entry (matched ignoring case), the result is "".
            OutputCAD3D output = (OutputCAD3D)Outputs.Where(o => (o as OutputCAD3D) != null).FirstOrDefault();          
            
            if (output != null)
            {                
                SaveAsExtension jpgSaveAs = output.SaveAsExtensions.Where(s => s.Extension.ToLower() == ".jpg").FirstOrDefault();
                if (jpgSaveAs == null)
                {
                    return "";
                }
                // Side effect: the jpg entry's Save flag is switched on, so asking for the image
                // path also makes the CAD output save that image.
                jpgSaveAs.Save = true;

                //If we aren't creating the configuration folder, then we don't need to adjust the path any
                string myPath = "";
                // The folder comes from the root configurator's PathToResults, plus a subfolder
                // named by the root's ConfigurationCode when this project's
                // CreateConfigurationFolder is ticked. The file name uses this project's own code,
                // so root code "A1" and this code "B2" give B2.jpg inside the A1 folder.
                if (CreateConfigurationFolder.ValueAsType == true)
                {
                    myPath = Path.Combine(RootConfigurator.PathToResults.ValueAsType, RootConfigurator.ConfigurationCode.ValueAsType);
                }
                else
                {
                    myPath = RootConfigurator.PathToResults.ValueAsType;
                }
                // The folder is made relative through GetRelativePathToResults before the file
                // name is joined to it.
                return Path.Combine(UtilityFunctions.GetRelativePathToResults(this, myPath), ConfigurationCode.ValueAsType + ".jpg");
            }
            else
            {
                return "";
            }
        }

        #endregion

        public void ShowAllOutputFieldValues()
        {
            String msgString = "";
            IGenericOutputField myField;
            // Builds one "Name = Value" line per output field in GetAllOutputFields order and
            // shows them together.
            foreach (IGenericOutputField tempLoopVarMyField in GetAllOutputFields())
            {
                myField = tempLoopVarMyField;
                msgString = msgString + myField.Name + " = " + myField.Value + Environment.NewLine;
            }

            //if partial trust
            if (TrustDetection._me.IsPartialTrust)
            {
                MessageBox.Show(msgString);
            }
            else
            {
                TextViewerDialog textViewerDialog = new TextViewerDialog(msgString, Properties.Resources.OutputFieldsName);
                textViewerDialog.ShowDialog();
            }
        }
        #endregion

        /// <summary>
        /// Used to make sure out of scope objects are cleaned up
        /// </summary>
        public void Dispose()
        {
        }

        #region ITreeviewInterop

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IHierarchicalObject RootParent
        {
            get
            {
                // Each project reports itself as its own hierarchical root, even when nested; use
                // RootConfigurator to reach the top of the configurator chain.
                return this;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public INotifyChildrenChanged HierarchicalChildren
        {
            get
            {
                return Pages;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ITreeviewInterop Parent
        {
            // Returns the ConfiguratorParent wrapper created in Initialize, not
            // ParentConfigurator; LargeEditMode travels upward through this link.
            get
            {
                return m_parent;
            }
            set
            {
                System.Diagnostics.Debug.Assert(false, "no code should be setting the parent of the configurator project");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public Object Children
        {
            get
            {
                return Pages;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public Object Children2
        {
            get
            {
                return Outputs;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ImageSource TreeViewIconSource
        {
            get
            {
                // A new image is fetched on every read rather than cached.
                return UtilityFunctions.GetImageFromConfigurator(null, "CONFIGURATOR.png", 16);
            }
        }

        #region IsSelected
        bool m_isSelected = false;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsSelected
        {
            get
            {
                return m_isSelected;
            }
            set
            {
                m_isSelected = value;
                NotifyPropertyChanged("IsSelected");
            }
        }
        #endregion

        #region IsExpanded
        bool m_isExpanded = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsExpanded
        {
            get
            {
                return m_isExpanded;
            }
            set
            {
                m_isExpanded = value;
                NotifyPropertyChanged("IsExpanded");
            }
        }
        #endregion

        #region LargeEditMode
        bool m_largeEditMode = false;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool LargeEditMode
        {
            get
            {
                return m_largeEditMode;
            }
            set
            {
                // The value is propagated upward through Parent, and ChildStructureOrNameChanged
                // is raised afterwards. When the mode turns on, that raise is swallowed by the
                // LargeEditMode check; when it turns off, it delivers the single catch-up
                // notification.
                m_largeEditMode = value;
                NotifyPropertyChanged("LargeEditMode");

                //bubble up
                if (Parent != null)
                {
                    Parent.LargeEditMode = value;
                }

                this.RaiseChildStructureOrNameChanged(this); 
            }
        }
        #endregion

        public bool BeforeDelete()
        {
            // Always allows deletion; there is no clean-up or veto step for the project itself.
            return true;
        }
        
        public void MoveAbove(ITreeviewInterop target)
        {
            return;
        }
        
        public ITreeviewInterop Clone(ITreeviewInterop newParent)
        {
            // Always returns null; configurators are never duplicated through the tree.
            System.Diagnostics.Debug.Assert(false, "configurators cannot be cloned");
            return null;
        }
        
        public TreeviewDragTypeEnum ValidateTarget(ITreeviewInterop Target)
        {
            // Always None, so nothing can be dropped onto the project node.
            return TreeviewDragTypeEnum.None;
        }
        
        public ContextMenuClass GetContextMenuInfo()
        {
            // Menu for the pages branch: paste is allowed, copy, cut and delete are off, and one
            // extra item adds a page.
            ContextMenuClass myMenu = new ContextMenuClass();
            myMenu.AllowMenu = true;
            myMenu.IncludeCopyCut = false;
            myMenu.IncludePaste = true;
            myMenu.IncludeDelete = false;

            MenuItem addPage = new MenuItem();
            addPage.Header = Properties.Resources.AddPage;
            addPage.Click += new RoutedEventHandler(AddPageMenuItemClicked);
            myMenu.ExtraContextItems.Add(addPage);

            return myMenu;
        }

        private void AddPageMenuItemClicked(object sender, RoutedEventArgs e)
        {
            AddPage();
        }

        public ConfiguratorPage AddPage()
        {
            // The page is created with this project as owner and immediately given an XPage
            // control, the same pairing used for the built-in pages in Initialize.
            var newPage = new ConfiguratorPage(this);

            //create control
            var newPageCtrl = new XPage(newPage);

            return newPage;
        }

        public ContextMenuClass GetContextMenuInfo2()
        {
            // Menu for the outputs branch: no copy, cut, paste or delete, only an Add Output
            // submenu. It offers Excel and Word (new or existing file), SolidWorks (current
            // document or existing file), AutoCAD and Inventor (existing file), and BOM.
            ContextMenuClass myMenu = new ContextMenuClass();
            myMenu.AllowMenu = true;
            myMenu.IncludeCopyCut = false;
            myMenu.IncludePaste = false;
            myMenu.IncludeDelete = false;

            MenuItem addOutput = new MenuItem();
            addOutput.Header = Properties.Resources.AddOutput;

            MenuItem addExcel = new MenuItem();
            addExcel.Header = Properties.Resources.ExcelWorkbook;
            Image excelImage = new Image();
            excelImage.Source = UtilityFunctions.GetImageFromConfigurator(null, "EXCEL.gif", 16);
            addExcel.Icon = excelImage;
            addOutput.Items.Add(addExcel);

            MenuItem addExcelNew = new MenuItem();
            addExcelNew.Header = Properties.Resources.NewFile;
            addExcel.Items.Add(addExcelNew);
            addExcelNew.Click += new RoutedEventHandler(menuExcelNewClicked);

            MenuItem addExcelExisting = new MenuItem();
            addExcelExisting.Header = Properties.Resources.Existing;
            addExcel.Items.Add(addExcelExisting);
            addExcelExisting.Click += new RoutedEventHandler(menuExcelExistingClicked);

            MenuItem addWord = new MenuItem();
            addWord.Header = Properties.Resources.WordDocument;
            // A fresh Image is created for each icon, because a WPF element can have only one
            // parent; only the variable name is reused.
            excelImage = new Image();
            excelImage.Source = UtilityFunctions.GetImageFromConfigurator(null, "WORD.gif", 16);
            addWord.Icon = excelImage;
            addOutput.Items.Add(addWord);

            MenuItem addWordNew = new MenuItem();
            addWordNew.Header = Properties.Resources.NewFile;
            addWord.Items.Add(addWordNew);
            addWordNew.Click += new RoutedEventHandler(menuWordNewClicked);

            MenuItem addWordExisting = new MenuItem();
            addWordExisting.Header = Properties.Resources.Existing;
            addWord.Items.Add(addWordExisting);
            addWordExisting.Click += new RoutedEventHandler(menuWordExistingClicked);

            MenuItem addSW = new MenuItem();
            addSW.Header = Properties.Resources.SolidworksModel;
            excelImage = new Image();
            excelImage.Source = UtilityFunctions.GetImageFromConfigurator(null, "SW.gif", 16);
            addSW.Icon = excelImage;
            addOutput.Items.Add(addSW);

            MenuItem addSWGetCurrent = new MenuItem();
            addSWGetCurrent.Header = Properties.Resources.GetCurrent;
            addSW.Items.Add(addSWGetCurrent);
            addSWGetCurrent.Click += new RoutedEventHandler(menuSWGetCurrentClicked);

            MenuItem addSWExisting = new MenuItem();
            addSWExisting.Header = Properties.Resources.Existing;
            addSW.Items.Add(addSWExisting);
            addSWExisting.Click += new RoutedEventHandler(menuSWExistingClicked);

            MenuItem addAutoCAD = new MenuItem();
            addAutoCAD.Header = Properties.Resources.AutoCADDrawing;
            excelImage = new Image();
            excelImage.Source = UtilityFunctions.GetImageFromConfigurator(null, "ACAD_16x16.png", 16);
            addAutoCAD.Icon = excelImage;
            addOutput.Items.Add(addAutoCAD);

            MenuItem addAutoCADExisting = new MenuItem();
            addAutoCADExisting.Header = Properties.Resources.Existing;
            addAutoCAD.Items.Add(addAutoCADExisting);
            addAutoCADExisting.Click += new RoutedEventHandler(menuACADExistingClicked);

            MenuItem addInventor = new MenuItem();
            addInventor.Header = Properties.Resources.InventorModel;
            excelImage = new Image();
            excelImage.Source = UtilityFunctions.GetImageFromConfigurator(null, "INVENTOR_16x16.png", 16);
            addInventor.Icon = excelImage;
            addOutput.Items.Add(addInventor);

            MenuItem addInventorExisting = new MenuItem();
            addInventorExisting.Header = Properties.Resources.Existing;
            addInventor.Items.Add(addInventorExisting);
            addInventorExisting.Click += new RoutedEventHandler(menuInventorExistingClicked);

            MenuItem addBOM = new MenuItem();
            addBOM.Header = Properties.Resources.BOM;
            excelImage = new Image();
            excelImage.Source = UtilityFunctions.GetImageFromConfigurator(null, "BOM_16x16.png", 16);
            addBOM.Icon = excelImage;
            addOutput.Items.Add(addBOM);
            addBOM.Click += new RoutedEventHandler(menuBOMClicked);

            myMenu.ExtraContextItems.Add(addOutput);

            return myMenu;
        }

        private void menuExcelNewClicked(object sender, RoutedEventArgs e)
        {
            // The new-file dialog receives this project and the workbook type; creating the output
            // is left to that dialog.
            NewOfficeFileDialog nofd = new NewOfficeFileDialog(this, FileExtensions.FileExtensionEnum.ExcelWorkbook);
            nofd.ShowDialog();
        }

        private void menuExcelExistingClicked(object sender, RoutedEventArgs e)
        {
            OFD.Filter = "Excel Workbook (*.xlsx)|*.xlsx";
            // Only a confirmed dialog with an existing file creates an output, named after the
            // file name without extension and pointing at the chosen path.
            if (OFD.ShowDialog() == true && File.Exists(OFD.FileName))
            {
                var outname = Path.GetFileNameWithoutExtension(OFD.FileName);
                OutputExcel newExcel = new OutputExcel(this, outname);
                newExcel.FilePath = OFD.FileName;
            }
        }

        private void menuWordNewClicked(object sender, RoutedEventArgs e)
        {
            NewOfficeFileDialog nofd = new NewOfficeFileDialog(this, FileExtensions.FileExtensionEnum.WordDocument);
            nofd.ShowDialog();
        }

        private void menuWordExistingClicked(object sender, RoutedEventArgs e)
        {
            OFD.Filter = "Word Document (*.docx)|*.docx";
            if (OFD.ShowDialog() == true && File.Exists(OFD.FileName))
            {
                var outname = Path.GetFileNameWithoutExtension(OFD.FileName);
                OutputWord newWord = new OutputWord(this, outname);
                newWord.FilePath = OFD.FileName;
            }
        }

        private void menuSWGetCurrentClicked(object sender, RoutedEventArgs e)
        {
            // Several checks run before anything is added: at most one SolidWorks output per
            // configurator, a running SLDWORKS process, and a readable current document path. Any
            // failure shows an error and adds nothing.
            if (Outputs.Where(o => o is OutputSW).Count() > 0)
            {
                KBMessage.ShowError(Properties.Resources.OnlyOneSWOutputPerConfig);
                return;
            }

            if (!UtilityFunctions.IsProcessRunning("SLDWORKS"))
            {
                KBMessage.ShowError(Properties.Resources.CannotGetCurrentFromSW);
                return;
            }

            var path = SWUtilities.GetSWPath();
            if (string.IsNullOrEmpty(path))
            {
                KBMessage.ShowError(Properties.Resources.CannotGetCurrentFromSW);
                return;
            }
            else
            {
                var outname = Path.GetFileNameWithoutExtension(path);
                // The output is named after the active document's file name without extension;
                // save-as extensions are added only after FilePath is set.
                OutputSW newSW = new OutputSW(this, outname);
                newSW.FilePath = path;

                //set save as extensions
                newSW.AddSaveAsExtensions();                        
            }
        }

        private void menuSWExistingClicked(object sender, RoutedEventArgs e)
        {
            // Same one-SolidWorks-output limit as the get-current path; here the file comes from
            // the dialog instead of the running application.
            if (Outputs.Where(o => o is OutputSW).Count() > 0)
            {
                KBMessage.ShowError(Properties.Resources.OnlyOneSWOutputPerConfig);
                return;
            }

            OFD.Filter = "Solidworks Part (*.sldprt)|*.sldprt|Solidworks Assembly (*.sldasm)|*.sldasm";
            if (OFD.ShowDialog() == true)
            {
                var outname = Path.GetFileNameWithoutExtension(OFD.FileName);
                OutputSW newSW = new OutputSW(this, outname);
                newSW.FilePath = OFD.FileName;

                //set save as extensions
                newSW.AddSaveAsExtensions();                    
            }
        }

        private void menuACADExistingClicked(object sender, RoutedEventArgs e)
        {
            OFD.Filter = "AutoCAD Drawing (*.dwg)|*.dwg";
            // No per-configurator limit applies to AutoCAD outputs, so each confirmed selection
            // adds another one.
            if (OFD.ShowDialog() == true)
            {
                var outname = Path.GetFileNameWithoutExtension(OFD.FileName);
                OutputAutoCad newAcad = new OutputAutoCad(this, outname);
                newAcad.FilePath = OFD.FileName;
            }
        }

        private void menuInventorExistingClicked(object sender, RoutedEventArgs e)
        {
            // Inventor outputs are limited to one per configurator, checked before the dialog
            // opens.
            if (Outputs.Where(o => o is OutputInventor).Count() > 0)
            {
                KBMessage.ShowError(Properties.Resources.OnlyOneInventorOutputPerConfig);
                return;
            }

            OFD.Filter = "Inventor Part (*.ipt)|*.ipt|Inventor Assembly (*.iam)|*.iam";
            if (OFD.ShowDialog() == true)
            {
                var outname = Path.GetFileNameWithoutExtension(OFD.FileName);
                OutputInventor newInventor = new OutputInventor(this, outname);
                newInventor.FilePath = OFD.FileName;
            }
        }

        private void menuBOMClicked(object sender, RoutedEventArgs e)
        {
            // Every BOM output is created with the same BOM resource name and then receives the
            // standard editable columns.
            OutputBOM bomOut = new OutputBOM(this, Properties.Resources.BOM);
            bomOut.AddStandardEditableColumns();
        }
        #endregion

        #region XCompilerMessages
        // No default collection here: one made in this static registration would be shared by every
        // project, so Initialize gives each project its own.
        public static readonly DependencyProperty XCompilerMessagesProperty = DependencyProperty.Register("XCompilerMessages", typeof(ObservableCollection<XCompilerMessage>), typeof(ConfiguratorProject), new PropertyMetadata(null,
           new PropertyChangedCallback(XCompilerMessagesPropertyChanged)));

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ObservableCollection<XCompilerMessage> XCompilerMessages
        {
            get { return (ObservableCollection<XCompilerMessage>)GetValue(XCompilerMessagesProperty); }
            set { SetValue(XCompilerMessagesProperty, value); }
        }

        static private void XCompilerMessagesPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            ConfiguratorProject myObj = (ConfiguratorProject)obj;
            myObj.NotifyPropertyChanged("XCompilerMessages");
        }

        public delegate void SetErrorViewerMessagesDelegate(ConfiguratorIO configIO);

        public bool IsValidSynch()
        {
            // Generates kbc code for the whole project and compiles it on the calling thread. The
            // messages are copied into XCompilerMessages, and the result is true only when there
            // are none.
            ConfiguratorCodeGenerator mcfg = new ConfiguratorCodeGenerator(this, IncludeInFileAttribute.FileTypeEnum.kbc, true);
            String configCode = mcfg.GetCodeString();

            Compiler myCompiler = new Compiler();
            myCompiler.Compile(configCode, false, false, false, false, "", this.Info, this.ConfiguratorDirectory);
            SetErrorViewMessages(myCompiler);

            return this.XCompilerMessages.Count == 0;
        }

        public bool IsValidSynch(String codeString)
        {
            // Null or empty code counts as valid without compiling, and XCompilerMessages is left
            // untouched in that case.
            if (string.IsNullOrEmpty(codeString))
            {
                return true;
            }

            Compiler myCompiler = new Compiler();
            myCompiler.Compile(codeString, false, false, false, false, "", Info, ConfiguratorDirectory);
            SetErrorViewMessages(myCompiler);

            return this.XCompilerMessages.Count == 0;
        }

        public void ValidateASynch()
        {
            // Code generation runs on the calling thread; only compilation moves to the background
            // worker.
            ConfiguratorCodeGenerator mcfg = new ConfiguratorCodeGenerator(this, IncludeInFileAttribute.FileTypeEnum.kbc, true);
            String configCode = mcfg.GetCodeString();

            ValidateASynchPrivate(configCode);
        }

        public void ValidateASynch(String codeString)
        {
            ValidateASynchPrivate(codeString);
        }

        private void ValidateASynchPrivate(String codeString)
        {
            // All inputs, including a fresh Compiler and the Info snapshot, are read on the
            // calling thread and packed into the argument array, so the worker does not touch
            // project state. Results return through ReportProgress, whose handler runs on the
            // starting thread's synchronization context, such as the WPF dispatcher.
            BackgroundWorker myBackgroundWorker = new BackgroundWorker();
            myBackgroundWorker.WorkerReportsProgress = true;
            myBackgroundWorker.DoWork += new DoWorkEventHandler(backgroundWorker_DoWork);
            myBackgroundWorker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(backgroundWorker_RunWorkerCompleted);
            myBackgroundWorker.ProgressChanged += new ProgressChangedEventHandler(backgroundWorker_ProgressChanged);
            myBackgroundWorker.RunWorkerAsync(new object[] 
            {
                codeString,
                new Compiler(),
                this.Info,
                this.ConfiguratorDirectory
            }
            );
        }

        private void backgroundWorker_DoWork(object sender, DoWorkEventArgs e)
        {
            // Unpacks in the order packed by ValidateASynchPrivate: index 0 code, 1 compiler, 2
            // info, 3 configurator directory.
            var arg = (Object[])e.Argument;
            var codeString = Convert.ToString(arg[0]);
            var Compiler = (Compiler)arg[1];
            var info = (ConfiguratorInfo)arg[2];
            var configDir = Convert.ToString(arg[3]);

            Compiler.Compile(codeString, false, false, false, false, "", info, configDir);

            //return Compiler as ReportProgress
            BackgroundWorker worker = sender as BackgroundWorker;
            // Reporting progress 100 with the compiler as user state hands the finished compiler
            // back to the starting thread, where backgroundWorker_ProgressChanged updates the
            // messages.
            worker.ReportProgress(100, Compiler);
        }

        private void backgroundWorker_ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            SetErrorViewMessages(e.UserState as Compiler);
        }

        private void backgroundWorker_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }

        // Clears and refills the existing collection instead of replacing it, so bindings to the
        // current XCompilerMessages instance see the update. Each message is matched to an owner
        // from GetAllChildCodeOwners.
        private void SetErrorViewMessages(Compiler compiler)
        {
            //set XCompilerMessages
            XCompilerMessages.Clear();
            foreach (XCompilerMessage msg in compiler.GetCompilerMessagesWithOwnerInformation(GetAllChildCodeOwners()))
            {
                XCompilerMessages.Add(msg);
            }
        }
        #endregion              
    }
}
