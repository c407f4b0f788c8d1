/*
 * Provides an embedded rule-code editor that edits the code text of a configuration object. The
 * object comes from ParentObject and the surrounding project from Configurator. Mode picks what
 * the text is: the body of an event sub, the body of a function, or raw code. In the first two
 * modes, the rule chosen in comboRule decides which code property Text is two-way bound to, and
 * the document header and footer wrap the text in a rule signature. Menus splice snippets, field
 * names or dialog-built XML into the SyntaxEditor selection. Each edit flows back through Text,
 * and a background compile of the wrapped text fills the error viewer with messages mapped to the
 * visible lines.
 */
namespace Engine
{
    using System;
    using System.Linq;
    using System.Diagnostics;
    using System.Collections.ObjectModel;
    using System.ComponentModel;
    using System.Windows;
    using System.Reflection;
    using System.Windows.Data;
    using System.Windows.Controls;
    using System.Text;

    using ActiproSoftware.SyntaxEditor;
    using Microsoft.Win32;
    using System.Diagnostics.CodeAnalysis;
    using System.Windows.Threading;

    public partial class XRuleBuilder : UserControl, INotifyPropertyChanged
    {

        #region Notify Property Changed Stuff
        public event PropertyChangedEventHandler PropertyChanged;
        /// <summary>
        /// Raised for plain properties and dependency properties alike, because the XAML binds with
        /// this control as its own DataContext.
        /// </summary>
        public void NotifyPropertyChanged(string propertyName)
        {
            if(PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion

        #region Rule Builder Properties

        #region Rule Builder Parent Objects Property

        public static readonly DependencyProperty ParentObjectProperty =
            DependencyProperty.Register("ParentObject", typeof(ICodeOwner), typeof(XRuleBuilder),
          new FrameworkPropertyMetadata(new PropertyChangedCallback(ParentObjectPropertyChanged)));

        //this refers to the object that owns this rule 
        //(the object that this rulebuilder will create code for)
        public ICodeOwner ParentObject
        {
            get
            {
                return (ICodeOwner)GetValue(ParentObjectProperty);
            }
            set
            {
				SetValue(ParentObjectProperty, value);
            }
        }

        /// <summary>
        /// Moves the PropertyChanged subscription from the old owner to the new one, then rebuilds
        /// everything that depends on the owner. Configurator is expected to be set before this
        /// runs, or RefreshSESharedVariables asserts and the editor language is left unset.
        /// </summary>
        private static void ParentObjectPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XRuleBuilder rule = (XRuleBuilder)obj;
            ICodeOwner oldIcl = e.OldValue as ICodeOwner;

            // Unhooking the old owner keeps a replaced object from still driving UpdateRuleEvents
            // on this control.
            if (oldIcl != null)
            {
                oldIcl.PropertyChanged -= new PropertyChangedEventHandler(rule.ParentObject_PropertyChanged);
            }

            // Rule events are rebuilt before the raw-code binding, so the combo's selection
            // handler sees the new list.
            rule.NotifyPropertyChanged("ParentObject");
            rule.UpdateRuleEvents();
            rule.UpdateBindToPropertyName();

            ICodeOwner newIcl = e.NewValue as ICodeOwner;
            if (newIcl != null)
            {
				// Gives the editor its language and resolver and a fresh document file name each
				// time an owner is attached.
				rule.RefreshSESharedVariables();
                newIcl.PropertyChanged += new PropertyChangedEventHandler(rule.ParentObject_PropertyChanged);
            }
        }

        #endregion

        #region RuleBuilder Configurator Property

        public static readonly DependencyProperty ConfiguratorProperty =
            DependencyProperty.Register("Configurator", typeof(ConfiguratorProject), typeof(XRuleBuilder),
         new FrameworkPropertyMetadata(new PropertyChangedCallback(ConfiguratorPropertyChanged)));

        public ConfiguratorProject Configurator
        {
            get
            {
                return (ConfiguratorProject)GetValue(ConfiguratorProperty);
            }
            set
            {
                SetValue(ConfiguratorProperty, value);
            }
        }
        
        /// <summary>
        /// In RawCode mode the header and footer are computed from the configurator, so a new
        /// configurator must regenerate them; in the other modes the one-way bindings are created
        /// if they are missing.
        /// </summary>
        private static void ConfiguratorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XRuleBuilder RuleBuilder = (XRuleBuilder)obj;
            RuleBuilder.RefreshHeaderFooterBindings();
        }
        #endregion

        #region Rule Builder Text Property
        public static readonly DependencyProperty TextProperty =
            DependencyProperty.Register("Text", typeof(string), typeof(XRuleBuilder),
           new FrameworkPropertyMetadata(new PropertyChangedCallback(TextPropertyChanged)));

        public string Text
        {
            get
            {
                return (string)GetValue(TextProperty);
            }
            set
            {
                SetValue(TextProperty, value);
            }
        }

        /// <summary>
        /// Pushes outside changes of Text into the editor. SETextChanging is true while
        /// SE_TextChanged is copying the editor text into Text, and skipping the write-back then
        /// keeps the editor from being reset under the caret.
        /// </summary>
        private static void TextPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XRuleBuilder RuleBuilder = (XRuleBuilder)obj;
            RuleBuilder.NotifyPropertyChanged("Text");

            if (!RuleBuilder.SETextChanging)
            {
                try
                {
                    RuleBuilder.SE.Text = Convert.ToString(e.NewValue);
                }
                catch (Exception ex)
                {
                    // An editor that rejects the text only trips a debug assert; the property
                    // keeps the new value.
                    System.Diagnostics.Debug.Assert(false, ex.Message);
                }
            }
        }

        #endregion

        #region Rule Builder Header Property

