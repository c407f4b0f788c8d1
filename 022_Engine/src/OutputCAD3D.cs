/*
 * Holds, for one 3D CAD output of a configurator project, the rule-event hooks raised at each
 * build stage, the script text stored for each hook, and the save, drawing and BOM options written
 * to file. Each hook is a C# event with a Raise method that calls the attached handlers inside a
 * try/catch and reports any exception through KBMessage.ShowError. Each hook also has a string
 * dependency property, and its encoded twin is the form marked for persistence by IncludeInFile.
 * The constructor subscribes to OutputFields, Actions, CADDrawings and m_children so that two tree
 * lists stay rebuilt: Children lists drawings then actions, and HierarchicalChildren lists
 * drawings then output fields. The helper methods at the end build dynamic component,
 * part-or-assembly and custom property fields with this output as parent, or set flags on
 * CADDrawingView fields found by drawing and view name.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Collections.Specialized;
using System.Linq;
using System.Windows;
using System.Windows.Media;
using System.Windows.Controls;
using System.IO;
using System.ComponentModel;
using System.Diagnostics;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace Engine
{
    // ***********************************************************************
    //
    //  G e n e r a t e d     C l a s s     O u t p u t C A D 3 D   (Start)
    //
    // ***********************************************************************
    public class OutputCAD3D: GenericOutput
    {
        
        #region Constructor
        /// <summary>
        /// C# runs field initializers before the base constructor, so m_cadDrawings and m_children
        /// already exist when the handlers below are attached. OutputFields and Actions come from
        /// the base class. Handlers are attached only to the collection instances present at this
        /// point.
        /// </summary>
        public OutputCAD3D(ConfiguratorProject parentConfigurator, string name, OutputType outputType) 
            : base(parentConfigurator, name, outputType)
        {
            // Changes to OutputFields rebuild only HierarchicalChildren, and changes to Actions
            // rebuild only Children; CADDrawings feeds both lists, so its handler rebuilds both.
            OutputFields.CollectionChanged += new NotifyCollectionChangedEventHandler(OutputFields_CollectionChanged);
            Actions.CollectionChanged += new NotifyCollectionChangedEventHandler(Actions_CollectionChanged);

            CADDrawings.CollectionChanged += new NotifyCollectionChangedEventHandler(CADDrawings_CollectionChanged);
            // Every Clear and Add made by RefreshChildren raises this event, which in turn raises
            // PropertyChanged for Children.
            m_children.CollectionChanged += new NotifyCollectionChangedEventHandler(m_children_CollectionChanged);
        }
        #endregion

        //pre-load event rule
        #region OnLoadConfiguration Event

        [RuleEvent("ByRef configurationFilePath As String, ByRef ret As Boolean", "RuleEventOnLoadConfiguration", true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnLoadConfigurationEventHandler OnLoadConfiguration;
        /// <summary>
        /// Both parameters are ref, so a handler can replace the configuration file path and set
        /// ret, and the caller of RaiseOnLoadConfigurationEvent reads those values back after the
        /// call.
        /// </summary>
        public delegate void OnLoadConfigurationEventHandler(ref string configurationFilePath, ref bool ret);
        /// <summary>
        /// With no handler attached, nothing happens and the caller's configurationFilePath and ret
        /// keep the values passed in. Handlers run in attach order. If one throws, the remaining
        /// handlers are skipped and values already written through the ref parameters stay. The
        /// exception is shown to the user instead of being passed to the caller.
        /// </summary>
        public void RaiseOnLoadConfigurationEvent(ref string configurationFilePath, ref bool ret)
        {
            try
            {
                if(OnLoadConfiguration != null)
                {
                    OnLoadConfiguration(ref configurationFilePath, ref ret);
                }
            }
            catch(Exception ex)
            {
                // RuleError is formatted with the output name, the event name and the exception
                // message in that order, so the resource text's placeholders 0, 1 and 2 must
                // follow that order.
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnLoadConfiguration", ex.Message );

                // The dialog offers only an OK button and receives the exception object as well as
                // the text. The method then returns normally, so the caller learns of the failure
                // only through what the ref values hold.
                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        //DependencyProperty encoded property
        #region OnLoadConfigurationCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnLoadConfigurationCode
        {
            get { return (string)GetValue(OnLoadConfigurationCodeProperty); }
            set { SetValue(OnLoadConfigurationCodeProperty, value); }
        }
        /// <summary>
        /// Registered with an empty-string default and a change callback. WPF calls the callback
        /// only when the stored value actually changes, so assigning the same script twice raises
        /// no notification from here.
        /// </summary>
        public static readonly DependencyProperty OnLoadConfigurationCodeProperty =
            DependencyProperty.Register("OnLoadConfigurationCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnLoadConfigurationCodePropertyChanged)));

        /// <summary>
        /// Raises PropertyChanged for both the plain and the encoded name, because
        /// EncodedOnLoadConfigurationCode has no storage of its own and is computed from this
        /// value.
        /// </summary>
        private static void OnLoadConfigurationCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnLoadConfigurationCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnLoadConfigurationCode");
        }
        /// <summary>
        /// The plain script property is marked IncludeInFile None and this one Both, so the script
        /// is written to file only through this encoded form.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnLoadConfigurationCode
        {
            // Encodes on every read; no encoded copy is cached.
            get { return UtilityFunctions.EncodeString(OnLoadConfigurationCode); }
            // The decoded text goes into the plain property, whose change callback already
            // notifies both names when the text differs. The explicit notify afterwards makes sure
            // the encoded name is announced even when the decoded text equals the current script.
            set { OnLoadConfigurationCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnLoadConfigurationCode"); }
        }
        #endregion

        #endregion

        #region OnPreLoadMainComponent Event

        /// <summary>
        /// The first argument spells out the handler's parameters in rule-script syntax and mirrors
        /// the delegate below, one ByRef string, so the two must be changed together. The last
        /// argument is false here, as for every event in this class except OnLoadConfiguration.
        /// </summary>
        [RuleEvent("ByRef componentPath As String", "RuleEventOnPreLoadMainComponent", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnPreLoadMainComponentEventHandler OnPreLoadMainComponent;
        /// <summary>
        /// componentPath is ref, so the caller reads back any path a handler assigns.
        /// </summary>
        public delegate void OnPreLoadMainComponentEventHandler(ref string componentPath);
        /// <summary>
        /// Follows the same pattern as RaiseOnLoadConfigurationEvent: with no handler there is no
        /// effect, and a throwing handler stops the rest and is reported rather than rethrown.
        /// </summary>
        public void RaiseOnPreLoadMainComponentEvent(ref string componentPath)
        {
            try
            {
                if(OnPreLoadMainComponent != null)
                {
                    OnPreLoadMainComponent(ref componentPath);
                }
            }
            catch(Exception ex)
            {
                // The event name in the message is a literal, so renaming the event also means
                // updating this string.
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnPreLoadMainComponent", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnPreLoadMainComponentCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnPreLoadMainComponentCode
        {
            get { return (string)GetValue(OnPreLoadMainComponentCodeProperty); }
            set { SetValue(OnPreLoadMainComponentCodeProperty, value); }
        }
        /// <summary>
        /// Empty-string default; the callback runs only on real changes of the stored script.
        /// </summary>
        public static readonly DependencyProperty OnPreLoadMainComponentCodeProperty =
            DependencyProperty.Register("OnPreLoadMainComponentCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnPreLoadMainComponentCodePropertyChanged)));

        /// <summary>
        /// Both names are notified because the encoded property is derived from this one.
        /// </summary>
        private static void OnPreLoadMainComponentCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnPreLoadMainComponentCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnPreLoadMainComponentCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnPreLoadMainComponentCode
        {
            get { return UtilityFunctions.EncodeString(OnPreLoadMainComponentCode); }
            // An encoded value is decoded into OnPreLoadMainComponentCode first, and then the
            // encoded name is notified once more.
            set { OnPreLoadMainComponentCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnPreLoadMainComponentCode"); }
        }
        #endregion
        #endregion
        
        //start-modifications event rule
        #region OnStartModifyComponents Event

        [RuleEvent("ByRef ret As Boolean", "RuleEventOnStartModifyComponents", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnStartModifyComponentsEventHandler OnStartModifyComponents;
        /// <summary>
        /// ret is the only parameter and is ref. The caller supplies its starting value and reads
        /// back whatever the last handler to run left in it.
        /// </summary>
        public delegate void OnStartModifyComponentsEventHandler(ref bool ret);
        /// <summary>
        /// If a handler sets ret and then throws, the value it set remains, because the ref write
        /// has already happened before the catch.
        /// </summary>
        public void RaiseOnStartModifyComponentsEvent(ref bool ret)
        {
            try
            {
                if(OnStartModifyComponents != null)
                {
                    OnStartModifyComponents(ref ret);
                }
            }
            catch(Exception ex)
            {
                // The literal event name identifies which hook failed in the shown message.
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnStartModifyComponents", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnStartModifyComponentsCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnStartModifyComponentsCode
        {
            get { return (string)GetValue(OnStartModifyComponentsCodeProperty); }
            set { SetValue(OnStartModifyComponentsCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnStartModifyComponents with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnStartModifyComponentsCodeProperty =
            DependencyProperty.Register("OnStartModifyComponentsCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnStartModifyComponentsCodePropertyChanged)));

        /// <summary>
        /// Keeps bindings on the plain and encoded script names in step after every actual change.
        /// </summary>
        private static void OnStartModifyComponentsCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnStartModifyComponentsCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnStartModifyComponentsCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnStartModifyComponentsCode
        {
            get { return UtilityFunctions.EncodeString(OnStartModifyComponentsCode); }
            // Decoding goes through the plain property so its change callback fires, followed by
            // one more notification for the encoded name.
            set { OnStartModifyComponentsCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnStartModifyComponentsCode"); }
        }
        #endregion
        #endregion
        
        #region OnEndModifyComponents Event

        /// <summary>
        /// An empty parameter string matches the parameterless delegate below.
        /// </summary>
        [RuleEvent("", "RuleEventOnEndModifyComponents", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnEndModifyComponentsEventHandler OnEndModifyComponents;
        /// <summary>
        /// Nothing is passed in or out, so handlers can act only on shared state, and a failure
        /// shows up only as the error dialog.
        /// </summary>
        public delegate void OnEndModifyComponentsEventHandler();
        /// <summary>
        /// With no subscribers the call is a no-op; a throwing handler is reported and later
        /// handlers are skipped.
        /// </summary>
        public void RaiseOnEndModifyComponentsEvent()
        {
            try
            {
                if(OnEndModifyComponents != null)
                {
                    OnEndModifyComponents();
                }
            }
            catch(Exception ex)
            {
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnEndModifyComponents", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnEndModifyComponentsCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnEndModifyComponentsCode
        {
            get { return (string)GetValue(OnEndModifyComponentsCodeProperty); }
            set { SetValue(OnEndModifyComponentsCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnEndModifyComponents with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnEndModifyComponentsCodeProperty =
            DependencyProperty.Register("OnEndModifyComponentsCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnEndModifyComponentsCodePropertyChanged)));

        /// <summary>
        /// Announces the plain and the derived encoded name together.
        /// </summary>
        private static void OnEndModifyComponentsCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnEndModifyComponentsCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnEndModifyComponentsCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnEndModifyComponentsCode
        {
            get { return UtilityFunctions.EncodeString(OnEndModifyComponentsCode); }
            // The decoded text replaces the script, and the encoded name is notified even when the
            // text did not change.
            set { OnEndModifyComponentsCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnEndModifyComponentsCode"); }
        }
        #endregion
        #endregion

        #region OnStartModifyFeatures Event

        /// <summary>
        /// ByRef ret As Boolean matches the single ref bool of the delegate below; both must change
        /// together.
        /// </summary>
        [RuleEvent("ByRef ret As Boolean", "RuleEventOnStartModifyFeatures", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnStartModifyFeaturesEventHandler OnStartModifyFeatures;
        public delegate void OnStartModifyFeaturesEventHandler(ref bool ret);
        /// <summary>
        /// The caller's ret survives untouched when no handler is attached; otherwise the last
        /// handler that ran decides its value.
        /// </summary>
        public void RaiseOnStartModifyFeaturesEvent(ref bool ret)
        {
            try
            {
                if(OnStartModifyFeatures != null)
                {
                    OnStartModifyFeatures(ref ret);
                }
            }
            catch(Exception ex)
            {
                // Error text carries this output's Name and the literal event name, followed by
                // the exception message.
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnStartModifyFeatures", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnStartModifyFeaturesCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnStartModifyFeaturesCode
        {
            get { return (string)GetValue(OnStartModifyFeaturesCodeProperty); }
            set { SetValue(OnStartModifyFeaturesCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnStartModifyFeatures with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnStartModifyFeaturesCodeProperty =
            DependencyProperty.Register("OnStartModifyFeaturesCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnStartModifyFeaturesCodePropertyChanged)));

        /// <summary>
        /// Both names are notified because the encoded property reads this one.
        /// </summary>
        private static void OnStartModifyFeaturesCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnStartModifyFeaturesCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnStartModifyFeaturesCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnStartModifyFeaturesCode
        {
            get { return UtilityFunctions.EncodeString(OnStartModifyFeaturesCode); }
            // Restores the plain script from its encoded form, then notifies the encoded name.
            set { OnStartModifyFeaturesCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnStartModifyFeaturesCode"); }
        }
        #endregion
        #endregion

        #region OnEndModifyFeatures Event

        /// <summary>
        /// Parameterless hook; the empty signature string must stay in step with the delegate
        /// below.
        /// </summary>
        [RuleEvent("", "RuleEventOnEndModifyFeatures", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnEndModifyFeaturesEventHandler OnEndModifyFeatures;
        public delegate void OnEndModifyFeaturesEventHandler();
        /// <summary>
        /// Runs attached handlers once. Any exception is caught and shown, so this call never
        /// throws to its caller.
        /// </summary>
        public void RaiseOnEndModifyFeaturesEvent()
        {
            try
            {
                if(OnEndModifyFeatures != null)
                {
                    OnEndModifyFeatures();
                }
            }
            catch(Exception ex)
            {
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnEndModifyFeatures", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnEndModifyFeaturesCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnEndModifyFeaturesCode
        {
            get { return (string)GetValue(OnEndModifyFeaturesCodeProperty); }
            set { SetValue(OnEndModifyFeaturesCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnEndModifyFeatures with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnEndModifyFeaturesCodeProperty =
            DependencyProperty.Register("OnEndModifyFeaturesCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnEndModifyFeaturesCodePropertyChanged)));

        /// <summary>
        /// Notifies the plain name and the encoded name derived from it.
        /// </summary>
        private static void OnEndModifyFeaturesCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnEndModifyFeaturesCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnEndModifyFeaturesCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnEndModifyFeaturesCode
        {
            get { return UtilityFunctions.EncodeString(OnEndModifyFeaturesCode); }
            // Decoding into the plain property triggers its callback when the text differs, and
            // the encoded name is notified regardless.
            set { OnEndModifyFeaturesCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnEndModifyFeaturesCode"); }
        }
        #endregion
        #endregion

        #region OnStartModifyDimensions Event

        /// <summary>
        /// ByRef ret As Boolean mirrors the delegate's single ref bool.
        /// </summary>
        [RuleEvent("ByRef ret As Boolean", "RuleEventOnStartModifyDimensions", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnStartModifyDimensionsEventHandler OnStartModifyDimensions;
        public delegate void OnStartModifyDimensionsEventHandler(ref bool ret);
        /// <summary>
        /// ret flows both ways: the caller's value goes in, and any handler's assignment comes back
        /// out, including assignments made before a handler threw.
        /// </summary>
        public void RaiseOnStartModifyDimensionsEvent(ref bool ret)
        {
            try
            {
                if(OnStartModifyDimensions != null)
                {
                    OnStartModifyDimensions(ref ret);
                }
            }
            catch(Exception ex)
            {
                // The message identifies the output by Name and the hook by the literal event
                // name.
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnStartModifyDimensions", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnStartModifyDimensionsCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnStartModifyDimensionsCode
        {
            get { return (string)GetValue(OnStartModifyDimensionsCodeProperty); }
            set { SetValue(OnStartModifyDimensionsCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnStartModifyDimensions with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnStartModifyDimensionsCodeProperty =
            DependencyProperty.Register("OnStartModifyDimensionsCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnStartModifyDimensionsCodePropertyChanged)));

        /// <summary>
        /// Notifies the plain and the encoded name together.
        /// </summary>
        private static void OnStartModifyDimensionsCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnStartModifyDimensionsCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnStartModifyDimensionsCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnStartModifyDimensionsCode
        {
            get { return UtilityFunctions.EncodeString(OnStartModifyDimensionsCode); }
            // The encoded value is decoded into the plain script, then the encoded name is
            // notified once more.
            set { OnStartModifyDimensionsCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnStartModifyDimensionsCode"); }
        }
        #endregion
        #endregion

        #region OnEndModifyDimensions Event

        /// <summary>
        /// Empty signature string for a parameterless hook.
        /// </summary>
        [RuleEvent("", "RuleEventOnEndModifyDimensions", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnEndModifyDimensionsEventHandler OnEndModifyDimensions;
        public delegate void OnEndModifyDimensionsEventHandler();
        /// <summary>
        /// The handler list is invoked once; an exception in one handler stops the list and is
        /// shown to the user.
        /// </summary>
        public void RaiseOnEndModifyDimensionsEvent()
        {
            try
            {
                if(OnEndModifyDimensions != null)
                {
                    OnEndModifyDimensions();
                }
            }
            catch(Exception ex)
            {
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnEndModifyDimensions", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnEndModifyDimensionsCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnEndModifyDimensionsCode
        {
            get { return (string)GetValue(OnEndModifyDimensionsCodeProperty); }
            set { SetValue(OnEndModifyDimensionsCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnEndModifyDimensions with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnEndModifyDimensionsCodeProperty =
            DependencyProperty.Register("OnEndModifyDimensionsCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnEndModifyDimensionsCodePropertyChanged)));

        /// <summary>
        /// Notifies both names because the encoded property is computed from this one.
        /// </summary>
        private static void OnEndModifyDimensionsCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnEndModifyDimensionsCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnEndModifyDimensionsCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnEndModifyDimensionsCode
        {
            get { return UtilityFunctions.EncodeString(OnEndModifyDimensionsCode); }
            // Decodes into the plain script and then announces the encoded name.
            set { OnEndModifyDimensionsCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnEndModifyDimensionsCode"); }
        }
        #endregion
        #endregion

        #region OnStartModifyLibFeatures Event

        /// <summary>
        /// ByRef ret As Boolean mirrors the delegate's single ref bool.
        /// </summary>
        [RuleEvent("ByRef ret As Boolean", "RuleEventOnStartModifyLibFeatures", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnStartModifyLibFeaturesEventHandler OnStartModifyLibFeatures;
        public delegate void OnStartModifyLibFeaturesEventHandler(ref bool ret);
        /// <summary>
        /// With no handler attached, ret comes back exactly as passed in. A throwing handler is
        /// reported and not rethrown.
        /// </summary>
        public void RaiseOnStartModifyLibFeaturesEvent(ref bool ret)
        {
            try
            {
                if(OnStartModifyLibFeatures != null)
                {
                    OnStartModifyLibFeatures(ref ret);
                }
            }
            catch(Exception ex)
            {
                // Literal event name in the message; keep it equal to the event's name.
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnStartModifyLibFeatures", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnStartModifyLibFeaturesCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnStartModifyLibFeaturesCode
        {
            get { return (string)GetValue(OnStartModifyLibFeaturesCodeProperty); }
            set { SetValue(OnStartModifyLibFeaturesCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnStartModifyLibFeatures with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnStartModifyLibFeaturesCodeProperty =
            DependencyProperty.Register("OnStartModifyLibFeaturesCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnStartModifyLibFeaturesCodePropertyChanged)));

        /// <summary>
        /// Notifies both the plain and the encoded script names.
        /// </summary>
        private static void OnStartModifyLibFeaturesCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnStartModifyLibFeaturesCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnStartModifyLibFeaturesCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnStartModifyLibFeaturesCode
        {
            get { return UtilityFunctions.EncodeString(OnStartModifyLibFeaturesCode); }
            // The encoded text is decoded into the plain property first, then the encoded name is
            // notified.
            set { OnStartModifyLibFeaturesCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnStartModifyLibFeaturesCode"); }
        }
        #endregion
        #endregion

        #region OnModifyLibFeature Event

        /// <summary>
        /// The rule-script type Feature corresponds to the SolidWorks interop Feature in the
        /// delegate below.
        /// </summary>
        [RuleEvent("ByRef libFeat As Feature", "RuleEventOnModifyLibFeature", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnModifyLibFeatureEventHandler OnModifyLibFeature;
        /// <summary>
        /// The parameter is typed to the SolidWorks interop Feature, so this hook only carries
        /// SolidWorks features. Because it is ref, a handler may replace the reference and the
        /// caller receives the new one.
        /// </summary>
        public delegate void OnModifyLibFeatureEventHandler(ref SolidWorks.Interop.sldworks.Feature libFeat);
        /// <summary>
        /// Passes the caller's feature reference to each handler in turn, so a later handler sees
        /// any replacement made by an earlier one.
        /// </summary>
        public void RaiseOnModifyLibFeatureEvent(ref SolidWorks.Interop.sldworks.Feature libFeat)
        {
            try
            {
                if(OnModifyLibFeature != null)
                {
                    OnModifyLibFeature(ref libFeat);
                }
            }
            catch(Exception ex)
            {
                // The message names this output and the OnModifyLibFeature hook, followed by the
                // exception message.
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnModifyLibFeature", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnModifyLibFeatureCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnModifyLibFeatureCode
        {
            get { return (string)GetValue(OnModifyLibFeatureCodeProperty); }
            set { SetValue(OnModifyLibFeatureCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnModifyLibFeature with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnModifyLibFeatureCodeProperty =
            DependencyProperty.Register("OnModifyLibFeatureCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnModifyLibFeatureCodePropertyChanged)));

        /// <summary>
        /// Notifies both names because the encoded property has no storage of its own.
        /// </summary>
        private static void OnModifyLibFeatureCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnModifyLibFeatureCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnModifyLibFeatureCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnModifyLibFeatureCode
        {
            get { return UtilityFunctions.EncodeString(OnModifyLibFeatureCode); }
            // Decodes into the plain script and then notifies the encoded name.
            set { OnModifyLibFeatureCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnModifyLibFeatureCode"); }
        }
        #endregion
        #endregion

        #region OnEndModifyLibFeatures Event

        /// <summary>
        /// Parameterless hook; the empty signature string matches the delegate below.
        /// </summary>
        [RuleEvent("", "RuleEventOnEndModifyLibFeatures", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnEndModifyLibFeaturesEventHandler OnEndModifyLibFeatures;
        public delegate void OnEndModifyLibFeaturesEventHandler();
        /// <summary>
        /// Invokes the handlers once; any exception is caught and shown, and the caller continues
        /// normally.
        /// </summary>
        public void RaiseOnEndModifyLibFeaturesEvent()
        {
            try
            {
                if(OnEndModifyLibFeatures != null)
                {
                    OnEndModifyLibFeatures();
                }
            }
            catch(Exception ex)
            {
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnEndModifyLibFeatures", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnEndModifyLibFeaturesCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnEndModifyLibFeaturesCode
        {
            get { return (string)GetValue(OnEndModifyLibFeaturesCodeProperty); }
            set { SetValue(OnEndModifyLibFeaturesCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnEndModifyLibFeatures with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnEndModifyLibFeaturesCodeProperty =
            DependencyProperty.Register("OnEndModifyLibFeaturesCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnEndModifyLibFeaturesCodePropertyChanged)));

        /// <summary>
        /// Notifies the plain name and the encoded name derived from it.
        /// </summary>
        private static void OnEndModifyLibFeaturesCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnEndModifyLibFeaturesCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnEndModifyLibFeaturesCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnEndModifyLibFeaturesCode
        {
            get { return UtilityFunctions.EncodeString(OnEndModifyLibFeaturesCode); }
            // The decoded text replaces the script, and the encoded name is notified even if
            // unchanged.
            set { OnEndModifyLibFeaturesCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnEndModifyLibFeaturesCode"); }
        }
        #endregion
        #endregion

        #region OnStartModifyDynComponents Event

        /// <summary>
        /// ByRef ret As Boolean matches the delegate's single ref bool.
        /// </summary>
        [RuleEvent("ByRef ret As Boolean", "RuleEventOnStartModifyDynComponents", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnStartModifyDynComponentsEventHandler OnStartModifyDynComponents;
        public delegate void OnStartModifyDynComponentsEventHandler(ref bool ret);
        /// <summary>
        /// ret goes in with the caller's value and comes out with the last handler's assignment. A
        /// throw is shown and not passed on.
        /// </summary>
        public void RaiseOnStartModifyDynComponentsEvent(ref bool ret)
        {
            try
            {
                if(OnStartModifyDynComponents != null)
                {
                    OnStartModifyDynComponents(ref ret);
                }
            }
            catch(Exception ex)
            {
                // The error text combines this output's Name, the literal hook name and the
                // exception message.
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnStartModifyDynComponents", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnStartModifyDynComponentsCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnStartModifyDynComponentsCode
        {
            get { return (string)GetValue(OnStartModifyDynComponentsCodeProperty); }
            set { SetValue(OnStartModifyDynComponentsCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnStartModifyDynComponents with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnStartModifyDynComponentsCodeProperty =
            DependencyProperty.Register("OnStartModifyDynComponentsCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnStartModifyDynComponentsCodePropertyChanged)));

        /// <summary>
        /// Both script names are notified together.
        /// </summary>
        private static void OnStartModifyDynComponentsCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnStartModifyDynComponentsCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnStartModifyDynComponentsCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnStartModifyDynComponentsCode
        {
            get { return UtilityFunctions.EncodeString(OnStartModifyDynComponentsCode); }
            // Decodes into the plain property, then notifies the encoded name.
            set { OnStartModifyDynComponentsCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnStartModifyDynComponentsCode"); }
        }
        #endregion
        #endregion

        #region OnEndModifyDynComponents Event

        /// <summary>
        /// Empty signature string for a parameterless hook.
        /// </summary>
        [RuleEvent("", "RuleEventOnEndModifyDynComponents", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnEndModifyDynComponentsEventHandler OnEndModifyDynComponents;
        public delegate void OnEndModifyDynComponentsEventHandler();
        /// <summary>
        /// Invokes handlers once; a failing handler stops the rest and is reported through
        /// ShowError.
        /// </summary>
        public void RaiseOnEndModifyDynComponentsEvent()
        {
            try
            {
                if(OnEndModifyDynComponents != null)
                {
                    OnEndModifyDynComponents();
                }
            }
            catch(Exception ex)
            {
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnEndModifyDynComponents", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnEndModifyDynComponentsCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnEndModifyDynComponentsCode
        {
            get { return (string)GetValue(OnEndModifyDynComponentsCodeProperty); }
            set { SetValue(OnEndModifyDynComponentsCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnEndModifyDynComponents with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnEndModifyDynComponentsCodeProperty =
            DependencyProperty.Register("OnEndModifyDynComponentsCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnEndModifyDynComponentsCodePropertyChanged)));

        /// <summary>
        /// Notifies the plain and the derived encoded name.
        /// </summary>
        private static void OnEndModifyDynComponentsCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnEndModifyDynComponentsCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnEndModifyDynComponentsCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnEndModifyDynComponentsCode
        {
            get { return UtilityFunctions.EncodeString(OnEndModifyDynComponentsCode); }
            // The encoded value is decoded into the plain script; the encoded name is then
            // notified again.
            set { OnEndModifyDynComponentsCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnEndModifyDynComponentsCode"); }
        }
        #endregion
        #endregion

        #region OnStartModifyFileProperties Event

        /// <summary>
        /// ByRef ret As Boolean matches the delegate's single ref bool.
        /// </summary>
        [RuleEvent("ByRef ret As Boolean", "RuleEventOnStartModifyFileProperties", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnStartModifyFilePropertiesEventHandler OnStartModifyFileProperties;
        public delegate void OnStartModifyFilePropertiesEventHandler(ref bool ret);
        /// <summary>
        /// As with the other start hooks, ret is returned to the caller holding whatever the
        /// handlers wrote before finishing or throwing.
        /// </summary>
        public void RaiseOnStartModifyFilePropertiesEvent(ref bool ret)
        {
            try
            {
                if(OnStartModifyFileProperties != null)
                {
                    OnStartModifyFileProperties(ref ret);
                }
            }
            catch(Exception ex)
            {
                // The literal hook name here must stay equal to the event name.
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnStartModifyFileProperties", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnStartModifyFilePropertiesCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnStartModifyFilePropertiesCode
        {
            get { return (string)GetValue(OnStartModifyFilePropertiesCodeProperty); }
            set { SetValue(OnStartModifyFilePropertiesCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnStartModifyFileProperties with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnStartModifyFilePropertiesCodeProperty =
            DependencyProperty.Register("OnStartModifyFilePropertiesCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnStartModifyFilePropertiesCodePropertyChanged)));

        /// <summary>
        /// Notifies both names because the encoded property reads this one.
        /// </summary>
        private static void OnStartModifyFilePropertiesCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnStartModifyFilePropertiesCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnStartModifyFilePropertiesCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnStartModifyFilePropertiesCode
        {
            get { return UtilityFunctions.EncodeString(OnStartModifyFilePropertiesCode); }
            // Decodes into the plain script and notifies the encoded name.
            set { OnStartModifyFilePropertiesCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnStartModifyFilePropertiesCode"); }
        }
        #endregion
        #endregion

        #region OnModifyFileProperty Event

        /// <summary>
        /// Unlike OnModifyLibFeature, this per-item hook declares no parameters, so the signature
        /// string is empty.
        /// </summary>
        [RuleEvent("", "RuleEventOnModifyFileProperty", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnModifyFilePropertyEventHandler OnModifyFileProperty;
        public delegate void OnModifyFilePropertyEventHandler();
        /// <summary>
        /// No arguments travel in either direction; the only visible outcome of a failure is the
        /// error dialog.
        /// </summary>
        public void RaiseOnModifyFilePropertyEvent()
        {
            try
            {
                if(OnModifyFileProperty != null)
                {
                    OnModifyFileProperty();
                }
            }
            catch(Exception ex)
            {
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnModifyFileProperty", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnModifyFilePropertyCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnModifyFilePropertyCode
        {
            get { return (string)GetValue(OnModifyFilePropertyCodeProperty); }
            set { SetValue(OnModifyFilePropertyCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnModifyFileProperty with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnModifyFilePropertyCodeProperty =
            DependencyProperty.Register("OnModifyFilePropertyCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnModifyFilePropertyCodePropertyChanged)));

        /// <summary>
        /// Notifies the plain and the encoded name together.
        /// </summary>
        private static void OnModifyFilePropertyCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnModifyFilePropertyCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnModifyFilePropertyCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnModifyFilePropertyCode
        {
            get { return UtilityFunctions.EncodeString(OnModifyFilePropertyCode); }
            // The encoded text is decoded into the plain script, then the encoded name is
            // notified.
            set { OnModifyFilePropertyCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnModifyFilePropertyCode"); }
        }
        #endregion
        #endregion

        #region OnEndModifyFileProperties Event

        /// <summary>
        /// Empty signature string for a parameterless hook.
        /// </summary>
        [RuleEvent("", "RuleEventOnEndModifyFileProperties", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnEndModifyFilePropertiesEventHandler OnEndModifyFileProperties;
        public delegate void OnEndModifyFilePropertiesEventHandler();
        /// <summary>
        /// Invokes handlers once; exceptions are shown and not rethrown.
        /// </summary>
        public void RaiseOnEndModifyFilePropertiesEvent()
        {
            try
            {
                if(OnEndModifyFileProperties != null)
                {
                    OnEndModifyFileProperties();
                }
            }
            catch(Exception ex)
            {
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnEndModifyFileProperties", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnEndModifyFilePropertiesCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnEndModifyFilePropertiesCode
        {
            get { return (string)GetValue(OnEndModifyFilePropertiesCodeProperty); }
            set { SetValue(OnEndModifyFilePropertiesCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnEndModifyFileProperties with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnEndModifyFilePropertiesCodeProperty =
            DependencyProperty.Register("OnEndModifyFilePropertiesCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnEndModifyFilePropertiesCodePropertyChanged)));

        /// <summary>
        /// Notifies both names because the encoded property is computed from this value.
        /// </summary>
        private static void OnEndModifyFilePropertiesCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnEndModifyFilePropertiesCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnEndModifyFilePropertiesCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnEndModifyFilePropertiesCode
        {
            get { return UtilityFunctions.EncodeString(OnEndModifyFilePropertiesCode); }
            // Decodes into the plain script and then notifies the encoded name.
            set { OnEndModifyFilePropertiesCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnEndModifyFilePropertiesCode"); }
        }
        #endregion
        #endregion

        ////during each automatic save As if its a component
        #region OnComponentSave Event

        [RuleEvent("ByVal sourcePathWithoutName As String, ByRef pathWithoutName As String, ByRef fileNameWithExt As String, ByRef bAbortSave As Boolean, ByRef bCallDBWcatMaker As Boolean", "RuleEventOnComponentSave", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnComponentSaveEventHandler OnComponentSave;
        /// <summary>
        /// sourcePathWithoutName is passed by value, so a handler can read it but not change it for
        /// the caller. The other four are ref, letting a handler change the target folder and file
        /// name and set the two flags that the caller reads back.
        /// </summary>
        public delegate void OnComponentSaveEventHandler(string sourcePathWithoutName, ref string pathWithoutName, ref string fileNameWithExt, ref bool bAbortSave, ref bool bCallDBWcatMaker);
        /// <summary>
        /// If a handler throws after setting bAbortSave or the target names, those values still
        /// reach the caller, because the writes happened before the catch.
        /// </summary>
        public void RaiseOnComponentSaveEvent(string sourcePathWithoutName, ref string pathWithoutName, ref string fileNameWithExt, ref bool bAbortSave, ref bool bCallDBWcatMaker)
        {
            try
            {
                if(OnComponentSave != null)
                {
                    OnComponentSave(sourcePathWithoutName, ref pathWithoutName, ref fileNameWithExt, ref bAbortSave, ref bCallDBWcatMaker);
                }
            }
            catch(Exception ex)
            {
                // The message names this output and the OnComponentSave hook, followed by the
                // exception text.
                string message = string.Format( Engine.Properties.Resources.RuleError, this.Name, "OnComponentSave", ex.Message );

                Engine.KBMessage.ShowError( message, new string[] { Engine.Properties.Resources.OK }, ex );
            }
        }

        // Encoded DependencyProperty
        #region OnComponentSaveCode encoded property

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [System.ComponentModel.DefaultValue("")]
        public string OnComponentSaveCode
        {
            get { return (string)GetValue(OnComponentSaveCodeProperty); }
            set { SetValue(OnComponentSaveCodeProperty, value); }
        }
        /// <summary>
        /// Stores the script text for OnComponentSave with an empty default.
        /// </summary>
        public static readonly DependencyProperty OnComponentSaveCodeProperty =
            DependencyProperty.Register("OnComponentSaveCode", typeof(string), typeof(OutputCAD3D),
                new PropertyMetadata(""/*default value*/, new PropertyChangedCallback(OnComponentSaveCodePropertyChanged)));

        /// <summary>
        /// Notifies both the plain and the encoded script names.
        /// </summary>
        private static void OnComponentSaveCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputCAD3D outputCAD3D = (OutputCAD3D)obj;
            outputCAD3D.NotifyPropertyChanged("OnComponentSaveCode");
            outputCAD3D.NotifyPropertyChanged("EncodedOnComponentSaveCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [System.ComponentModel.DefaultValue("")]
        public virtual string EncodedOnComponentSaveCode
        {
            get { return UtilityFunctions.EncodeString(OnComponentSaveCode); }
            // Decodes into the plain script and notifies the encoded name, even when the text is
            // unchanged.
            set { OnComponentSaveCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedOnComponentSaveCode"); }
        }
        #endregion
        #endregion

        #region Private Attributes

        /// <summary>
        /// The starting values of these fields must stay equal to the DefaultValue attributes on
        /// their properties, such as true for ModifyDimensionInAllConfig and CloseAllDocs and -1
        /// for BOMNestedLevel.
        /// </summary>
        private string m_newName = "";

        /// <summary>
        /// Most option fields below are public, so code that assigns them directly skips the
        /// PropertyChanged notification that their properties raise. Assign through the properties
        /// when bindings must update.
        /// </summary>
        private string m_partFamilyName = "";

        // Path in which the feature libraries are stored
        public string m_featLibPath = "";

        // Path in which the dynamic components are stored
        private string m_dynCompPath = "";

        // True to modify the selected dimension in all the configurations
        public bool m_modifyDimensionInAllConfig = true;

        // True to log the output
        public bool m_writeLog = false;

        //True to save component image as config image
        public bool m_createCompImage = false;

        //True to generate BOM
        public bool m_createBOM = false;

		// BOM nested level
        public int m_BOMNestedLevel = -1;

        //True to create empty asm
        public bool m_createEmptyAsm = false;

        //True to create empty prt
        public bool m_createEmptyPrt = false;
        
        // True to codify parts and assemblies and to refresh BOMs w/o re-writing all the config
        public bool m_incrementalCodify = false;
        
        // True to hide the cad application
        public bool m_hideCADApplication = false;
        
        // True to close all the documents after the save pass
        public bool m_closeAllDocs = true;
        
        // True to copy all the document referenced in Configurator on a single folder
        public bool m_copyAllComponents = false;

        // True to check in the components on DBWorks
        public bool m_DBWorksIntegration = false;

        private string m_material = "";
        
        /// <summary>
        /// The SaveAsExtensions getter replaces this with a fresh empty collection if it is ever
        /// null.
        /// </summary>
        private ObservableCollection<SaveAsExtension> m_saveAsExtensions = new ObservableCollection<SaveAsExtension>();
        
        private string m_compressExt = "";
        
        /// <summary>
        /// The constructor attaches its CollectionChanged handler to this instance only.
        /// </summary>
        private ObservableCollection<CADDrawing> m_cadDrawings = new ObservableCollection<CADDrawing>();

        /// <summary>
        /// Rebuilt from CADDrawings and Actions by RefreshChildren, and returned by both Children
        /// and Children2.
        /// </summary>
        private ObservableCollection<ITreeviewInterop> m_children = new ObservableCollection<ITreeviewInterop>();
        /// <summary>
        /// Rebuilt from CADDrawings and OutputFields by RefreshHierarchicalChildren.
        /// </summary>
        private ObservableCollectionIHierarchicalObject<IHierarchicalObject> m_hierarchicalChildren = new ObservableCollectionIHierarchicalObject<IHierarchicalObject>();

        #endregion

        #region Properties

        //File name or description to use when saving the file during the first save pass 
        [DefaultValue("")]
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string NewName
        {
            get { return m_newName; }
            set 
            { 
                // Like every simple option property here, this notifies on each assignment, even
                // when the value is unchanged.
                m_newName = value; 
                NotifyPropertyChanged("NewName");
            }
        }

        //Part Family Name of the SolidWorks part to modify during the first save pass
        [IncludeWhenNotUserDefined]
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string PartFamilyName
        {
            get { return m_partFamilyName; }
            set 
            { 
                m_partFamilyName = value; 
                NotifyPropertyChanged("PartFamilyName");
            }
        }

        #region FeatLibPath

        //Folder in which all the feature libraries referenced by the current system are located
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string FeatLibPath
        {
            get { return m_featLibPath; }
            set 
            { 
                m_featLibPath = value; 
                NotifyPropertyChanged("FeatLibPath");
            }
        }
        #endregion

        #region DynCompPath

        //Folder in which all the dynamic components (assemblies or parts) referenced by the current system are located
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string DynCompPath
        {
            get { return m_dynCompPath; }
            set 
            { 
                m_dynCompPath = value; 
                NotifyPropertyChanged("DynCompPath");
            }
        }
        #endregion

        // True to modify the selected dimension in all the configurations
        [DefaultValue(true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool ModifyDimensionInAllConfig
        {
            get { return m_modifyDimensionInAllConfig;}
            set
            {
                m_modifyDimensionInAllConfig = value;
                NotifyPropertyChanged("ModifyDimensionInAllConfig");
            }
        }

        // True to create a log file for an instance of the system
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool WriteLog
        {
            get { return m_writeLog;}
            set
            {
                m_writeLog = value;
                NotifyPropertyChanged("WriteLog");
            }
        }

        //True to save as image components with autocreate config image option not selected
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool CreateComponentImage
        {
            get { return m_createCompImage; }
            set
            {
                m_createCompImage = value;
                NotifyPropertyChanged("CreateComponentImage");
            }
        }

        //True to create BOM
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool CreateBOM
        {
            get { return m_createBOM; }
            set
            {
                m_createBOM = value;
                NotifyPropertyChanged("CreateBOM");
            }
        }
        
		// BOM nested level
        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public int BOMNestedLevel
        {
            get { return m_BOMNestedLevel; }
            set
            {
                // Any int is stored; this setter makes no range check.
                m_BOMNestedLevel = value;
                NotifyPropertyChanged("BOMNestedLevel");
            }
        }

        //True to create empty asm
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool CreateEmptyAsm
        {
            get { return m_createEmptyAsm; }
            set
            {
                m_createEmptyAsm = value;
                NotifyPropertyChanged("CreateEmptyAsm");
            }
        }

        //True to create empty prt
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool CreateEmptyPrt
        {
            get { return m_createEmptyPrt; }
            set
            {
                m_createEmptyPrt = value;
                NotifyPropertyChanged("CreateEmptyPrt");
            }
        }

        // True to codify parts and assemblies and to refresh BOMs w/o re-writing all the config
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool IncrementalCodify
        {
            get { return m_incrementalCodify; }
            set
            {
                m_incrementalCodify = value;
                NotifyPropertyChanged("IncrementalCodify");
            }
        }
        
        // True to hide the cad application
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool HideCADApplication
        {
            get { return m_hideCADApplication; }
            set
            {
                m_hideCADApplication = value;
                NotifyPropertyChanged("HideCADApplication");
            }
        }
        
        // True to close all the documents after the save pass
        [DefaultValue(true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool CloseAllDocs
        {
            get { return m_closeAllDocs; }
            set
            {
                m_closeAllDocs = value;
                NotifyPropertyChanged("CloseAllDocs");
            }
        }
        
        // True to copy all the document referenced in Configurator on a single folder
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool CopyAllComponents
        {
            get { return m_copyAllComponents; }
            set
            {
                m_copyAllComponents = value;
                NotifyPropertyChanged("CopyAllComponents");
            }
        }

        // True to check in the components on DBWorks
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool DBWorksIntegration
        {
            get { return m_DBWorksIntegration; }
            set
            {
                m_DBWorksIntegration = value;
                NotifyPropertyChanged("DBWorksIntegration");
            }
        }

        //Material that must be assigned to all the parts of finished products
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string Material
        {
            get { return m_material; }
            set
            {
                m_material = value;
                NotifyPropertyChanged("Material");
            }
        }
       
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public ObservableCollection<SaveAsExtension> SaveAsExtensions
        {
            get
            {
                // Repairs a null assigned through the setter by creating an empty collection, so
                // readers never get null. The repair raises no notification.
                if(m_saveAsExtensions == null)
                {
                    m_saveAsExtensions = new ObservableCollection<SaveAsExtension>();

                }
                return m_saveAsExtensions;
            }
            set
            {
                // Only swaps the reference and notifies; items are not copied from the old
                // collection.
                m_saveAsExtensions = value;
                NotifyPropertyChanged("SaveAsExtensions");
            }
        }
        
        //Compress extension for all output file
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string CompressExt
        {
            get { return m_compressExt; }
            set
            {
                m_compressExt = value;
                NotifyPropertyChanged("CompressExt");
            }
        }
        
        //This represent a sw drawing
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public ObservableCollection<CADDrawing> CADDrawings
        {
            get { return m_cadDrawings; }
            set
            {
                // Assigning a new collection here does not move the constructor's
                // CollectionChanged handler onto it. Later changes to the new collection therefore
                // neither refresh the child lists nor set ParentOutput, so prefer editing the
                // existing collection.
                m_cadDrawings = value;
                NotifyPropertyChanged("CADDrawings");
            }
        }
        #endregion

        #region ITreeviewInterop overrides

        #region Children
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override object Children
        {
            // Children and Children2 return the same m_children instance.
            get { return m_children; }
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override object Children2
        {
            get { return m_children; }
        }
        #endregion

        #region TreeViewIconSource
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource TreeViewIconSource
        {
            get
            {
                // Builds the icon on every read, passing null and size 16; every subclass shows
                // the same image.
                return UtilityFunctions.GetImageFromConfigurator(null, "SW.gif", 16);
            }
        }
        #endregion

        #region GetContextMenuInfo
        /// <summary>
        /// Starts from the base menu and appends two items. New MenuItem objects and click handlers
        /// are created on each call, so menus from separate calls share nothing.
        /// </summary>
        public override ContextMenuClass GetContextMenuInfo()
        {
            ContextMenuClass contextMenu = base.GetContextMenuInfo();

            MenuItem extraMI = new MenuItem();
            extraMI.Header = Engine.Properties.Resources.SelectOutputFields;
            extraMI.Click += new RoutedEventHandler(SelectOutputFieldsMenuItemClicked);
            contextMenu.ExtraContextItems.Add(extraMI);

            extraMI = new MenuItem();
            extraMI.Header = Engine.Properties.Resources.AddDrawing;
            extraMI.Click += new RoutedEventHandler(AddDrawingMenuItemClicked);
            contextMenu.ExtraContextItems.Add(extraMI);

            return contextMenu;
        }

        public override ContextMenuClass GetContextMenuInfo2()
        {
            // Returns exactly what GetContextMenuInfo builds.
            return GetContextMenuInfo();
        }
        #endregion

        #region SelectOutputFieldsMenuItemClicked
        /// <summary>
        /// Chooses the CAD utility implementation from the runtime type of this output: OutputSW
        /// gets SWUtilities and OutputInventor gets InventorUtilities. Any other subclass hits the
        /// assert in debug builds and returns without opening a window. A missing
        /// ParentConfigurator also returns early.
        /// </summary>
        private void SelectOutputFieldsMenuItemClicked(object sender, System.Windows.RoutedEventArgs e)
        {
            Debug.Assert(ParentConfigurator != null);
            if(ParentConfigurator == null)
                return;

            I3DCADUtilities cadUtilities = null;

            if(this is OutputSW)
            {
                cadUtilities = new SWUtilities();
            }
            else if(this is OutputInventor)
            {
                cadUtilities = new InventorUtilities();
            }
            else
            {
                Debug.Assert(false);
                return;
            }
            CADFieldSelectWindow fieldSelectWin = new CADFieldSelectWindow(ParentConfigurator, this, cadUtilities);
            fieldSelectWin.Topmost = true;
            // ShowDialog blocks until the window closes; Topmost keeps it above other non-topmost
            // windows while open.
            fieldSelectWin.ShowDialog();
        }
        #endregion

        #region AddDrawingMenuItemClicked
        private void AddDrawingMenuItemClicked(object sender, System.Windows.RoutedEventArgs e)
        {
            AddDrawing();
        }

        /// <summary>
        /// The drawing receives this output in its constructor and is then filled with save-as
        /// extensions. Nothing here adds it to CADDrawings directly, and every call passes the same
        /// default name resource.
        /// </summary>
        public void AddDrawing()
        {
            CADDrawing newCADDrawing = new CADDrawing(this, Engine.Properties.Resources.DefaultCADDrawingName);
            newCADDrawing.AddSaveAsExtensions();
        }
        #endregion

        #region HierarchicalChildren
        public override INotifyChildrenChanged HierarchicalChildren
        {
            get { return m_hierarchicalChildren; }
        }
        #endregion
        #endregion

        #region CollectionChanged Event Handlers

        #region OutputFields_CollectionChanged
        /// <summary>
        /// Only the hierarchical list contains output fields, so only it is rebuilt.
        /// </summary>
        private void OutputFields_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            RefreshHierarchicalChildren();

            NotifyPropertyChanged("OutputFields");
        }
        #endregion

        #region Actions_CollectionChanged
        /// <summary>
        /// Only the Children list contains actions, so only it is rebuilt.
        /// </summary>
        private void Actions_CollectionChanged(object sender, System.Collections.Specialized.NotifyCollectionChangedEventArgs e)
        {
            RefreshChildren();

            NotifyPropertyChanged("Actions");
        }
        #endregion
        
        #region CADDrawings_CollectionChanged
        /// <summary>
        /// Newly added drawings get this output as ParentOutput before the lists are rebuilt.
        /// Removed drawings keep whatever ParentOutput they had. On a Reset, such as Clear,
        /// NewItems is null, so nothing is reparented, but both lists are still rebuilt.
        /// </summary>
        private void CADDrawings_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            if(e.NewItems != null && e.NewItems.Count > 0)
            {
                foreach(CADDrawing nextCADDrawing in e.NewItems)
                {
                    nextCADDrawing.ParentOutput = this;
                }
            }
            RefreshChildren();
            RefreshHierarchicalChildren();

            NotifyPropertyChanged("CADDrawings");
        }
        #endregion

        #region m_children_CollectionChanged
        private void m_children_CollectionChanged(object sender, System.Collections.Specialized.NotifyCollectionChangedEventArgs e)
        {
            NotifyPropertyChanged("Children");
        }
        #endregion

        #endregion


        #region RefreshChildren
        /// <summary>
        /// The order is fixed: all drawings first, then all actions, each in collection order.
        /// </summary>
        private void RefreshChildren()
        {
            // Clear raises one Reset and each Add raises one more event. With 2 drawings and 3
            // actions, one rebuild sends 6 Children notifications through
            // m_children_CollectionChanged.
            m_children.Clear();

            foreach(CADDrawing nextCADDrawing in CADDrawings)
            {
                m_children.Add(nextCADDrawing);
            }

            foreach(OutputAction nextOutputAction in Actions)
            {
                m_children.Add(nextOutputAction);
            }
        }
        #endregion

        #region RefreshHierarchicalChildren
        /// <summary>
        /// Drawings come first, then output fields. SuppressChildrenChangedEvents is set before
        /// Clear and reset only after the last Add, so it brackets the whole rebuild.
        /// </summary>
        private void RefreshHierarchicalChildren()
        {
            m_hierarchicalChildren.SuppressChildrenChangedEvents = true;

            m_hierarchicalChildren.Clear();

            foreach(CADDrawing nextCADDrawing in CADDrawings)
            {
                m_hierarchicalChildren.Add(nextCADDrawing);
            }

            foreach(IGenericOutputField nextGenOut in OutputFields)
            {
                m_hierarchicalChildren.Add(nextGenOut);
            }

            m_hierarchicalChildren.SuppressChildrenChangedEvents = false;
        }
        #endregion

        #region Methods
        
        /// <summary>
        /// Builds a dynamic component field with this output as parent and copies every argument
        /// onto it: three assembly plane names, three component plane names, and one aligned flag
        /// and one distance per axis. AddOrReplaceWithPath is set empty and AddOnGUID to the string
        /// form of Guid.Empty. A new GUID is stored as a string in comp.GUID and also returned, so
        /// it can later be passed as IDComp.
        /// </summary>
        public System.Guid AddComponent(string compPath, string compConfig, string compNewName, string plnAsmX, string plnAsmY, string plnAsmZ, string plnCompX, string plnCompY, string plnCompZ, bool alignedX, bool alignedY, bool alignedZ, double distX, double distY, double distZ)
        {
            CADDynamicComponentField comp = new CADDynamicComponentField(this, "");            

            comp.FilePath = compPath;
            comp.PartFamilyName = compConfig;
            comp.NewName = compNewName;
            comp.PlaneX = plnAsmX;
            comp.PlaneY = plnAsmY;
            comp.PlaneZ = plnAsmZ;
            comp.PlaneCompX = plnCompX;
            comp.PlaneCompY = plnCompY;
            comp.PlaneCompZ = plnCompZ;
            comp.AddOrReplaceWithPath = "";
            comp.Mate1Alligned = alignedX;
            comp.Mate2Alligned = alignedY;
            comp.Mate3Alligned = alignedZ;
            comp.Distance1 = distX;
            comp.Distance2 = distY;
            comp.Distance3 = distZ;
            Guid added = Guid.NewGuid();
            comp.GUID = added.ToString();
            comp.AddOnGUID = Guid.Empty.ToString();
            return added;
        }

        /// <summary>
        /// Fills in an empty configuration and new name, all three mates aligned and all distances
        /// 0. For example, AddComponent(p, "X", "Y", "Z", "x", "y", "z") equals the full overload
        /// called with p, "", "", X, Y, Z, x, y, z, true, true, true, 0, 0, 0.
        /// </summary>
        public System.Guid AddComponent(string compPath, string plnAsmX, string plnAsmY, string plnAsmZ, string plnCompX, string plnCompY, string plnCompZ)
        {
            return AddComponent(compPath, "", "", plnAsmX, plnAsmY, plnAsmZ, plnCompX, plnCompY, plnCompZ, true, true, true, 0, 0, 0);
        }

        /// <summary>
        /// Routes to the IDComp form with an empty configuration and new name and zero distances,
        /// keeping the caller's aligned flags.
        /// </summary>
        public Guid AddComponent(string compPath, System.Guid IDComp, string plnAsmX, string plnAsmY, string plnAsmZ, string plnCompX, string plnCompY, string plnCompZ, bool alignedX, bool alignedY, bool alignedZ)
        {
            return AddComponent(compPath, "", "", IDComp, plnAsmX, plnAsmY, plnAsmZ, plnCompX, plnCompY, plnCompZ, alignedX, alignedY, alignedZ, 0, 0, 0);
        }

        /// <summary>
        /// Same as the first full overload, except that AddOnGUID receives IDComp as a string
        /// instead of Guid.Empty.
        /// </summary>
        public System.Guid AddComponent(string compPath, string compConfig, string compNewName, System.Guid IDComp, string plnAsmX, string plnAsmY, string plnAsmZ, string plnCompX, string plnCompY, string plnCompZ, bool alignedX, bool alignedY, bool alignedZ, double distX, double distY, double distZ)
        {
            CADDynamicComponentField comp = new CADDynamicComponentField(this, "");

            comp.FilePath = compPath;
            comp.PartFamilyName = compConfig;
            comp.NewName = compNewName;
            comp.PlaneX = plnAsmX;
            comp.PlaneY = plnAsmY;
            comp.PlaneZ = plnAsmZ;
            comp.PlaneCompX = plnCompX;
            comp.PlaneCompY = plnCompY;
            comp.PlaneCompZ = plnCompZ;
            comp.AddOrReplaceWithPath = "";
            comp.Mate1Alligned = alignedX;
            comp.Mate2Alligned = alignedY;
            comp.Mate3Alligned = alignedZ;
            comp.Distance1 = distX;
            comp.Distance2 = distY;
            comp.Distance3 = distZ;
            Guid added = Guid.NewGuid();
            comp.GUID = added.ToString();
            comp.AddOnGUID = IDComp.ToString();
            return added;
        }
        
        public System.Guid AddComponent(string compPath, System.Guid IDComp, string plnAsmX, string plnAsmY, string plnAsmZ, string plnCompX, string plnCompY, string plnCompZ)
        {
            // Defaults to aligned mates and zero distances, passing IDComp through to AddOnGUID.
            return AddComponent(compPath, "", "", IDComp, plnAsmX, plnAsmY, plnAsmZ, plnCompX, plnCompY, plnCompZ, true, true, true, 0, 0, 0);
        }

        /// <summary>
        /// Records a removal rather than performing one: it creates a CADPartOrAssemblyField with
        /// this parent, the given fullName and IsDeleted set to true.
        /// </summary>
        public void RemoveComponent(string fullName)
        {
            CADPartOrAssemblyField cpa=new CADPartOrAssemblyField(this, "");
            // The name is comp followed by the count GetFields reports for CADPartOrAssemblyField
            // at this moment; if it reports 3, the name becomes comp3.
            cpa.Name="comp"+this.GetFields(FieldTypeEnum.CADPartOrAssemblyField).Count().ToString();
            cpa.FullName = fullName;
            cpa.IsDeleted = true;
        }

        public System.Guid AddComponent2Configurator(string compPath, string IDComp, string plnAsmX, string plnAsmY, string plnAsmZ, string plnCompX, string plnCompY, string plnCompZ)
        {
            // Defaults to an empty configuration and new name, aligned mates and zero distances.
            return AddComponent2Configurator(compPath, "", "", IDComp, plnAsmX, plnAsmY, plnAsmZ, plnCompX, plnCompY, plnCompZ, true, true, true, 0, 0, 0);
        }

        /// <summary>
        /// Looks up a nested configurator by name, case-insensitively through ToLower on both
        /// sides, and takes the first match. If none matches, a modal warning naming IDComp is
        /// shown and Guid.Empty is returned with no field created. Otherwise the field is built as
        /// in AddComponent, but AddOnGUID takes the GUID of the nested configurator's output of
        /// this same OutputType.
        /// </summary>
        public System.Guid AddComponent2Configurator(string compPath, string compConfig, string compNewName, string IDComp, string plnAsmX, string plnAsmY, string plnAsmZ, string plnCompX, string plnCompY, string plnCompZ, bool alignedX, bool alignedY, bool alignedZ, double distX, double distY, double distZ)
        {
            ConfiguratorProject nestedConfiguratorComponent = null;
            foreach(ConfiguratorProject next in ParentConfigurator.NestedConfigurators)
            {
                if(next.Name.ToLower() == IDComp.ToLower())
                {
                    nestedConfiguratorComponent = next;
                    break;
                }
            }
            if(nestedConfiguratorComponent == null)
            {
                //the nested configurator with the selected name is not available
                // show an alert to the user
                CustomMessageBox mb = new CustomMessageBox(string.Format(Engine.Properties.Resources.ConfiguratorNameNotFoundError, IDComp),
                                                            Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning,
                                                            new string[] { Engine.Properties.Resources.OK }, null);
                mb.ShowDialog();
                return Guid.Empty;
            }
            else //nested configurator component found
            {
                CADDynamicComponentField comp = new CADDynamicComponentField(this, "");

                comp.FilePath = compPath;
                comp.PartFamilyName = compConfig;
                comp.NewName = compNewName;
                comp.PlaneX = plnAsmX;
                comp.PlaneY = plnAsmY;
                comp.PlaneZ = plnAsmZ;
                comp.PlaneCompX = plnCompX;
                comp.PlaneCompY = plnCompY;
                comp.PlaneCompZ = plnCompZ;
                comp.AddOrReplaceWithPath = "";
                comp.Mate1Alligned = alignedX;
                comp.Mate2Alligned = alignedY;
                comp.Mate3Alligned = alignedZ;
                comp.Distance1 = distX;
                comp.Distance2 = distY;
                comp.Distance3 = distZ;
                Guid added = Guid.NewGuid();
                comp.GUID = added.ToString();
                // The cast requires that output to be an OutputCAD3D; any other type throws
                // InvalidCastException.
                comp.AddOnGUID = ((OutputCAD3D)nestedConfiguratorComponent.GetOutputType(this.OutputType)).GUID;
                return added;
            }
        }

		// adds a nested system to the current product
        public System.Guid AddNestedConfiguratorComponent(string compName, string plnAsmX, string plnAsmY, string plnAsmZ, string plnCompX, string plnCompY, string plnCompZ)
        {
            // Passes Guid.Empty as addToGUID, with aligned mates and zero distances.
            return AddNestedConfiguratorComponent(compName, Guid.Empty, plnAsmX, plnAsmY, plnAsmZ, plnCompX, plnCompY, plnCompZ, true, true, true, 0, 0, 0);
        }

        // adds a nested system to the current product, with a parametrized distance
        public System.Guid AddNestedConfiguratorComponent(string compName, string plnAsmX, string plnAsmY, string plnAsmZ, string plnCompX, string plnCompY, string plnCompZ, bool alignedX, bool alignedY, bool alignedZ, double distX, double distY, double distZ)
        {
            // Passes Guid.Empty as addToGUID and keeps the caller's alignment and distances.
            return AddNestedConfiguratorComponent(compName, Guid.Empty, plnAsmX, plnAsmY, plnAsmZ, plnCompX, plnCompY, plnCompZ, alignedX, alignedY, alignedZ, distX, distY, distZ);
        }

		// adds a nested system to the current product, with a parametrized distance, and adds the new component to the "comp" having the specified GUID
        public System.Guid AddNestedConfiguratorComponent(string compName, System.Guid addToGUID, string plnAsmX, string plnAsmY, string plnAsmZ, string plnCompX, string plnCompY, string plnCompZ, bool alignedX, bool alignedY, bool alignedZ, double distX, double distY, double distZ)
        {
            //Guid.Empty represents the "invalid" GUID
            Guid nestedCompGUID = Guid.Empty;

            // Uses the same case-insensitive, first-match name lookup as
            // AddComponent2Configurator.
            ConfiguratorProject nestedConfigurator = null;
            foreach(ConfiguratorProject next in ParentConfigurator.NestedConfigurators)
            {
                if(next.Name.ToLower() == compName.ToLower())
                {
                    nestedConfigurator = next;
                    break;
                }
            }
            if(nestedConfigurator == null)
            {
                //the nested configurator with the selected name is not available
                // show an alert to the user
                CustomMessageBox mb = new CustomMessageBox(string.Format(Engine.Properties.Resources.ConfiguratorNameNotFoundError, compName),
                                                            Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning,
                                                            new string[] { Engine.Properties.Resources.OK }, null);
                mb.ShowDialog();
                // Returns the still-unset nestedCompGUID after the user closes the warning.
                return nestedCompGUID;
            }
            else //nested configurator component found
            {
                //some cast-fu - get the current product components and add the nested
                //  configurator as a dynamic component
                OutputCAD3D outputWithNestedComp = (OutputCAD3D)nestedConfigurator.GetOutputType(this.OutputType);
                // If the nested configurator has no output of this type, the block is skipped and
                // the initial Guid.Empty is returned without any dialog.
                if(outputWithNestedComp != null)
                {
                    //we have got the component - now configure the dynamic component properties
                    // needed for its proper placement in the current product and add it in the
                    // parent configurator
                    CADDynamicComponentField dynComp = new CADDynamicComponentField(this, "");
                    // Unlike AddComponent, no FilePath, PartFamilyName or NewName is set; the
                    // component is tied to the nested output through ReferencedOutput instead.
                    dynComp.ReferencedOutput = outputWithNestedComp;
                    dynComp.PlaneX = plnAsmX;
                    dynComp.PlaneY = plnAsmY;
                    dynComp.PlaneZ = plnAsmZ;
                    dynComp.PlaneCompX = plnCompX;
                    dynComp.PlaneCompY = plnCompY;
                    dynComp.PlaneCompZ = plnCompZ;
                    dynComp.AddOrReplaceWithPath = "";
                    dynComp.Mate1Alligned = alignedX;
                    dynComp.Mate2Alligned = alignedY;
                    dynComp.Mate3Alligned = alignedZ;
                    dynComp.Distance1 = distX;
                    dynComp.Distance2 = distY;
                    dynComp.Distance3 = distZ;
                    // A new GUID is generated only on this path; both other exits return the
                    // initial Guid.Empty.
                    nestedCompGUID = Guid.NewGuid();
                    dynComp.GUID = nestedCompGUID.ToString();
                    if(addToGUID != Guid.Empty)
                    {
                        dynComp.AddOnGUID = addToGUID.ToString();
                    }
                    else
                    {
                        dynComp.AddOnGUID = Guid.Empty.ToString();
                    }
                }
                // return dynamic comp GUID property
                return nestedCompGUID;
            }
        }

        //Create a new CADCUstomProperty and add this to the output
        public void AddCustomProperty(string name, string value, string configuration, string compName)
        {
            // Name and FullName both receive name, configuration goes to PartFamilyName and
            // compName to PartName. The field only receives this output as parent; no collection
            // is touched here.
            CADCustomPropertyField cfgProp = new CADCustomPropertyField(this, "");
            cfgProp.Name = name;
            cfgProp.FullName = name;
            cfgProp.Value = value;
            cfgProp.PartFamilyName = configuration;
            cfgProp.PartName = compName;
        }

        //Create a new CADCUstomProperty and add this to the output
        public void AddCustomProperty(string name, string value)
        {
            // Uses an empty configuration and component name.
            AddCustomProperty(name, value, "","");
        }

        //Create a new CADCUstomProperty and add this to the output
        public void AddCustomProperty(string name, string value, string configuration)
        {
            // Uses an empty component name.
            AddCustomProperty(name, value, configuration, "");
        }

        //Enable the automatic dimensioning of the projected view named viewName in the CADDrawing drwName
        public void AutoDimensionView(string drwName, string viewName)
        {
            if(!(String.IsNullOrEmpty(drwName) && String.IsNullOrEmpty(viewName)))
            {
                // Finds drawings whose name matches drwName ignoring case, then their output
                // fields that are CADDrawingView with a matching name. With duplicates, the first
                // match in drawing order, then field order, is used.
                IEnumerable<IGenericOutputField> outFieldResult = from cd in CADDrawings
                                                     where cd.Name.ToLower() == drwName.ToLower()
                                                     from of in cd.OutputFields
                                                     where of is CADDrawingView && of.Name.ToLower() == (viewName == null ? null : viewName.ToLower())
                                                     select of;

                // Count() and First() each run the query. With no match, nothing changes and no
                // message is shown.
                if(outFieldResult.Count() > 0)
                {
                    var newRes = outFieldResult.First();

                    CADDrawingView cdView = (CADDrawingView)newRes;
                    // Only this view's flag changes; other views in the same drawing keep theirs.
                    cdView.AutoDimension = true;
                }
            }
        }

        //Enable the Autosize property of the projected view named viewName in the CADDrawing drwName
        public void AutosizeView(string drwName, string viewName)
        {
            if(!(String.IsNullOrEmpty(drwName) && String.IsNullOrEmpty(viewName)))
            {
                // Uses the same drawing-then-view lookup as AutoDimensionView.
                IEnumerable<IGenericOutputField> outFieldResult = from cd in CADDrawings
                                                     where cd.Name.ToLower() == drwName.ToLower()
                                                     from of in cd.OutputFields
                                                     where of is CADDrawingView && of.Name.ToLower() == (viewName == null ? null : viewName.ToLower())
                                                     select of;

                if(outFieldResult.Count() > 0)
                {
                    var newRes = outFieldResult.First();

                    CADDrawingView cdView = (CADDrawingView)newRes;
                    // Only the first matching view gets Autosize set.
                    cdView.Autosize = true;
                }
            }
        }

        //Set the numerator and denominator components of the scale of the projected view named viewName in the CADDrawing named drwName
        public void SetViewScale(string drwName, string viewName, double numerator, double denominator)
        {
            // Skips the call when viewName is null or empty or when either scale part is 0, so a
            // zero denominator is never stored.
            if(!(String.IsNullOrEmpty(viewName) || numerator == 0 || denominator == 0))
            {
                // drwName is compared through ToLower, like the view name.
                IEnumerable<IGenericOutputField> outFieldResult = from cd in CADDrawings
                                                     where cd.Name.ToLower() == drwName.ToLower()
                                                     from of in cd.OutputFields
                                                     where of is CADDrawingView && of.Name.ToLower() == viewName.ToLower()
                                                     select of;

                if(outFieldResult.Count() > 0)
                {
                    var newRes = outFieldResult.First();

                    CADDrawingView cdView = (CADDrawingView)newRes;
                    // Both parts are stored as given: SetViewScale(d, v, 1, 2) stores numerator 1
                    // and denominator 2. Negative values are not rejected.
                    cdView.ScaleNumerator = numerator;
                    cdView.ScaleDenominator = denominator;
                }
            }
        }

        //Add a part or assembly (fileName) to the product and positioning it in (x,y,z)
        public void AddAndPosComponent(string compPath, string compNewName, string compConfig, double xPos, double yPos, double zPos, double xAngle, double yAngle, double zAngle)
        {
            // Places the component by absolute position and three angles instead of plane mates,
            // and sets NoMates. No GUID or AddOnGUID is assigned and nothing is returned to the
            // caller.
            CADDynamicComponentField dynComp = new CADDynamicComponentField(this, "");
            
            dynComp.FilePath = compPath;
            // A null configuration or new name becomes an empty string; compPath is stored as
            // given.
            if(compConfig == null)
            {
                dynComp.PartFamilyName = "";
            }
            else
            {
                dynComp.PartFamilyName = compConfig;
            }
            if(compNewName == null)
            {
                dynComp.NewName = "";
            }
            else
            {
                dynComp.NewName = compNewName;
            }
            dynComp.XPos = xPos;
            dynComp.YPos = yPos;
            dynComp.ZPos = zPos;
            dynComp.XAngle = xAngle;
            dynComp.YAngle = yAngle;
            dynComp.ZAngle = zAngle;
            dynComp.NoMates = true;
        }

        //Add a part or assembly (fileName) to the product and positioning it in (x,y,z)
        public void AddAndPosComponent(string compPath, double xPos, double yPos, double zPos, double xAngle, double yAngle, double zAngle)
        {
            // Passes an empty new name and configuration. The order here is path, new name,
            // configuration, unlike AddComponent, which takes the configuration before the new
            // name.
            AddAndPosComponent(compPath, "", "", xPos, yPos, zPos, xAngle, yAngle, zAngle);
        }

        //Replace a part or assembly (toReplace) with a new one (fileName). Also the Part Family Name and the New Name can be specified
        public void ReplaceComponent(string toReplace, string replaceWithPath, string partFamily, string newName)
        {
            // FilePath holds the component to replace and AddOrReplaceWithPath the replacement,
            // whereas the Add methods leave AddOrReplaceWithPath empty. A GUID is generated and
            // stored but not returned, and null partFamily or newName values pass straight
            // through.
            CADDynamicComponentField dynComp = new CADDynamicComponentField(this, "");
            dynComp.FilePath = toReplace;
            dynComp.PartFamilyName = partFamily;
            dynComp.NewName = newName;
            dynComp.AddOrReplaceWithPath = replaceWithPath;
            Guid added = Guid.NewGuid();
            dynComp.GUID = added.ToString();
            dynComp.AddOnGUID = Guid.Empty.ToString();
        }

        //Replace a part or assembly (toReplace) with a new one (fileName)
        public void ReplaceComponent(string toReplace, string replaceWithPath)
        {
            // Uses an empty part family name and new name.
            ReplaceComponent(toReplace, replaceWithPath, "", "");
        }
        #endregion

        #region AddSaveAsExtensions
        public void AddSaveAsExtensions()
        {
            // Appends every extension from FileExtensions.GetSWSaveAsExtensions without checking
            // for existing entries, so a second call duplicates them. Going through the
            // SaveAsExtensions getter means a null collection is replaced first.
            foreach(SaveAsExtension nextExt in FileExtensions.GetSWSaveAsExtensions())
            {
                SaveAsExtensions.Add(nextExt);
            }
        }
        #endregion

    }
    // ***********************************************************************
    //
    //  G e n e r a t e d     C l a s s     O u t p u t C A D 3 D   (End)
    //
    // ***********************************************************************

}
