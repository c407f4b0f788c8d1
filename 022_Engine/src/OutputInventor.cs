/*
 * Holds the rule scripts for six Inventor stages and raises the matching events so that attached
 * rule handlers run: loading the main component, changing a parameter, a feature, a component or a
 * dynamic component, and opening drawings. Every stage uses the same members: a delegate and
 * event, a Raise method that invokes the event inside a try block, a plain-text code property
 * backed by a dependency property, a static change callback, and an encoded twin property. Only
 * the encoded property is marked for saving, so loading goes through its setter, which decodes
 * into the plain property and fires the callback. A handler error is caught and shown, and the
 * step that raised it carries on.
 */
using System;
using System.ComponentModel;
using System.Windows.Media;
using System.Windows;

using Inventor;

namespace Engine
{
    /// <summary>
    /// Every stage below repeats one layout, so a new stage needs all of its members copied, and
    /// the literal name strings in the callback and notifications kept equal to the property names.
    /// </summary>
    public class OutputInventor : OutputCAD3D
    {
        #region Static variables

        /// <summary>
        /// Registered with a default of "", so an unset script reads as an empty string rather than
        /// null; WPF calls the change callback only when the stored value actually changes.
        /// </summary>
        public static readonly DependencyProperty OnLoadMainComponentCodeProperty =
            DependencyProperty.Register("OnLoadMainComponentCode", typeof(string), typeof(OutputInventor),
            new PropertyMetadata("", new PropertyChangedCallback(OnLoadMainComponentCodePropertyChanged)));

        public static readonly DependencyProperty OnModifyDimensionCodeProperty =
            DependencyProperty.Register("OnModifyDimensionCode", typeof(string), typeof(OutputInventor),
            new PropertyMetadata("", new PropertyChangedCallback(OnModifyDimensionCodePropertyChanged)));

        public static readonly DependencyProperty OnModifyFeatureCodeProperty =
            DependencyProperty.Register("OnModifyFeatureCode", typeof(string), typeof(OutputInventor),
            new PropertyMetadata("", new PropertyChangedCallback(OnModifyFeatureCodePropertyChanged)));

        public static readonly DependencyProperty OnModifyComponentCodeProperty =
            DependencyProperty.Register("OnModifyComponentCode", typeof(string), typeof(OutputInventor),
            new PropertyMetadata("", new PropertyChangedCallback(OnModifyComponentCodePropertyChanged)));

        /// <summary>
        /// Has the same ComponentOccurrence signature as OnModifyComponent but is a separate
        /// property, event and script, so the two stages can run different rules.
        /// </summary>
        public static readonly DependencyProperty OnModifyDynComponentCodeProperty =
            DependencyProperty.Register("OnModifyDynComponentCode", typeof(string), typeof(OutputInventor),
            new PropertyMetadata("", new PropertyChangedCallback(OnModifyDynComponentCodePropertyChanged)));

        public static readonly DependencyProperty OnOpenDrawingsCodeProperty =
            DependencyProperty.Register("OnOpenDrawingsCode", typeof(string), typeof(OutputInventor),
            new PropertyMetadata("", new PropertyChangedCallback(OnOpenDrawingsCodePropertyChanged)));

        #endregion

        #region Constructors

        /// <summary>
        /// Passes OutputType.OutputInventor up to the base; this class sets no fields of its own,
        /// because all script text lives in dependency properties that start at their defaults.
        /// </summary>
        public OutputInventor(ConfiguratorProject parentConfigurator, string name)
            : base(parentConfigurator, name, OutputType.OutputInventor)
		{
		}

        #endregion

        #region OnLoadMainComponent handling

        /// <summary>
        /// Because modelDoc is passed by ref, a handler can replace the document reference, and the
        /// caller of RaiseOnLoadMainComponentEvent sees the replacement after the call.
        /// </summary>
        public delegate void OnLoadMainComponentEventHandler(ref Document modelDoc);