        public static readonly DependencyProperty HeaderProperty =
            DependencyProperty.Register("Header", typeof(string), typeof(XRuleBuilder),
           new FrameworkPropertyMetadata(new PropertyChangedCallback(HeaderPropertyChanged)));

        public string Header
        {
            get
            {
                return (string)GetValue(HeaderProperty);
            }
            set
            {
                SetValue(HeaderProperty, value);
            }
        }

        /// <summary>
        /// The document header is the configurator header followed by the signature of the selected
        /// rule, e.g. "Sub Lx_OnRecalc()" in EventSub mode.
        /// </summary>
        private static void HeaderPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XRuleBuilder rule = (XRuleBuilder)obj;
            rule.NotifyPropertyChanged("Header");
            rule.SE.Document.HeaderText = (string)e.NewValue + rule.GetRuleHeader();
        }

        #endregion

        #region Rule Builder Footer Property

        public static readonly DependencyProperty FooterProperty =
            DependencyProperty.Register("Footer", typeof(string), typeof(XRuleBuilder),
           new FrameworkPropertyMetadata(new PropertyChangedCallback(FooterPropertyChanged)));

        public string Footer
        {
            get
            {
                return (string)GetValue(FooterProperty);
            }
            set
            {
                SetValue(FooterProperty, value);
            }
        }

        /// <summary>
        /// Mirrors the header: the rule's closing line comes first, then the configurator footer,
        /// so the rule body sits between the two.
        /// </summary>
        private static void FooterPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XRuleBuilder rule = (XRuleBuilder)obj;
            rule.NotifyPropertyChanged("Footer");
            rule.SE.Document.FooterText = rule.GetRuleFooter() + (string)e.NewValue;
        }
        #endregion

        #region Rule Builder Menu Visibility Dependency Properties



        /// <summary>
        /// The menu visibility properties only feed Visibility bindings on the matching menu items
        /// in the XAML; their change callbacks do nothing.
        /// </summary>
        public static readonly DependencyProperty OutputFieldsMenuVisibilityProperty =
           DependencyProperty.Register("OutputFieldsMenuVisibility", typeof(Visibility), typeof(XRuleBuilder),new PropertyMetadata(Visibility.Visible,new PropertyChangedCallback(OutputFieldsMenuVisibilityPropertyChanged)));

        public Visibility OutputFieldsMenuVisibility
        {
            get
            {
                return (Visibility)GetValue(OutputFieldsMenuVisibilityProperty);
            }
            set
            {
                SetValue(OutputFieldsMenuVisibilityProperty, value);
            }

        }

        private static void OutputFieldsMenuVisibilityPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }







        public static readonly DependencyProperty AddComponentMenuVisibilityProperty =
        DependencyProperty.Register("AddComponentMenuVisibility", typeof(Visibility), typeof(XRuleBuilder), new PropertyMetadata(Visibility.Visible, new PropertyChangedCallback(AddComponentMenuVisibilityPropertyChanged)));

        public Visibility AddComponentMenuVisibility
        {
            get
            {
                return (Visibility)GetValue(AddComponentMenuVisibilityProperty);
            }
            set
            {
                SetValue(AddComponentMenuVisibilityProperty, value);
            }

        }

        private static void AddComponentMenuVisibilityPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }


        public static readonly DependencyProperty AddConfiguratorMenuVisibilityProperty =
         DependencyProperty.Register("AddConfiguratorMenuVisibility", typeof(Visibility), typeof(XRuleBuilder), new PropertyMetadata(Visibility.Visible, new PropertyChangedCallback(AddConfiguratorMenuVisibilityPropertyChanged)));

        public Visibility AddConfiguratorMenuVisibility
        {
            get
            {
                return (Visibility)GetValue(AddConfiguratorMenuVisibilityProperty);
            }
            set
            {
                SetValue(AddConfiguratorMenuVisibilityProperty, value);
            }

        }

        private static void AddConfiguratorMenuVisibilityPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }



        public static readonly DependencyProperty AddNestedConfiguratorComponentMenuVisibilityProperty =
            DependencyProperty.Register("AddNestedConfiguratorComponentMenuVisibility", typeof(Visibility), typeof(XRuleBuilder), new PropertyMetadata(Visibility.Visible, new PropertyChangedCallback(AddNestedConfiguratorComponentMenuVisibilityPropertyChanged)));

        public Visibility AddNestedConfiguratorComponentMenuVisibility
        {
            get
            {
                return (Visibility)GetValue(AddNestedConfiguratorComponentMenuVisibilityProperty);
            }
            set
            {
                SetValue(AddNestedConfiguratorComponentMenuVisibilityProperty, value);
            }

        }

        private static void AddNestedConfiguratorComponentMenuVisibilityPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        #endregion
        
        #region Rule Builder Mode Dependency Property

        //when in event-sub mode, this rulebuilder generates code for an "event sub"
        //ie:
        //Sub Lx_OnRecalc()
        //   ***Rule***
        //End Sub
        //
        //when in function mode, this rulebuilder generates code for a "function"
        //ie:
        //Function IsValid()
        //   ***Rule***
        //End Function
        //
        //when in raw code mode, this rulebuilder generates code.. just your raw code with no rule stuff

        public enum RuleBuilderModeEnum
        {
            EventSub = 0,
            Function = 1,
            RawCode  = 2
        };

        /// <summary>
        /// Backing field for Mode; it starts as EventSub, the enum's zero value.
        /// </summary>
        private RuleBuilderModeEnum m_mode;
        /// <summary>
        /// Setting Mode first fixes the header and footer source, then refills RuleEvents, because
        /// the rule list and the wrapping both depend on the mode.
        /// </summary>
        public RuleBuilderModeEnum Mode
        {
            get
            {
                return m_mode;
            }
            set
            {
                m_mode = value;
                NotifyPropertyChanged("Mode");
                RefreshHeaderFooterBindings();
                UpdateRuleEvents();
            }
        }

        /// <summary>
        /// In EventSub and Function mode, Header and Footer follow Configurator.RuleBuilderHeader
        /// and RuleBuilderFooter one way. A binding is only created when none exists, so repeated
        /// calls do not stack or reset bindings.
        /// </summary>
        public void RefreshHeaderFooterBindings()
        {
            Binding bind = null;
            switch (Mode)
            {
                case RuleBuilderModeEnum.EventSub:
                case RuleBuilderModeEnum.Function:
                    if (BindingOperations.GetBinding(this, XRuleBuilder.HeaderProperty) == null)
                    {
                        bind = new Binding("Configurator.RuleBuilderHeader");
                        bind.Mode = BindingMode.OneWay;
                        bind.Source = this;
                        bind.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
                        BindingOperations.SetBinding(this, XRuleBuilder.HeaderProperty, bind);
                    }
                    if (BindingOperations.GetBinding(this, XRuleBuilder.FooterProperty) == null)
                    {
                        bind = new Binding("Configurator.RuleBuilderFooter");
                        bind.Mode = BindingMode.OneWay;
                        bind.Source = this;
                        bind.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
                        BindingOperations.SetBinding(this, XRuleBuilder.FooterProperty, bind);
                    }
                    break;
                // Raw code has no rule signature: the bindings are dropped and fixed raw-code
                // header and footer text is generated once from the configurator.
                case RuleBuilderModeEnum.RawCode:
                    BindingOperations.ClearBinding(this, XRuleBuilder.HeaderProperty);
                    BindingOperations.ClearBinding(this, XRuleBuilder.FooterProperty);

                    if (Configurator != null)
                    {
                        ConfiguratorCodeGenerator Gen = new ConfiguratorCodeGenerator(Configurator,  IncludeInFileAttribute.FileTypeEnum.kbc, false);
                        Header = Gen.GetHeader(ConfiguratorCodeGenerator.HeaderFooterMode.RawCodeMode);
                        Footer = Gen.GetFooter(ConfiguratorCodeGenerator.HeaderFooterMode.RawCodeMode);
                    }
                    else
                    {
                        // Without a configurator the wrapping is empty, so the editor shows only
                        // its own text.
                        Header = "";
                        Footer = "";
                    }
                    break;
            }
        }
        #endregion

        #region Rule Builder Settings objects
        /// <summary>
        /// Returns the shared ConfigureSettingsClass instance, so every rule builder sees the same
        /// settings.
        /// </summary>
        public ConfigureSettingsClass ConfigureSettings
        {
            get
            {
                return ConfigureSettingsClass._me;
            }
        }

        #endregion

        #region Rule Builder Caption

        /// <summary>
        /// The label shown left of the rule combo; it starts from the RuleEvent resource text.
        /// </summary>
        private string m_caption = Engine.Properties.Resources.RuleEvent;
        public string Caption
        {
            get
            {
                return m_caption;
            }
            set
            {
                m_caption = value;
                NotifyPropertyChanged("Caption");
            }
        }

        #endregion

        #region Rule Builder Rule Events (Aka Rule Functions)

        /// <summary>
        /// The combo's ItemsSource; it holds RuleEventAttribute entries in EventSub mode and
        /// RuleFunctionAttribute entries in Function mode, and stays empty in RawCode mode.
        /// </summary>
        private ObservableCollectionItemEvents<IRuleAttribute> m_ruleEvents = new ObservableCollectionItemEvents<IRuleAttribute>();
        public ObservableCollectionItemEvents<IRuleAttribute> RuleEvents
        {
            get
            {
                return m_ruleEvents;
            }
        }

        /// <summary>
        /// Rebuilds the rule list from the current owner and mode. It then raises RuleEventsChanged
        /// so XRuleBuilder_RuleEventsChanged can select a default rule when nothing is selected.
        /// </summary>
        private void UpdateRuleEvents()
        {

            m_ruleEvents.Clear();

            switch (Mode)
            {
                case RuleBuilderModeEnum.EventSub:
                    // Events of the owner itself come first with IsFromFriend false. Events of
                    // IncludeRuleEventsFrom follow with IsFromFriend true, which later routes
                    // their binding through that object.
                    AddRuleEventsFromObject(ParentObject, false);
                    ICodeOwner pObject = ParentObject;
                    if (pObject != null)
                    {
                        object o = pObject.IncludeRuleEventsFrom;
                        AddRuleEventsFromObject(o, true);
                    }
                    break;
                case RuleBuilderModeEnum.Function:
                    AddRuleFunctionsFromObject(ParentObject);
                    break;
                case RuleBuilderModeEnum.RawCode:
                    break;
            }
            NotifyPropertyChanged("RuleEvents");

            // RuleEventsChanged is only attached in Initialize, so a rebuild that happens before
            // Initialize has run raises nothing.
            if (RuleEventsChanged != null)
            {
                RuleEventsChanged();
            }
        }

        #endregion

        #region Rule Builder Binding
        //"Binding" is a framework feature that allows controls to follow the value in another control.
        //Here, we're binding the text property of this rulebuilder to the property value of the parent object.

        public static readonly DependencyProperty BindToPropertyNameProperty =
            DependencyProperty.Register("BindToPropertyName", typeof(string), typeof(XRuleBuilder),
           new PropertyMetadata("", new PropertyChangedCallback(BindToPropertyNamePropertyChanged)));

        /// <summary>
        /// Name of a property on ParentObject that Text is bound to in RawCode mode, e.g. "Code"
        /// binds Text to ParentObject.Code.
        /// </summary>
        public string BindToPropertyName
        {
            get
            {
                return (string)GetValue(BindToPropertyNameProperty);
            }
            set
            {
                SetValue(BindToPropertyNameProperty, value);
            }
        }

        private static void BindToPropertyNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XRuleBuilder rulebuilder = (XRuleBuilder)obj;
            rulebuilder.UpdateBindToPropertyName();
        }

        /// <summary>
        /// Only RawCode mode binds Text from this name, and an empty name leaves Text unbound. The
        /// other modes bind Text through comboRule_SelectionChanged instead.
        /// </summary>
        public void UpdateBindToPropertyName()
        {
            if (Mode != RuleBuilderModeEnum.RawCode)
                //only the rawcode mode binds to the named property; the other modes bind to the selected rule.
                return;

            BindingOperations.ClearBinding(this, TextProperty);

            if (string.IsNullOrEmpty(BindToPropertyName))
                return;

            // TwoWay with PropertyChanged as trigger writes every keystroke straight back to the
            // owner's property.
            Binding bind = new Binding("ParentObject." + BindToPropertyName);
            bind.Mode = BindingMode.TwoWay;
            bind.Source = this;
            bind.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(this, XRuleBuilder.TextProperty, bind);
        }
        #endregion
        #endregion

        //Collects the events of the given object that carry a RuleEventAttribute
        private void AddRuleEventsFromObject(object o, bool IsFriend)
        {
            // A null source, such as an owner without IncludeRuleEventsFrom, adds nothing.
            if (o == null)
                return;

            EventInfo[] mi = o.GetType().GetEvents();
            for (int a = 0; a < mi.Length; a++)
            {
                EventInfo m = mi[a]
                ;
                // Attributes are read through TypeDescriptor by the reflected event name, so only
                // events that carry a RuleEventAttribute become rules.
                AttributeCollection attributes =  TypeDescriptor.GetEvents(o)[m.Name].Attributes;

                if (attributes != null)
                {
                    RuleEventAttribute ruleAtt = (RuleEventAttribute)attributes[typeof(RuleEventAttribute)];
                    if (ruleAtt != null)
                    {
                        // The event name is stored on the attribute because
                        // comboRule_SelectionChanged builds the binding path from it, e.g. event
                        // OnRecalc binds to the OnRecalcCode property.
                        ruleAtt.Name = m.Name;
                        ruleAtt.IsFromFriend = IsFriend;
                        m_ruleEvents.Add(ruleAtt);
                    }
                }
            }
        }

        /// <summary>
        /// Collects properties that carry a RuleFunctionAttribute. Unlike the event case, Name and
        /// IsFromFriend are left as the attribute carries them.
        /// </summary>
        private void AddRuleFunctionsFromObject(object o)
        {
            if (o == null)
                return;

            PropertyInfo[] mi = o.GetType().GetProperties();
            for (int a = 0; a < mi.Length; a++ )
			{
                PropertyInfo m = mi[a];
				AttributeCollection attributes = TypeDescriptor.GetProperties(o)[m.Name].Attributes;

				if (attributes != null)
				{
					RuleFunctionAttribute ruleAtt = (RuleFunctionAttribute)attributes[typeof(RuleFunctionAttribute)];
					if (ruleAtt != null)
					{
						m_ruleEvents.Add(ruleAtt);
					}
				}
                    
            }
        }

        /// <summary>
        /// Sets the owner before the XAML is loaded, then runs the shared initialization; the
        /// asserts expect an owner that sits under a root object.
        /// </summary>
        public XRuleBuilder(ref IHierarchicalObject MyParentObject)
            : base()
        {
			Debug.Assert(MyParentObject != null);
			Debug.Assert(MyParentObject.RootParent != null);

            ParentObject = MyParentObject;
			Initialize();
		}

        public XRuleBuilder()
            : base()
        {
			Initialize();
        }

        private void Initialize()
        {
            // The shared resource dictionary is merged before InitializeComponent, so the XAML can
            // resolve its shared styles while loading.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            // Self as DataContext lets the XAML bind directly to Caption, RuleEvents, Configurator
            // and the visibility properties.
            this.DataContext = this;
			InitializeComponent();

			RuleEventsChanged += new RuleEventsChangedEventHandler(XRuleBuilder_RuleEventsChanged);
			// If the rule list is already filled but nothing is selected, the first rule is
			// selected so Text gets bound at once.
			if (string.IsNullOrEmpty((string)comboRule.SelectedValue) && comboRule.Items.Count > 0)
			{
				comboRule.SelectedIndex = 0;
			}
		}

        /// <summary>
        /// Only IncludeRuleEventsFrom matters here, because friend events are part of the rule list
        /// and must be rebuilt when that object changes.
        /// </summary>
        private void ParentObject_PropertyChanged(object sender, PropertyChangedEventArgs e)
        {
            //stupid dotted path binding won't fire an event when the final property in
            //the property path changes, so we do it manually here

            if (e.PropertyName == "IncludeRuleEventsFrom")
            {
                UpdateRuleEvents();
            }
        }



        //Binds the text of this rulebuilder to the code property of the selected rule
        private void comboRule_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
			// RawCode mode binds Text through BindToPropertyName instead of a selected rule.
			if (Mode == RuleBuilderModeEnum.RawCode)
				return;

			bool IS_FRIEND = true;
			// The old rule binding is cleared first, so an empty selection leaves Text unbound
			// rather than tied to the previous rule.
			BindingOperations.ClearBinding(this, TextProperty);
			IRuleAttribute item = (IRuleAttribute)comboRule.SelectedItem;

			if (item == null)
				return;

			// Each rule's code lives in a property named after the rule plus "Code", e.g.
			// "OnRecalc" becomes "OnRecalcCode".
			String combo_item_value = item.Name + "Code";
			String binding_path = "";

			// Rules from the owner bind to ParentObject directly; friend rules bind through
			// ParentObject.IncludeRuleEventsFrom.
			if (!item.IsFromFriend)
				binding_path = "ParentObject." + combo_item_value;
			else if (item.IsFromFriend == IS_FRIEND)
				binding_path = "ParentObject.IncludeRuleEventsFrom." + combo_item_value;
			
			Binding bind = new Binding(binding_path);
			bind.Mode = BindingMode.TwoWay;
			bind.Source = this;
			bind.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
			BindingOperations.SetBinding(this, XRuleBuilder.TextProperty, bind);

			// The header and footer are rebuilt here because the rule signature changes with the
			// selected rule, even when Header and Footer stay the same.
			SE.Document.HeaderText = this.Header + GetRuleHeader();
			SE.Document.FooterText = GetRuleFooter() + this.Footer;
		}
        
        /// <summary>
        /// Runs after each rule list rebuild. When nothing is selected and the list has items, it
        /// selects the first rule marked DefaultRule by its name, or the first item if none is
        /// marked.
        /// </summary>
        private void XRuleBuilder_RuleEventsChanged()
        {

            if (string.IsNullOrEmpty((string)comboRule.SelectedValue) && comboRule.Items.Count > 0)
            {
                foreach (IRuleAttribute att in m_ruleEvents)
                {
                    if (att.DefaultRule)
                    {
                        comboRule.SelectedValue = att.Name;
                        return;
                    }
                }
                comboRule.SelectedIndex = 0;
            }
        }

        /// <summary>
        /// The selected item is cast to the attribute type that matches the mode, which is what
        /// UpdateRuleEvents put into the list for that mode; RawCode mode adds no signature.
        /// </summary>
        private string GetRuleHeader()
        {
            switch (Mode)
            {
                case RuleBuilderModeEnum.EventSub:
                    return ConfiguratorCodeGenerator.GetRuleEventSubHeader((RuleEventAttribute)comboRule.SelectedItem, ParentObject);
                case RuleBuilderModeEnum.Function:
                    return ConfiguratorCodeGenerator.GetRuleFunctionHeader((RuleFunctionAttribute)comboRule.SelectedItem, ParentObject);
            }
            return "";
        }

        /// <summary>
        /// Function footers also receive the owner's Name, so ParentObject must be set in Function
        /// mode.
        /// </summary>
        private string GetRuleFooter()
        {
            switch (Mode)
            {
                case RuleBuilderModeEnum.EventSub:
                    return ConfiguratorCodeGenerator.GetRuleEventSubFooter((RuleEventAttribute)comboRule.SelectedItem);
                case RuleBuilderModeEnum.Function:
                    return ConfiguratorCodeGenerator.GetRuleFunctionFooter((RuleFunctionAttribute)comboRule.SelectedItem, ParentObject.Name);
            }
            return "";
        }

        /// <summary>
        /// Private notification that RuleEvents was rebuilt, used only to choose a default
        /// selection.
        /// </summary>
        private delegate void RuleEventsChangedEventHandler();
        private event RuleEventsChangedEventHandler RuleEventsChanged;


        //Called when one of the static menu items is clicked.
        //It replaces the editor's selection with the code snippet that belongs to the clicked item
        private void StaticMenuItemClicked(object sender, System.Windows.RoutedEventArgs e)
        {
            // All fixed snippet menu items share this handler and are told apart by comparing
            // their Header with the resource strings.
            MenuItem item = (MenuItem)sender;

            if (item == null)
                return;

            string newCode = "";
            int moveCaretLeft = 0;
            string header = Convert.ToString(item.Header);

            if (header == Engine.Properties.Resources.RuleBuilderMenuIfThenElse)
            {
                newCode = "If  Then\r\n\r\nElse\r\n\r\nEnd If";
                // With each line break counted as one caret position, the snippet is 22 positions
                // long; 22 minus 19 leaves the caret at 3, between "If " and " Then", ready for
                // the condition.
                moveCaretLeft = 19;
            }
            else if (header == Engine.Properties.Resources.RuleBuilderMenuDoWhileLoop)
            {
                newCode = "Do While \r\n\r\nLoop";
                // The snippet is 15 positions long; 15 minus 6 puts the caret at 9, just after "Do
                // While ".
                moveCaretLeft = 6;
            }
            else if (header == Engine.Properties.Resources.RuleBuilderMenuSelectCase)
            {
                newCode = "Select Case \r\n\r\n\tCase \r\n\r\n\tCase \r\n\r\nEnd Select";
                // The snippet is 40 positions long; 40 minus 28 puts the caret at 12, just after
                // "Select Case ".
                moveCaretLeft = 28;
            }
            else if (header == Engine.Properties.Resources.RuleBuilderMenuABS ||
                     header == Engine.Properties.Resources.RuleBuilderMenuACOS ||
                     header == Engine.Properties.Resources.RuleBuilderMenuATAN ||
                     header == Engine.Properties.Resources.RuleBuilderMenuASIN ||
                     header == Engine.Properties.Resources.RuleBuilderMenuCeiling ||
                     header == Engine.Properties.Resources.RuleBuilderMenuCOS ||
                     header == Engine.Properties.Resources.RuleBuilderMenuEXP ||
                     header == Engine.Properties.Resources.RuleBuilderMenuFLOOR ||
                     header == Engine.Properties.Resources.RuleBuilderMenuIEEERemainder ||
                     header == Engine.Properties.Resources.RuleBuilderMenuLOG ||
                     header == Engine.Properties.Resources.RuleBuilderMenuLOG10 ||
                     header == Engine.Properties.Resources.RuleBuilderMenuRound ||
                     header == Engine.Properties.Resources.RuleBuilderMenuSIN ||
                     header == Engine.Properties.Resources.RuleBuilderMenuTAN)
            { 
                // The function name from the menu plus a space is inserted; stepping back 2 puts
                // the caret two positions before the end of the inserted text.
                newCode = header + " ";
                moveCaretLeft = 2;
            }
            else if (header == Engine.Properties.Resources.RuleBuilderMenuPI)
            {
                newCode = "PI ";
                moveCaretLeft = 00;
            }
            else if (header == Engine.Properties.Resources.RuleBuilderMenuEquals ||
                    header == Engine.Properties.Resources.RuleBuilderMenuNotEquals ||
                    header == Engine.Properties.Resources.RuleBuilderMenuGreaterThan ||
                    header == Engine.Properties.Resources.RuleBuilderMenuLessThan ||
                    header == Engine.Properties.Resources.RuleBuilderMenuGreaterThanOrEqualTo ||
                    header == Engine.Properties.Resources.RuleBuilderMenuLessThanOrEqualTo ||
                    header == Engine.Properties.Resources.RuleBuilderMenuPlus ||
                    header == Engine.Properties.Resources.RuleBuilderMenuMinus ||
                    header == Engine.Properties.Resources.RuleBuilderMenuMultiply ||
                    header == Engine.Properties.Resources.RuleBuilderMenuDivide ||
                    header == Engine.Properties.Resources.RuleBuilderMenuEnterParen ||
                    header == Engine.Properties.Resources.RuleBuilderMenuExitParen ||
                    header == Engine.Properties.Resources.RuleBuilderMenuRaised ||
                    header == Engine.Properties.Resources.RuleBuilderMenuIS ||
                    header == Engine.Properties.Resources.RuleBuilderMenuLIKE ||
                    header == Engine.Properties.Resources.RuleBuilderMenuNOTLIKE ||
                    header == Engine.Properties.Resources.RuleBuilderMenuNOT ||
                    header == Engine.Properties.Resources.RuleBuilderMenuISNOT ||
                    header == Engine.Properties.Resources.RuleBuilderMenuAnd ||
                    header == Engine.Properties.Resources.RuleBuilderMenuOr)
            {
                // Operators are inserted as their menu text plus a trailing space, with the caret
                // left after the space so typing continues.
                newCode = (string)item.Header + " ";
                moveCaretLeft = 00;
            }
            else if(header == Engine.Properties.Resources.RuleBuilderMenuAddConfigurator)
            {
                // The dialog returns XML, and the XML is inserted on its own lines. An empty
                // result leaves newCode empty.
                AddConfiguratorWnd wnd = new AddConfiguratorWnd();
                wnd.Owner = UtilityFunctions.GetParentWindow(this);
                string xml = wnd.ShowDialog();

                if (!string.IsNullOrEmpty(xml))
                {
                    newCode = "\r\n" + xml + "\r\n";
                }
                moveCaretLeft = 00;
            }
            else if (header == Engine.Properties.Resources.RuleBuilderMenuAddComponent)
            {
                // The component dialog needs an output: either the owner itself, or the
                // ParentOutput of an OutputAction owner. With neither, nothing is inserted.
                IOutput output = ParentObject as IOutput;
                if (output == null)
                {
                    if ((ParentObject as OutputAction) != null)
                    {
                        output = (ParentObject as OutputAction).ParentOutput;
                    }
                    if (output == null)
                    {
                        System.Diagnostics.Debug.Assert(false);
                        return;
                    }
                }

                AddComponentWnd wnd = new AddComponentWnd(output, AddComponentMode.Standard);
                wnd.Topmost = true;
                wnd.Owner = UtilityFunctions.GetParentWindow(this);
                string xml = wnd.ShowDialog();

                if (!string.IsNullOrEmpty(xml))
                {
                    newCode = "\r\n" + xml + "\r\n";
                }
                moveCaretLeft = 00;
            }

            else if (header == Engine.Properties.Resources.RuleBuilderMenuAddNestedConfiguratorComponent)
            {
                IOutput output = ParentObject as IOutput;
                if (output == null)
                {
                    if ((ParentObject as OutputAction) != null)
                    {
                        output = (ParentObject as OutputAction).ParentOutput;
                    }
                    if (output == null)
                    {
                        return;
                    }
                }

                // Same output lookup as the standard component case, but the dialog and its node
                // run in Nested mode; without an output it returns quietly.
                AddComponentWnd wnd = new AddComponentWnd(output, AddComponentMode.Nested);
                wnd.Topmost = true;
                wnd.Node.Mode = AddComponentMode.Nested;
                wnd.Owner = UtilityFunctions.GetParentWindow(this);
                string xml = wnd.ShowDialog();
                if (!string.IsNullOrEmpty(xml))
                {
                    newCode = "\r\n" + xml + "\r\n";
                }
                moveCaretLeft = 00;
            }

            // Every branch ends here: the current selection, or just the caret when nothing is
            // selected, is replaced by newCode, then the caret steps back by moveCaretLeft.
            TextRange range = new TextRange(SE.SelectedView.Selection.StartOffset, SE.SelectedView.Selection.EndOffset);
            SE.Document.ReplaceText(DocumentModificationType.AddInputSpecial, range, newCode);
            SE.Caret.Offset = SE.Caret.Offset - moveCaretLeft;
        }

        //'FieldMenu_Click is called when you select a variable to insert from the menu
        private void FieldMenu_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // OriginalSource is used because the handler sits on the parent menu while the clicked
            // item is one of the items generated from the field list.
            MenuItem item = (MenuItem)e.OriginalSource;

            if (item == null)
                return;

            // With ItemsSource set, each generated item's Header is the field object itself, so
            // the field name can be read from it; other headers are ignored.
            IGenericField genericField = item.Header as IGenericField;
            if (genericField == null)
                return;

            int moveCaretLeft = 0;
            TextRange range = new TextRange(SE.SelectedView.Selection.StartOffset, SE.SelectedView.Selection.EndOffset);
            SE.Document.ReplaceText(DocumentModificationType.AddInputSpecial, range, genericField.Name);
            SE.Caret.Offset = SE.Caret.Offset - moveCaretLeft;
            // After the field name, a period is inserted through the editor's typing path rather
            // than as plain text, so the editor treats it as typed input.
            char typed = char.Parse(".");
            SE.SelectedView.PerformInsertTyping(typed);
        }

        //'SelectCaseFieldMenu_Click is a special-case Menu item handler
        //It specifically handles the special creation of a "select case" thing
        private void SelectCaseFieldMenu_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // Builds a complete Select Case block over the values of the clicked input field.
            MenuItem item = (MenuItem)e.OriginalSource;

            if (item == null)
                return;

            IGenericInputField genericField = item.Header as IGenericInputField;
            if (genericField == null)
                return;

            // A field with no value list has no cases, so nothing is inserted.
            if (genericField.ValueList.Count == 0)
                return;

            StringBuilder newSelectCase = new StringBuilder();

            // The first line needs no padding because it starts at the caret; every later line is
            // padded with spaces up to the caret's column.
            newSelectCase.Append("Select Case ").Append(genericField.Name).Append(".ValueAsText").Append(Environment.NewLine);

            foreach (XComboBoxItem tmp in genericField.ValueList)
            {
                // For each value, a quoted Case line and an empty body line are added. E.g. field
                // Color with values Red and Blue at caret column 4 gives "Select Case
                // Color.ValueAsText", then 4 spaces and a tab before Case "Red", a body line, the
                // same for "Blue", and 4 spaces before End Select.
                newSelectCase.Append(' ', SE.Caret.CharacterColumn).Append('\t').Append("Case ").Append("\"").Append(Convert.ToString(tmp.Item)).Append("\"").Append(Environment.NewLine);
                newSelectCase.Append(' ', SE.Caret.CharacterColumn).Append('\t').Append('\t').Append(Environment.NewLine);
            }

            newSelectCase.Append(' ', SE.Caret.CharacterColumn).Append("End Select").Append(Environment.NewLine);

            int moveCaretLeft = 0;
            TextRange range = new TextRange(SE.SelectedView.Selection.StartOffset, SE.SelectedView.Selection.EndOffset);
            SE.Document.ReplaceText(DocumentModificationType.AddInputSpecial, range, newSelectCase.ToString());
            SE.Caret.Offset = SE.Caret.Offset - moveCaretLeft;
        }




        //Indicates whether or not the actipro control is changing it's own text
        private Boolean SETextChanging = false;    


        #region Validation

        public delegate void SetErrorViewMessagesEventHandler(ConfiguratorIO theScriptEngine);

        public delegate void ValidateCodeEventHandler(string textToRun, ConfiguratorIO theScriptEngine, ObservableCollection<StringClass> refAssyPaths);
        /// <summary>
        /// Compiles the wrapped rule text on the calling thread and shows the results at once;
        /// nothing is compiled without a configurator.
        /// </summary>
        private void ValidateSynch()
        {
            if (Configurator == null)
                return;

            Compiler comp = new Compiler();
            comp.Compile
                (
                GetTempCodeFile(),
                false,
                false,
                false,
                false,
                "",
                Configurator.Info,
                Configurator.ConfiguratorDirectory);
            
            SetErrorViewMessages(comp);
        }

        /// <summary>
        /// The code text and the configurator values are gathered on the UI thread before the
        /// worker starts, because the worker must not read the editor or dependency properties.
        /// </summary>
        private void ValidateASynch()
        {
            if (Configurator == null)
                return;

            var worker = new System.ComponentModel.BackgroundWorker();

            worker.WorkerReportsProgress = true;
            worker.DoWork += new DoWorkEventHandler(backgroundWorker_DoWork);
            worker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(backgroundWorker_RunWorkerCompleted);
            worker.ProgressChanged += new ProgressChangedEventHandler(backgroundWorker_ProgressChanged);


            // The array order is the contract with backgroundWorker_DoWork: code text, compiler,
            // configurator info, configurator directory.
            object[] args = new object[4];

            args[0] = GetTempCodeFile();
            args[1] = new Compiler();
            args[2] = Configurator.Info;
            args[3] = Configurator.ConfiguratorDirectory;

            worker.RunWorkerAsync(args);
        }

        /// <summary>
        /// Runs on a worker thread and touches only the values it was handed.
        /// </summary>
        void backgroundWorker_DoWork(object sender, DoWorkEventArgs e)
        {
            object[] args = (object[])e.Argument;

            string textToValidate = Convert.ToString(args[0]);
            Compiler comp = (Compiler)args[1];
            ConfiguratorInfo info = (ConfiguratorInfo)args[2];
            string configDir = Convert.ToString(args[3]);

            comp.Compile(
                textToValidate,
                false,
                false,
                false,
                false,
                "",
                info,
                configDir);

            BackgroundWorker w = sender as BackgroundWorker;
            // The finished compiler is handed back through ReportProgress, whose handler runs on
            // the UI thread, where the error viewer can be updated.
            w.ReportProgress(100, comp);
        }

        void backgroundWorker_ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            SetErrorViewMessages(e.UserState as Compiler);
        }

        void backgroundWorker_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            //since we are visualizing progress already, this event really isn't necesssary
        }



        private void SetErrorViewMessages(Compiler compiler)
        {
            int firstLineOfLoadItScript = UtilityFunctions.GetLineCountOfString(SE.Document.HeaderText) + 1; 
            int lastLineOfRuleBuilderInLoadItScript = firstLineOfLoadItScript + UtilityFunctions.GetLineCountOfString(SE.Document.Text);

            errorViewer.XCompilerMessages = compiler.GetCompilerMessagesFromLines(firstLineOfLoadItScript, lastLineOfRuleBuilderInLoadItScript);
        }


        #endregion

        /// <summary>
        /// Regenerates the configurator's rule builder header, then revalidates against it.
        /// </summary>
        private void btnRefresh_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            if (Configurator != null)
            {
                Configurator.RefreshRulebuilderHeader();
            }
            ValidateASynch();
        }

        //keep track of the last line and last line count so we can determine if we need 
        //to revalidate or not
        private int m_lastLine = 0;
        private int m_lastNumOfLines = 0;

        #region ActiproSE Events
        /// <summary>
        /// Copies the editor text into Text, and through any binding into the owner. The flag keeps
        /// TextPropertyChanged from writing the same text back into the editor.
        /// </summary>
        private void SE_TextChanged(object sender, EventArgs e)
        {
            SETextChanging = true;
            Text = SE.Text;
            SETextChanging = false;

            // Revalidation only happens when the caret has moved to another line and the document
            // has fewer than 2000 lines, so typing on one line does not recompile on every
            // keystroke.
            if (m_lastLine != SE.Caret.DocumentPosition.Line && SE.Document.Lines.Count < 2000)
            {
                ValidateASynch();
            }

            m_lastLine = SE.Caret.DocumentPosition.Line;
            m_lastNumOfLines = SE.Document.Lines.Count;
        }

        /// <summary>
        /// The XAML wires both GotFocus and LostFocus of the editor to this handler, so entering
        /// and leaving the editor both start a background validation.
        /// </summary>
        private void SE_GotFocus(object sender, EventArgs e)
        {
            ValidateASynch();
        }

        #endregion

        /// <summary>
        /// Prepares the editor document with the shared VB language and .NET resolver from
        /// ActiproManager, and a newly generated GUID as its file name.
        /// </summary>
        private void RefreshSESharedVariables()
        {
            if (Configurator == null)
            {
                System.Diagnostics.Debug.Assert(false);
                return;
            }

            SE.Document.Filename = Guid.NewGuid().ToString();

            SE.Document.Language = ActiproManager.Me.VBLanguage;
            SE.Document.LanguageData = ActiproManager.Me.DotNetResolver;
        }


        /// <summary>
        /// Shows the complete wrapped code, the same text that is validated, in a dialog; this
        /// reads Configurator without a null check.
        /// </summary>
        private void btnShowInCodeFile_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            CodeViewerDialog codeViewDialog =
                new CodeViewerDialog(
                GetTempCodeFile(),
                Configurator.ConfiguratorPath,
                Configurator.Info);

            codeViewDialog.ShowDialog();
        }



        /// <summary>
        /// Opens a larger modal copy of this editor that shares the owner, so edits there reach the
        /// same code properties through bindings.
        /// </summary>
        private void btnPopout_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            XRuleBuilderDialog wnd = new XRuleBuilderDialog();
            // Configurator is copied before ParentObject, so the owner change can set up the
            // editor language, and before Mode, so the header regenerates. BindToPropertyName
            // follows Mode, so in raw-code mode it binds the dialog's text to the owner. The rule
            // selection is copied last, once the list exists.
            wnd.RuleBuilder.Configurator = this.Configurator;
            wnd.RuleBuilder.ParentObject = this.ParentObject;
            wnd.RuleBuilder.Mode = this.Mode;
            wnd.RuleBuilder.BindToPropertyName = this.BindToPropertyName;
            wnd.RuleBuilder.comboRule.SelectedItem = this.comboRule.SelectedItem;

            Window parentWindow = Window.GetWindow(this);
            wnd.Owner = parentWindow;
            wnd.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            // The dialog is 100 pixels smaller than its owner window, with 300 as the fallback: a
            // 1000-wide owner gives 900, a 200-wide owner gives 300.
            wnd.Width = parentWindow.ActualWidth > 300 ? parentWindow.ActualWidth - 100 : 300;
            wnd.Height = parentWindow.ActualHeight > 300 ? parentWindow.ActualHeight - 100 : 300;

            wnd.ShowDialog();
        }

        /// <summary>
        /// Builds the full code that is compiled or shown: document header, the editor text
        /// indented, then the document footer. Rule bodies get two tabs and raw code one.
        /// </summary>
        private String GetTempCodeFile()
        {
            StringBuilder retString = new StringBuilder();
            switch (Mode)
            {
                case RuleBuilderModeEnum.EventSub:
                    {
                        retString.Append(SE.Document.HeaderText);
                        ConfiguratorCodeGenerator.AddIndentedString(SE.Text, "\t" + '\t', retString);
                        retString.Append(SE.Document.FooterText);
                        break;
                    }
                case RuleBuilderModeEnum.Function:
                    {
                        retString.Append(SE.Document.HeaderText);
                        // Function mode passes the text through FunctionifyString before indenting
                        // it, so the function body is compiled in its transformed form.
                        ConfiguratorCodeGenerator.AddIndentedString(ConfiguratorCodeGenerator.FunctionifyString(SE.Text),   "\t" + '\t', retString);
                        retString.Append(SE.Document.FooterText);
                        break;
                    }
                case RuleBuilderModeEnum.RawCode:
                    {
                        retString.Append(SE.Document.HeaderText);
                        ConfiguratorCodeGenerator.AddIndentedString(SE.Text, "\t", retString);
                        retString.Append(SE.Document.FooterText);
                        break;
                    }
            }

            return retString.ToString();
        }

        //Responds to double clicks on XErrorViewer
        private void errorViewer_GridDoubleClicked(XCompilerMessage xCompilerMessageClicked)
        {
            if(xCompilerMessageClicked == null)
                return;

            // RelativeLine counts from 1 while Lines counts from 0, e.g. RelativeLine 3 selects
            // Lines[2]; the bounds check skips messages past the last line.
            int absLine = xCompilerMessageClicked.RelativeLine;
            int line = absLine -1;
            if (SE.Document.Lines.Count - 1 >= line)
            {
                SE.SelectedView.Selection.SelectRange(SE.Document.Lines[absLine-1].TextRange);
                SE.Focus();
            }
        }
	}
}
