/*
 * Holds the AutoCAD drawing output of a configurator project: the rule code for each drawing step,
 * the options for closing documents and hiding AutoCAD, and helper calls that rules use to queue
 * dimensions, layers, dynamic blocks, block arrays and text. Every step uses the same pattern.
 * There is a public event that rule handlers attach to, a Raise method that invokes them, and the
 * rule's source text kept as a dependency property. That text has an encoded twin, and the twin is
 * what gets written to file. The helper methods only build field objects bound to this output and
 * set their values. The context menu's picker keeps OutputFields in step with the parameters the
 * user marks for capture.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Security.AccessControl;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Windows.Media.Imaging;
using Engine.Properties;
using Microsoft.Win32;

namespace Engine
{
    /// <summary>
    /// Output kind for AutoCAD drawings; it adds the drawing-step events and the drawing helpers to
    /// what GenericOutput provides.
    /// </summary>
    public class OutputAutoCad : GenericOutput
    {
        /// <summary>
        /// Passes OutputType.OutputACAD so the base class records which kind of output this is.
        /// </summary>
        public OutputAutoCad(ConfiguratorProject parentConfiguratorProject, string name)
            : base(parentConfiguratorProject, name, OutputType.OutputACAD)
        { }

        #region External Events

        /// <summary>
        /// The first attribute argument repeats the delegate's parameter list in Visual Basic
        /// syntax. The ByRef entries match the ref parameters, which is how rule code hands values
        /// back to the caller.
        /// </summary>
        [RuleEvent("ByRef configurationFilePath As String, ByRef ret As Boolean", "RuleEventOutputAutoCadOnLoadConfiguration", true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnLoadConfigurationEventHandler OnLoadConfiguration;

        public delegate void OnLoadConfigurationEventHandler(ref string configurationFilePath, ref bool ret);

        /// <summary>
        /// A handler can change configurationFilePath and ret through the ref parameters. An
        /// exception is caught and shown as an error dialog, not rethrown, so the caller carries
        /// on. Any value the handler wrote before throwing stays in place, because writes to a ref
        /// parameter take effect at once. If several handlers are attached and one throws, the
        /// handlers after it do not run.
        /// </summary>
        public void RaiseOnLoadConfigurationEvent(ref string configurationFilePath, ref bool ret)
        {
            try
            {
                // With no handler attached, both ref arguments come back exactly as the caller
                // passed them.
                if (null != OnLoadConfiguration)
                    OnLoadConfiguration(ref configurationFilePath, ref ret);
            }
            catch (Exception e)
            {
                // The message is filled from the RuleError resource with this output's name, the
                // event name and the exception text, in that order.
                string message = string.Format(Properties.Resources.RuleError, Name, "OnLoadConfiguration", e.Message);
                KBMessage.ShowError(message, new string[] { Properties.Resources.OK }, e);
            }
        }

        /// <summary>
        /// The default of "" means the code reads as an empty string, never null, until it is first
        /// set. WPF calls the change callback only when the effective value actually changes.
        /// </summary>
        public static readonly DependencyProperty OnLoadConfigurationCodeProperty =
            DependencyProperty.Register("OnLoadConfigurationCode", typeof(string), typeof(OutputAutoCad), new PropertyMetadata("", OnLoadConfigurationCodePropertyChanged));

        /// <summary>
        /// Not written to file as plain text; EncodedOnLoadConfigurationCode below is the persisted
        /// form of the same value.
        /// </summary>
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string OnLoadConfigurationCode
        {
            get
            {
                return (string)GetValue(OnLoadConfigurationCodeProperty);
            }
            set
            {
                SetValue(OnLoadConfigurationCodeProperty, value);
            }
        }
        /// <summary>
        /// Raises change notices for both the plain and the encoded name, so bindings to either
        /// view of the code refresh together.
        /// </summary>
        private static void OnLoadConfigurationCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var output = (OutputAutoCad)obj;
            output.NotifyPropertyChanged("OnLoadConfigurationCode");
            output.NotifyPropertyChanged("EncodedOnLoadConfigurationCode");
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public virtual string EncodedOnLoadConfigurationCode
        {
            get
            {
                return UtilityFunctions.EncodeString(OnLoadConfigurationCode);
            }
            set
            {
                OnLoadConfigurationCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnLoadConfigurationCode");
            }
        }


        /// <summary>
        /// Runs before the template is loaded; a handler may replace templatePath through the ref
        /// parameter.
        /// </summary>
        [RuleEvent("ByRef templatePath As String", "RuleEventOutputAutoCadOnPreLoadTemplate", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnPreLoadTemplateEventHandler OnPreLoadTemplate;

        public delegate void OnPreLoadTemplateEventHandler(ref string templatePath);

        /// <summary>
        /// templatePath is returned unchanged when no handler is attached, or when the handler
        /// throws before assigning to it.
        /// </summary>
        public void RaiseOnPreLoadTemplateEvent(ref string templatePath)
        {
            try
            {
                if (null != OnPreLoadTemplate)
                    OnPreLoadTemplate(ref templatePath);
            }
            catch (Exception e)
            {
                string message = string.Format(Properties.Resources.RuleError, Name, "OnPreLoadTemplate", e.Message);
                KBMessage.ShowError(message, new string[] { Properties.Resources.OK }, e);
            }
        }

        /// <summary>
        /// Holds the rule source for the pre-load-template step. Its default is "" and its callback
        /// is OnPreLoadTemplateCodePropertyChanged.
        /// </summary>
        public static readonly DependencyProperty OnPreLoadTemplateCodeProperty =
            DependencyProperty.Register("OnPreLoadTemplateCode", typeof(string), typeof(OutputAutoCad), new PropertyMetadata("", OnPreLoadTemplateCodePropertyChanged));

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string OnPreLoadTemplateCode
        {
            get
            {
                return (string)GetValue(OnPreLoadTemplateCodeProperty);
            }
            set
            {
                SetValue(OnPreLoadTemplateCodeProperty, value);
            }
        }
        private static void OnPreLoadTemplateCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var output = (OutputAutoCad)obj;
            output.NotifyPropertyChanged("OnPreLoadTemplateCode");
            output.NotifyPropertyChanged("EncodedOnPreLoadTemplateCode");
        }

        /// <summary>
        /// Persisted form of OnPreLoadTemplateCode, encoded when read and decoded when assigned.
        /// </summary>
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public virtual string EncodedOnPreLoadTemplateCode
        {
            get
            {
                return UtilityFunctions.EncodeString(OnPreLoadTemplateCode);
            }
            set
            {
                OnPreLoadTemplateCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnPreLoadTemplateCode");
            }
        }

        /// <summary>
        /// Raised at the start of block editing; handlers report back through the ref Boolean ret.
        /// </summary>
        [RuleEvent("ByRef ret As Boolean", "RuleEventOnStartModifyBlocks", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnStartModifyBlocksEventHandler OnStartModifyBlocks;

        public delegate void OnStartModifyBlocksEventHandler(ref bool ret);

        /// <summary>
        /// ret keeps the caller's value unless a handler assigns it; a failing handler is reported
        /// as an error, not passed up to the caller.
        /// </summary>
        public void RaiseOnStartModifyBlocksEvent(ref bool ret)
        {
            try
            {
                if (OnStartModifyBlocks != null)
                    OnStartModifyBlocks(ref ret);
            }
            catch (Exception e)
            {
                string message = string.Format(Properties.Resources.RuleError, Name, "OnStartModifyBlocks", e.Message);
                KBMessage.ShowError(message, new string[] { Properties.Resources.OK }, e);
            }
        }

        /// <summary>
        /// Holds the rule source for the start-of-block-editing step.
        /// </summary>
        public static readonly DependencyProperty OnStartModifyBlocksCodeProperty =
            DependencyProperty.Register("OnStartModifyBlocksCode", typeof(string), typeof(OutputAutoCad), new PropertyMetadata("", OnStartModifyBlocksCodePropertyChanged));

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string OnStartModifyBlocksCode
        {
            get
            {
                return (string)GetValue(OnStartModifyBlocksCodeProperty);
            }
            set
            {
                SetValue(OnStartModifyBlocksCodeProperty, value);
            }
        }

        /// <summary>
        /// Keeps the plain and encoded names notified together, as the other code callbacks do.
        /// </summary>
        private static void OnStartModifyBlocksCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputAutoCad output = (OutputAutoCad)obj;
            output.NotifyPropertyChanged("OnStartModifyBlocksCode");
            output.NotifyPropertyChanged("EncodedOnStartModifyBlocksCode");
        }

        /// <summary>
        /// Persisted form of OnStartModifyBlocksCode; the setter decodes its value before storing
        /// it.
        /// </summary>
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public virtual string EncodedOnStartModifyBlocksCode
        {
            get
            {
                return UtilityFunctions.EncodeString(OnStartModifyBlocksCode);
            }
            set
            {
                OnStartModifyBlocksCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnStartModifyBlocksCode");
            }
        }


        /// <summary>
        /// Takes no parameters, so a handler can return nothing to the caller through this event.
        /// </summary>
        [RuleEvent("", "RuleEventOnModifyBlock", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnModifyBlockEventHandler OnModifyBlock;

        public delegate void OnModifyBlockEventHandler();

        /// <summary>
        /// Invokes the block-edit handlers, and catches and reports any exception they throw.
        /// </summary>
        public void RaiseOnModifyBlockEvent()
        {
            try
            {
                if (OnModifyBlock != null)
                    OnModifyBlock();
            }
            catch (Exception e)
            {
                string message = string.Format(Properties.Resources.RuleError, Name, "OnModifyBlock", e.Message);
                KBMessage.ShowError(message, new string[] { Resources.OK }, e);
            }
        }

        /// <summary>
        /// Holds the rule source for the per-block edit step.
        /// </summary>
        public static readonly DependencyProperty OnModifyBlockCodeProperty =
            DependencyProperty.Register("OnModifyBlockCode", typeof(string), typeof(OutputAutoCad), new PropertyMetadata("", OnModifyBlockCodePropertyChanged));

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string OnModifyBlockCode
        {
            get
            {
                return (string)GetValue(OnModifyBlockCodeProperty);
            }
            set
            {
                SetValue(OnModifyBlockCodeProperty, value);
            }
        }
        private static void OnModifyBlockCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var output = (OutputAutoCad)obj;
            output.NotifyPropertyChanged("OnModifyBlockCode");
            output.NotifyPropertyChanged("EncodedOnModifyBlockCode");
        }
        /// <summary>
        /// Persisted form of OnModifyBlockCode; it is read and written in encoded form only.
        /// </summary>
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public virtual string EncodedOnModifyBlockCode
        {
            get
            {
                return UtilityFunctions.EncodeString(OnModifyBlockCode);
            }
            set
            {
                OnModifyBlockCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnModifyBlockCode");
            }
        }

        /// <summary>
        /// Raised when block editing ends; like OnModifyBlock it has no parameters.
        /// </summary>
        [RuleEvent("", "RuleEventOnEndModifyBlocks", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnEndModifyBlocksEventHandler OnEndModifyBlocks;

        public delegate void OnEndModifyBlocksEventHandler();

        /// <summary>
        /// Any exception from a handler is shown to the user with the event name OnEndModifyBlocks.
        /// </summary>
        public void RaiseOnEndModifyBlocksEvent()
        {
            try
            {
                if (OnEndModifyBlocks != null)
                    OnEndModifyBlocks();
            }
            catch (Exception e)
            {
                string message = string.Format(Properties.Resources.RuleError, Name, "OnEndModifyBlocks", e.Message);
                KBMessage.ShowError(message, new string[] { Properties.Resources.OK }, e);
            }
        }
        /// <summary>
        /// Holds the rule source for the end-of-block-editing step.
        /// </summary>
        public static readonly DependencyProperty OnEndModifyBlocksCodeProperty =
            DependencyProperty.Register("OnEndModifyBlocksCode", typeof(string), typeof(OutputAutoCad), new PropertyMetadata("", OnEndModifyBlocksCodePropertyChanged));

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string OnEndModifyBlocksCode
        {
            get
            {
                return (string)GetValue(OnEndModifyBlocksCodeProperty);
            }
            set
            {
                SetValue(OnEndModifyBlocksCodeProperty, value);
            }
        }

        private static void OnEndModifyBlocksCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var output = (OutputAutoCad)obj;
            output.NotifyPropertyChanged("OnEndModifyBlocksCode");
            output.NotifyPropertyChanged("EncodedOnEndModifyBlocksCode");
        }

        /// <summary>
        /// Persisted form of OnEndModifyBlocksCode.
        /// </summary>
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public virtual string EncodedOnEndModifyBlocksCode
        {
            get
            {
                return UtilityFunctions.EncodeString(OnEndModifyBlocksCode);
            }
            set
            {
                OnEndModifyBlocksCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnEndModifyBlocksCode");
            }
        }

        /// <summary>
        /// sourcePathWithoutName is passed by value, so changes a handler makes to it never reach
        /// the caller. The other four parameters are ref, which lets a handler redirect the folder
        /// or file name and set bAbortSave and bCallDBWcatMaker.
        /// </summary>
        [RuleEvent("ByVal sourcePathWithoutName As String, ByRef pathWithoutName As String, ByRef fileNameWithExt As String, ByRef bAbortSave As Boolean, ByRef bCallDBWcatMaker As Boolean", "RuleEventOnDrawingSave", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnDrawingSaveEventHandler OnDrawingSave;

        public delegate void OnDrawingSaveEventHandler(string sourcePathWithoutName, ref string pathWithoutName, ref string fileNameWithExt, ref bool bAbortSave, ref bool bCallDBWcatMaker);

        /// <summary>
        /// All ref arguments keep the caller's values when there is no handler. After a handler
        /// throws, they hold whatever it assigned before the exception.
        /// </summary>
        public void RaiseOnDrawingSaveEvent(string sourcePathWithoutName, ref string pathWithoutName, ref string fileNameWithExt, ref bool bAbortSave, ref bool bCallDBWcatMaker)
        {
            try
            {
                if (OnDrawingSave != null)
                    OnDrawingSave(sourcePathWithoutName, ref pathWithoutName, ref fileNameWithExt, ref bAbortSave, ref bCallDBWcatMaker);
            }
            catch (Exception e)
            {
                string message = string.Format(Properties.Resources.RuleError, Name, "OnDrawingSave", e.Message);
                KBMessage.ShowError(message, new string[] { Properties.Resources.OK }, e);
            }
        }

        /// <summary>
        /// Holds the rule source for the drawing-save step.
        /// </summary>
        public static readonly DependencyProperty OnDrawingSaveCodeProperty =
            DependencyProperty.Register("OnDrawingSaveCode", typeof(string), typeof(OutputAutoCad), new PropertyMetadata("", OnDrawingSaveCodePropertyChanged));

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string OnDrawingSaveCode
        {
            get
            {
                return (string)GetValue(OnDrawingSaveCodeProperty);
            }
            set
            {
                SetValue(OnDrawingSaveCodeProperty, value);
            }
        }

        private static void OnDrawingSaveCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            var output = (OutputAutoCad)obj;
            output.NotifyPropertyChanged("OnDrawingSaveCode");
            output.NotifyPropertyChanged("EncodedOnDrawingSaveCode");
        }

        /// <summary>
        /// Persisted form of OnDrawingSaveCode, encoded when read and decoded when assigned.
        /// </summary>
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public virtual string EncodedOnDrawingSaveCode
        {
            get
            {
                return UtilityFunctions.EncodeString(OnDrawingSaveCode);
            }
            set
            {
                OnDrawingSaveCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnDrawingSaveCode");
            }
        }
        #endregion



        /// <summary>
        /// The field starts at true, matching the DefaultValue on CloseAllDocs. Writing the field
        /// directly skips the change notice that the property raises.
        /// </summary>
        public bool m_closeAllDocs = true;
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

        /// <summary>
        /// The field starts at false, matching the DefaultValue on HideAutocad. Direct writes to it
        /// bypass NotifyPropertyChanged.
        /// </summary>
        public bool m_hideAutocad = false;
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool HideAutocad
        {
            get { return m_hideAutocad; }
            set
            {
                m_hideAutocad = value;
                NotifyPropertyChanged("HideAutocad");
            }
        }

        /// <summary>
        /// The icon is fetched again from ACAD_16x16.png at 16 pixels on every read; this property
        /// does not cache it.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource TreeViewIconSource
        {
            get
            {
                return UtilityFunctions.GetImageFromConfigurator(null, "ACAD_16x16.png", 16);
            }
        }

        /// <summary>
        /// Takes the base menu and appends one item for choosing output fields. A new MenuItem is
        /// built on every call, so its Click handler is attached to a fresh item each time, never
        /// twice to the same item.
        /// </summary>
        public override ContextMenuClass GetContextMenuInfo()
        {
            ContextMenuClass contextMenuInfo = base.GetContextMenuInfo();

            MenuItem itemSelectFields = new MenuItem();
            itemSelectFields.Header = Properties.Resources.SelectOutputFields;
            itemSelectFields.Click += SelectOutputFieldsMenuItemClicked;
            contextMenuInfo.ExtraContextItems.Add(itemSelectFields);

            return contextMenuInfo;
        }

        /// <summary>
        /// Returns the same menu as GetContextMenuInfo, including the field-selection item.
        /// </summary>
        public override ContextMenuClass GetContextMenuInfo2()
        {
            return GetContextMenuInfo();
        }

        /// <summary>
        /// Opens the parameter picker. It ticks the parameters that already have output fields, and
        /// after OK it adds fields for newly ticked parameters and removes fields that are no
        /// longer ticked.
        /// </summary>
        private void SelectOutputFieldsMenuItemClicked(object sender, RoutedEventArgs e)
        {
            // The assertion only acts in debug builds; in release builds the null check below
            // returns before any window is created.
            Debug.Assert(ParentConfigurator != null);

            if (ParentConfigurator == null)
                return;

            AutoCADFieldSelectWindow osw = new AutoCADFieldSelectWindow(ParentConfigurator, this);
            // Pre-ticks every parameter whose FullName already matches an output field, so the
            // dialog opens showing the current selection.
            foreach (var param in osw.ACADParameters)
            {
                if (OutputFields.Where(f => (f.FullName == param.FullName)).Count() > 0)
                {
                    param.Capture = true;
                }
            }

            // ShowDialog returns a nullable bool, so only an explicit true applies the changes. On
            // false or null, OutputFields is left as it was.
            if (osw.ShowDialog() == true)
            {
                var parameters = osw.ACADParameters.Where(p => p.Capture);
                foreach (var param in parameters)
                {
                    // Creates a dimension field for each ticked parameter that has no field with
                    // the same FullName yet. This method neither keeps nor adds the new object
                    // itself.
                    if (OutputFields.Where(f => (f.FullName == param.FullName)).Count() == 0)
                    {
                        CADDimensionField outputDim = new CADDimensionField(this, param.Name);
                        outputDim.FullName = param.FullName;
                        outputDim.Value = param.Value;
                    }
                }

                // Walks from the end so RemoveAt never shifts an entry that is still to be
                // visited. For fields [A, B, C] with A and C ticked: i=2 keeps C, i=1 removes B,
                // i=0 keeps A. Every entry is checked, whatever its kind, and kept only if a
                // ticked parameter has the same FullName.
                for (int i = OutputFields.Count() - 1; i >= 0; i--)
                {
                    // Count() below runs the query at once, so the lambda reads OutputFields[i]
                    // for the current value of i.
                    var params2 = osw.ACADParameters.Where(p => (p.Capture ? (p.FullName == OutputFields[i].FullName) : false));
                    if (params2.Count() == 0)
                    {
                        OutputFields.RemoveAt(i);
                    }
                }
            }
        }

        /// <summary>
        /// Queues a numeric value for the named dimension. An empty or null name is ignored, and
        /// the name serves as both the field name and its FullName.
        /// </summary>
        public void ModifyDimension(string dimName, double val)
        {
            if (String.IsNullOrEmpty(dimName))
                return;

            var outputDim = new CADDimensionField(this, dimName);
            outputDim.FullName = dimName;
            outputDim.Value = val;
        }

        /// <summary>
        /// Same as the numeric overload, but sets Expression rather than Value and leaves Value
        /// untouched.
        /// </summary>
        public void ModifyDimension(string dimName, string expression)
        {
            if (String.IsNullOrEmpty(dimName))
                return;

            var outputDim = new CADDimensionField(this, dimName);
            outputDim.FullName = dimName;
            outputDim.Expression = expression;
        }

        /// <summary>
        /// Builds a layer field from every setting given and marks it with ToAdd. The ToAdd flag is
        /// what separates this from ModifyLayer, which sets the same properties but leaves ToAdd
        /// alone. An empty or null name does nothing.
        /// </summary>
        public void AddLayer(string layerName, bool setActive, bool isFreeze, bool isLock, bool isPlottable, string lineType, string rgbColor, LayerLineWeight lineWeight)
        {
            if (String.IsNullOrEmpty(layerName))
                return;

            var outputLayer = new CADLayerField(this, layerName);
            outputLayer.LayerName = layerName;
            outputLayer.SetActive = setActive;
            outputLayer.IsFreeze = isFreeze;
            outputLayer.IsLock = isLock;
            outputLayer.IsPlottable = isPlottable;
            outputLayer.LineType = lineType;
            outputLayer.Color = rgbColor;
            outputLayer.Lineweight = lineWeight;
            outputLayer.ToAdd = true;
        }

        /// <summary>
        /// Short form that sets only the layer name, SetActive and ToAdd; the remaining layer
        /// properties stay at the field's own defaults.
        /// </summary>
        public void AddLayer(string layerName, bool setActive)
        {
            if (String.IsNullOrEmpty(layerName))
                return;

            var outputLayer = new CADLayerField(this, layerName);
            outputLayer.LayerName = layerName;
            outputLayer.SetActive = setActive;
            outputLayer.ToAdd = true;
        }

        /// <summary>
        /// Applies the given settings to a layer field without setting ToAdd.
        /// </summary>
        public void ModifyLayer(string layerName, bool setActive, bool isFreeze, bool isLock, bool isPlottable, string lineType, string rgbColor, LayerLineWeight lineWeight)
        {
            if (String.IsNullOrEmpty(layerName))
                return;

            var outputLayer = new CADLayerField(this, layerName);
            outputLayer.LayerName = layerName;
            outputLayer.SetActive = setActive;
            outputLayer.IsFreeze = isFreeze;
            outputLayer.IsLock = isLock;
            outputLayer.IsPlottable = isPlottable;
            outputLayer.LineType = lineType;
            outputLayer.Color = rgbColor;
            outputLayer.Lineweight = lineWeight;
        }

        /// <summary>
        /// Creates a layer field under the given name that sets only SetActive.
        /// </summary>
        public void SetLayerActive(string layerName)
        {
            if (String.IsNullOrEmpty(layerName))
                return;

            var outputLayer = new CADLayerField(this, layerName);
            outputLayer.SetActive = true;
        }

        /// <summary>
        /// Full overload that the other AddDynamicBlock forms call. The block is named after the
        /// file without its extension, so "C:\Blocks\Door.dwg" becomes "Door". Rotation is stored
        /// as given; the degree-taking overloads convert to radians before calling this one.
        /// Returns null, and creates nothing, when filePath is null or empty.
        /// </summary>
        public CADBlockField AddDynamicBlock(string filePath, double x, double y, double xScale, double yScale, double rotation, string layer, bool flipX, bool flipY, string pName1, double pVal1, string pName2, double pVal2, string pName3, double pVal3)
        {
            if (String.IsNullOrEmpty(filePath))
                return null;

            var outputBlock = new CADBlockField(this, Path.GetFileNameWithoutExtension(filePath));
            outputBlock.FilePath = filePath;
            outputBlock.InsertionPointX = x;
            outputBlock.InsertionPointY = y;
            // The insertion point always has Z set to 0; only X and Y come from the caller.
            outputBlock.InsertionPointZ = 0;
            outputBlock.XScale = xScale;
            outputBlock.YScale = yScale;
            outputBlock.Rotation = rotation;
            outputBlock.Layer = layer;
            outputBlock.FlipX = flipX;
            outputBlock.FlipY = flipY;
            // Each of the three dynamic-parameter slots is used only when its name is non-empty.
            // Passing "" for pName2 and pName3 therefore adds just one parameter.
            if (!String.IsNullOrEmpty(pName1))
            {
                outputBlock.AddDynamicParameter(pName1, pVal1);
            }
            if (!String.IsNullOrEmpty(pName2))
            {
                outputBlock.AddDynamicParameter(pName2, pVal2);
            }
            if (!String.IsNullOrEmpty(pName3))
            {
                outputBlock.AddDynamicParameter(pName3, pVal3);
            }

            // Returns the block so the caller can make further changes to it, such as adding more
            // dynamic parameters.
            return outputBlock;
        }

        /// <summary>
        /// Same as the full overload, with flipX and flipY both false.
        /// </summary>
        public CADBlockField AddDynamicBlock(string filePath, double x, double y, double xScale, double yScale, double rotation, string layer, string pName1, double pVal1, string pName2, double pVal2, string pName3, double pVal3)
        {
            return AddDynamicBlock(filePath, x, y, xScale, yScale, rotation, layer, false, false, pName1, pVal1, pName2, pVal2, pName3, pVal3);
        }

        /// <summary>
        /// Inserts at scale 1 by 1 with rotation 0 on layer "", keeping up to three dynamic
        /// parameters.
        /// </summary>
        public CADBlockField AddDynamicBlock(string filePath, double x, double y, string pName1, double pVal1, string pName2, double pVal2, string pName3, double pVal3)
        {
            return AddDynamicBlock(filePath, x, y, 1, 1, 0, "", pName1, pVal1, pName2, pVal2, pName3, pVal3);
        }

        /// <summary>
        /// Inserts with default scale, rotation and layer, and with no dynamic parameters, because
        /// every parameter name passed is empty.
        /// </summary>
        public CADBlockField AddDynamicBlock(string filePath, double x, double y)
        {
            return AddDynamicBlock(filePath, x, y, "", 0, "", 0, "", 0);
        }

        /// <summary>
        /// Takes the rotation in degrees and converts it to radians for the full overload, so 90
        /// arrives as about 1.5708.
        /// </summary>
        public CADBlockField AddDynamicBlock(string filePath, double x, double y, double xScale, double yScale, double rotation, string layer)
        {
            return AddDynamicBlock(filePath, x, y, xScale, yScale, UtilityFunctions.DegreesToRadians(rotation), layer, "", 0, "", 0, "", 0);
        }

        /// <summary>
        /// Degree-based form that also carries the flip flags; the rotation is converted the same
        /// way as in the overload above.
        /// </summary>
        public CADBlockField AddDynamicBlock(string filePath, double x, double y, double xScale, double yScale, double rotation, string layer, bool flipX, bool flipY)
        {
            return AddDynamicBlock(filePath, x, y, xScale, yScale, UtilityFunctions.DegreesToRadians(rotation), layer, flipX, flipY, "", 0, "", 0, "", 0);
        }

        /// <summary>
        /// The text field is named "Text" followed by x and y formatted with the current culture.
        /// For example, x=10 and y=5 give "Text105". Different positions can produce the same name:
        /// x=1, y=25 and x=12, y=5 both give "Text125".
        /// </summary>
        public void AddText(string txt, double x, double y, double size)
        {
            CADTextField outputText = new CADTextField(this, "Text" + x.ToString() + y.ToString());
            outputText.Value = txt;
            outputText.Height = size;
            outputText.InsertionPointX = x;
            outputText.InsertionPointY = y;
        }

        /// <summary>
        /// Queues a block array named after the file without its extension. Rotation is stored
        /// exactly as passed, with no degree conversion. Row and column spacing are whole numbers.
        /// Nothing is returned, and an empty or null filePath does nothing.
        /// </summary>
        public void AddBlockArray(string filePath, double x, double y, double xScale, double yScale, double rotation, int numRows, int numColumns, int rowSpacing, int columnSpacing)
        {
            if (String.IsNullOrEmpty(filePath))
                return;

            var outputBlock = new CADBlockArrayField(this, Path.GetFileNameWithoutExtension(filePath));
            outputBlock.FilePath = filePath;
            outputBlock.InsertionPointX = x;
            outputBlock.InsertionPointY = y;
            outputBlock.InsertionPointZ = 0;
            outputBlock.XScale = xScale;
            outputBlock.YScale = yScale;
            // ZScale is set to 1 here, whereas AddDynamicBlock never assigns ZScale.
            outputBlock.ZScale = 1;
            outputBlock.Rotation = rotation;
            outputBlock.NumRows = numRows;
            outputBlock.NumColumns = numColumns;
            outputBlock.RowSpacing = rowSpacing;
            outputBlock.ColumnSpacing = columnSpacing;
        }
    }
}