        /// <summary>
        /// The first string is the handler's parameter list in Visual Basic syntax and has to agree
        /// with the delegate above.
        /// </summary>
        [RuleEvent(@"ByRef modelDoc As Inventor.Document", "RuleEventOnLoadMainComponent", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnLoadMainComponentEventHandler OnLoadMainComponent;

        /// <summary>
        /// Does nothing when no handler is attached. If a handler throws, later handlers in the
        /// invocation list do not run, and the error is shown with this output's Name and the event
        /// name. The method then returns normally, and any replacement of modelDoc made before the
        /// throw is kept.
        /// </summary>
        public void RaiseOnLoadMainComponentEvent(ref Inventor.Document modelDoc)
        {
            try { if (OnLoadMainComponent != null) OnLoadMainComponent(ref modelDoc); }
            catch (Exception ex) { KBMessage.ShowError(string.Format(Engine.Properties.Resources.RuleError, Name, "OnLoadMainComponent", ex.Message), new string[] { Engine.Properties.Resources.OK }, ex); }
        }

        /// <summary>
        /// Marked None, so the raw text is not written out directly; it reaches the file only
        /// through EncodedOnLoadMainComponentCode.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public string OnLoadMainComponentCode
		{
			get{  return (string)GetValue(OnLoadMainComponentCodeProperty);  }
            set { SetValue(OnLoadMainComponentCodeProperty, value); }
		}

		/// <summary>
		/// WPF change callbacks are static, so obj is cast back to the instance whose value
		/// changed. Both names are raised because the encoded getter is derived from this value,
		/// and bindings to either one would otherwise go stale.
		/// </summary>
		private static void OnLoadMainComponentCodePropertyChanged(DependencyObject obj,
			DependencyPropertyChangedEventArgs e)
		{
			OutputInventor output = (OutputInventor)obj;
			output.NotifyPropertyChanged("OnLoadMainComponentCode");
			output.NotifyPropertyChanged("EncodedOnLoadMainComponentCode");
		}

		/// <summary>
		/// The saved form of the script, marked Both; it keeps no value of its own and always
		/// mirrors OnLoadMainComponentCode.
		/// </summary>
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
		[DefaultValue("")]
		public virtual string EncodedOnLoadMainComponentCode
		{
            // Encoded again from the current plain text on every read, so the saved form always
            // follows later edits.
            get { return Engine.UtilityFunctions.EncodeString(OnLoadMainComponentCode); }
            set
            {
                // Assigning the decoded text fires the change callback only if it differs from the
                // current text. In that case the line below raises the encoded name a second time;
                // when the text is the same, that line is the only notification.
                OnLoadMainComponentCode = Engine.UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnLoadMainComponentCode");
			}
		}

		#endregion

        #region OnModifyDimension handling

        /// <summary>
        /// This handler's argument is passed by value as object, so a handler cannot replace it and
        /// receives whichever parameter object the caller passes.
        /// </summary>
        public delegate void OnModifyDimensionEventHandler(object dimen);

        [RuleEvent(@"ByRef dimen As Inventor.Parameter or Inventor.ModelParameter", "RuleEventOnModifyDimension", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnModifyDimensionEventHandler OnModifyDimension;

        /// <summary>
        /// Same catch-and-report handling as the load event, with "OnModifyDimension" as the event
        /// name in the message.
        /// </summary>
        public void RaiseOnModifyDimensionEvent(object dimen)
        {
            try { if (OnModifyDimension != null) OnModifyDimension(dimen); }
            catch (Exception ex) { KBMessage.ShowError(string.Format(Engine.Properties.Resources.RuleError, Name, "OnModifyDimension", ex.Message), new string[] { Engine.Properties.Resources.OK }, ex); }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public string OnModifyDimensionCode
        {
            get { return (string)GetValue(OnModifyDimensionCodeProperty); }
            set { SetValue(OnModifyDimensionCodeProperty, value); }
        }

        /// <summary>
        /// Keeps both the plain and the encoded dimension-rule bindings current whenever the script
        /// text changes.
        /// </summary>
        private static void OnModifyDimensionCodePropertyChanged(DependencyObject obj,
            DependencyPropertyChangedEventArgs e)
        {
            OutputInventor output = (OutputInventor)obj;
            output.NotifyPropertyChanged("OnModifyDimensionCode");
            output.NotifyPropertyChanged("EncodedOnModifyDimensionCode");
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public virtual string EncodedOnModifyDimensionCode
        {
            get { return Engine.UtilityFunctions.EncodeString(OnModifyDimensionCode); }
            set
            {
                // Decodes through the plain property, as in the load stage, so the change callback
                // and this notification follow the same rules.
                OnModifyDimensionCode = Engine.UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnModifyDimensionCode");
            }
        }

        #endregion

        #region OnModifyFeature handling

        /// <summary>
        /// The feature is passed by ref, so a rule can hand back a different PartFeature to the
        /// caller.
        /// </summary>
        public delegate void OnModifyFeatureEventHandler(ref Inventor.PartFeature feat);

        [RuleEvent(@"ByRef feat As Inventor.PartFeature", "RuleEventOnModifyFeature", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnModifyFeatureEventHandler OnModifyFeature;

        /// <summary>
        /// A throwing handler stops the remaining handlers; the error is shown under
        /// "OnModifyFeature" and the caller continues.
        /// </summary>
        public void RaiseOnModifyFeatureEvent(ref Inventor.PartFeature feat)
        {
            try { if (OnModifyFeature != null) OnModifyFeature(ref feat); }
            catch (Exception ex) { KBMessage.ShowError(string.Format(Engine.Properties.Resources.RuleError, Name, "OnModifyFeature", ex.Message), new string[] { Engine.Properties.Resources.OK }, ex); }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public string OnModifyFeatureCode
        {
            get { return (string)GetValue(OnModifyFeatureCodeProperty); }
            set { SetValue(OnModifyFeatureCodeProperty, value); }
        }

        private static void OnModifyFeatureCodePropertyChanged(DependencyObject obj,
            DependencyPropertyChangedEventArgs e)
        {
            OutputInventor output = (OutputInventor)obj;
            output.NotifyPropertyChanged("OnModifyFeatureCode");
            output.NotifyPropertyChanged("EncodedOnModifyFeatureCode");
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public virtual string EncodedOnModifyFeatureCode
        {
            get { return Engine.UtilityFunctions.EncodeString(OnModifyFeatureCode); }
            set
            {
                OnModifyFeatureCode = Engine.UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnModifyFeatureCode");
            }
        }

        #endregion

        #region OnModifyComponent handling

        /// <summary>
        /// The component occurrence is passed by ref, so a rule can swap the occurrence the caller
        /// works with next.
        /// </summary>
        public delegate void OnModifyComponentEventHandler(ref Inventor.ComponentOccurrence comp);

        [RuleEvent(@"ByRef comp As Inventor.ComponentOccurrence", "RuleEventOnModifyComponent", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnModifyComponentEventHandler OnModifyComponent;

        /// <summary>
        /// Errors are reported under "OnModifyComponent"; with no handler attached nothing happens.
        /// </summary>
        public void RaiseOnModifyComponentEvent(ref Inventor.ComponentOccurrence comp)
        {
            try { if (OnModifyComponent != null) OnModifyComponent(ref comp); }
            catch (Exception ex) { KBMessage.ShowError(string.Format(Engine.Properties.Resources.RuleError, Name, "OnModifyComponent", ex.Message), new string[] { Engine.Properties.Resources.OK }, ex); }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public string OnModifyComponentCode
        {
            get { return (string)GetValue(OnModifyComponentCodeProperty); }
            set { SetValue(OnModifyComponentCodeProperty, value); }
        }

        private static void OnModifyComponentCodePropertyChanged(DependencyObject obj,
            DependencyPropertyChangedEventArgs e)
        {
            OutputInventor output = (OutputInventor)obj;
            output.NotifyPropertyChanged("OnModifyComponentCode");
            output.NotifyPropertyChanged("EncodedOnModifyComponentCode");
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public virtual string EncodedOnModifyComponentCode
        {
            get { return Engine.UtilityFunctions.EncodeString(OnModifyComponentCode); }
            set
            {
                OnModifyComponentCode = Engine.UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnModifyComponentCode");
            }
        }

        #endregion

        #region OnModifyDynComponent handling

        public delegate void OnModifyDynComponentEventHandler(ref Inventor.ComponentOccurrence comp);

        [RuleEvent(@"ByRef comp As Inventor.ComponentOccurrence", "RuleEventOnModifyDynComponent", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnModifyDynComponentEventHandler OnModifyDynComponent;

        /// <summary>
        /// Errors are reported under "OnModifyDynComponent", which keeps them apart from the
        /// ordinary component stage.
        /// </summary>
        public void RaiseOnModifyDynComponentEvent(ref Inventor.ComponentOccurrence comp)
        {
            try { if (OnModifyDynComponent != null) OnModifyDynComponent(ref comp); }
            catch (Exception ex) { KBMessage.ShowError(string.Format(Engine.Properties.Resources.RuleError, Name, "OnModifyDynComponent", ex.Message), new string[] { Engine.Properties.Resources.OK }, ex); }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public string OnModifyDynComponentCode
        {
            get { return (string)GetValue(OnModifyDynComponentCodeProperty); }
            set { SetValue(OnModifyDynComponentCodeProperty, value); }
        }

        private static void OnModifyDynComponentCodePropertyChanged(DependencyObject obj,
            DependencyPropertyChangedEventArgs e)
        {
            OutputInventor output = (OutputInventor)obj;
            output.NotifyPropertyChanged("OnModifyDynComponentCode");
            output.NotifyPropertyChanged("EncodedOnModifyDynComponentCode");
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public virtual string EncodedOnModifyDynComponentCode
        {
            get { return Engine.UtilityFunctions.EncodeString(OnModifyDynComponentCode); }
            set
            {
                OnModifyDynComponentCode = Engine.UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnModifyDynComponentCode");
            }
        }

        #endregion

        #region OnOpenDrawings handling

        /// <summary>
        /// drwPathName is passed by value and the drawing document by ref, so a rule can read the
        /// path and replace the opened document.
        /// </summary>
        public delegate void OnOpenDrawingsEventHandler(string drwPathName, ref Inventor.DrawingDocument modelDoc);

        [RuleEvent(@"ByVal drwPathName As String, ByRef modelDoc As Inventor.DrawingDocument", "RuleEventOnOpenDrawings", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnOpenDrawingsEventHandler OnOpenDrawings;

        /// <summary>
        /// Passes the path through unchanged; a throwing handler's error is shown under
        /// "OnOpenDrawings" and the caller keeps going.
        /// </summary>
        public void RaiseOnOpenDrawingsEvent(string drwPathName, ref Inventor.DrawingDocument modelDoc)
        {
            try { if (OnOpenDrawings != null) OnOpenDrawings(drwPathName, ref modelDoc); }
            catch (Exception ex) { KBMessage.ShowError(string.Format(Engine.Properties.Resources.RuleError, Name, "OnOpenDrawings", ex.Message), new string[] { Engine.Properties.Resources.OK }, ex); }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public string OnOpenDrawingsCode
        {
            get { return (string)GetValue(OnOpenDrawingsCodeProperty); }
            set { SetValue(OnOpenDrawingsCodeProperty, value); }
        }

        private static void OnOpenDrawingsCodePropertyChanged(DependencyObject obj,
            DependencyPropertyChangedEventArgs e)
        {
            OutputInventor output = (OutputInventor)obj;
            output.NotifyPropertyChanged("OnOpenDrawingsCode");
            output.NotifyPropertyChanged("EncodedOnOpenDrawingsCode");
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public virtual string EncodedOnOpenDrawingsCode
        {
            get { return Engine.UtilityFunctions.EncodeString(OnOpenDrawingsCode); }
            set
            {
                // Loading a project sets the script through this setter, which decodes it into
                // OnOpenDrawingsCode.
                OnOpenDrawingsCode = Engine.UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnOpenDrawingsCode");
            }
        }

        #endregion

		#region Override properties

		/// <summary>
		/// Marked None, so the icon is never saved; it is computed on every read instead.
		/// </summary>
		[IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
		public override ImageSource TreeViewIconSource
		{
			get
			{
                // No copy is kept here, so every read asks UtilityFunctions again for the 16-pixel
                // icon by file name.
                return UtilityFunctions.GetImageFromConfigurator(null, "INVENTOR_16x16.png", 16);
			}
		}

		#endregion
	}
}
