/*
 * Hosts a WPF property page for one drawing view, bound field by field to the view held in the
 * DrawingView dependency property. The constructor builds a configurator page holding one General
 * group of text, check box and numeric fields, each wrapped in its control. Each field's Value is
 * two-way bound through the DrawingView property of this panel, so edits go straight to the view
 * and the view's values fill the fields. Assigning a new view moves the PropertyChanged
 * subscription from the old view to the new one and sets the scale inputs on or off for it. Events
 * from the view then resync the name and scale fields and switch the scale inputs on or off.
 */
using Microsoft.Win32;
using System;
using System.Windows;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Controls;
using System.Windows.Data;

namespace Engine
{
	/// <summary>
	/// Interaction logic for XCADDrawingViewProperties.xaml
	/// </summary>
	public partial class XCADDrawingViewProperties : Engine.XProperties
	{
        #region PropertyChanged

        /// <summary>
        /// Backing delegate for the hand-written PropertyChanged event; null while nobody is
        /// subscribed.
        /// </summary>
        private PropertyChangedEventHandler PropertyChangedEvent;

        public event PropertyChangedEventHandler PropertyChanged
        {
            // Synchronized on an instance accessor locks on this panel, so concurrent add and
            // remove calls cannot lose a handler while the delegate is recombined.
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                PropertyChangedEvent = (PropertyChangedEventHandler)System.Delegate.Combine(PropertyChangedEvent, value);
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                PropertyChangedEvent = (PropertyChangedEventHandler)System.Delegate.Remove(PropertyChangedEvent, value);
            }
        }

        /// <summary>
        /// Raises PropertyChanged with the given name and does nothing when no handler is attached.
        /// </summary>
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChangedEvent != null)
            {
                PropertyChangedEvent(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        /// <summary>
        /// Uses the registered name of a dependency property, so callers pass DrawingViewProperty
        /// rather than repeat the "DrawingView" string.
        /// </summary>
        public void NotifyPropertyChanged(DependencyProperty property)
        {
            NotifyPropertyChanged(property.Name);
        }

        #endregion

        /// <summary>
        /// Each model object below is paired with the control built from it; the model carries
        /// name, description, value and Enabled, and the control is what the page shows.
        /// </summary>
        private ConfiguratorPage PagePropertiesPage;
        private XPage PagePropertiesPageControl;
        private ConfiguratorGroup GeneralGroup;
        private TextField ViewName;
        private XTextBox ViewNameControl;
        private TextField FullName;
        private XTextBoxButton FullNameControl;
        private BooleanField AutoDimension;
        private XCheckBox AutoDimensionControl;
        private BooleanField AutoPosition;
        private XCheckBox AutoPositionControl;
        private BooleanField Autosize;
        private XCheckBox AutosizeControl;
        private BooleanField UseCustomScale;
        private XCheckBox UseCustomScaleControl;
        private DoubleField ScaleNumerator;
        private XTextBox ScaleNumeratorControl;
		private DoubleField ScaleDenominator;
		private XTextBox ScaleDenominatorControl;

        public CADDrawingView DrawingView
        {
            get{return (CADDrawingView)GetValue(DrawingViewProperty);}
            set{SetValue(DrawingViewProperty, value);}
        }

        /// <summary>
        /// Registered with a change callback so that replacing the view rewires event subscriptions
        /// and the rule builder's parent, not just the bindings.
        /// </summary>
        public static readonly DependencyProperty DrawingViewProperty = DependencyProperty.Register(
            "DrawingView", 
            typeof(CADDrawingView), 
            typeof(XCADDrawingViewProperties), 
            new PropertyMetadata(
                new PropertyChangedCallback(
                    DrawingViewPropertyChanged)));

        /// <summary>
        /// Runs on every change of DrawingView, including a change to or from null.
        /// </summary>
        private static void DrawingViewPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            XCADDrawingViewProperties properties = (XCADDrawingViewProperties)obj;

            CADDrawingView oldView = (CADDrawingView)e.OldValue;
            // The old view is detached first; otherwise its later property changes would still
            // resync this panel's fields after another view is shown.
            if (oldView != null)
            {
                oldView.PropertyChanged -= properties.DrawingView_PropertyChanged;
            }

            properties.NotifyPropertyChanged(XCADDrawingViewProperties.DrawingViewProperty);
            
            CADDrawingView view = (CADDrawingView)e.NewValue;
            if (view != null)
            {
                view.PropertyChanged += properties.DrawingView_PropertyChanged;
                // The scale inputs follow the new view's flags at once, not only after one changes.
                properties.RefreshEnableds();
            }

			// The cast also passes null through, so clearing DrawingView clears the rule builder's
			// parent object.
			properties.ruleBuilder.ParentObject = (IHierarchicalObject)e.NewValue;
		}
		

		/// <summary>
		/// Builds the panel with this instance as its own data context so XAML bindings resolve
		/// against DrawingView here.
		/// </summary>
		public XCADDrawingViewProperties()
		{
			// The shared dictionary is merged before InitializeComponent so resources referenced
			// from the XAML can be found while it loads.
			Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
			DataContext = this;

			this.InitializeComponent();
			// Must follow InitializeComponent, because it adds the page to gridProperties and uses
			// ruleBuilder, elements that only exist once the XAML has loaded.
			this.InitializePropertyFields();

			// The rule builder is left with only the menus that are not collapsed here.
			ruleBuilder.AddConfiguratorMenuVisibility = Visibility.Collapsed;
			ruleBuilder.AddComponentMenuVisibility = Visibility.Collapsed;
			ruleBuilder.AddNestedConfiguratorComponentMenuVisibility = Visibility.Collapsed;
		}

		/// <summary>
		/// Creates the field tree (page, then General group, then fields), gives each field a
		/// localized name and description, binds its Value to the matching view property, and
		/// finally places the page's frame in the grid.
		/// </summary>
		private void InitializePropertyFields()
        {
            // The page has no parent; every field is created with GeneralGroup as parent, which
            // places it in that group on this page.
            PagePropertiesPage = new ConfiguratorPage(null);
            PagePropertiesPageControl = new XPage(PagePropertiesPage);
            GeneralGroup = new ConfiguratorGroup(PagePropertiesPage);
			ViewName = new TextField(GeneralGroup);
            ViewNameControl = new XTextBox(ViewName);
            FullName = new TextField(GeneralGroup);
            FullNameControl = new XTextBoxButton(FullName);
            AutoDimension = new BooleanField(GeneralGroup);
            AutoDimensionControl = new XCheckBox(AutoDimension);
            AutoPosition = new BooleanField(GeneralGroup);
            AutoPositionControl = new XCheckBox(AutoPosition);
            Autosize = new BooleanField(GeneralGroup);
            AutosizeControl = new XCheckBox(Autosize);
            UseCustomScale = new BooleanField(GeneralGroup);
            UseCustomScaleControl = new XCheckBox(UseCustomScale);
            ScaleNumerator = new DoubleField(GeneralGroup);
			ScaleNumeratorControl = new XTextBox(ScaleNumerator);
			ScaleDenominator = new DoubleField(GeneralGroup);
			ScaleDenominatorControl = new XTextBox(ScaleDenominator);

			FullNameControl.ButtonClicked += new XTextBoxButton.ButtonClickedEventHandler(FullNameControl_ButtonClicked);

            // Descriptions are tagged with the current UI culture's three-letter ISO code in lower
            // case, for example "eng" for an English UI.
            string WorkingLanguage = System.Threading.Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();

            LanguageTag tag = null;

            PagePropertiesPage.Name = Engine.Properties.Resources.CADDrawingPropertiesName;
            tag = new LanguageTag(Engine.Properties.Resources.CADDrawingPropertiesDesc, WorkingLanguage);
            PagePropertiesPage.LocalizedDescriptions.Add(tag);

            GeneralGroup.Name = Engine.Properties.Resources.General;

			ViewName.Name = Engine.Properties.Resources.Name;
			tag = new LanguageTag(Engine.Properties.Resources.ConfiguratorNameDesc, WorkingLanguage);
			ViewName.LocalizedDescriptions.Add(tag);
			// The path is DrawingView followed by the registered name of NameProperty, resolved
			// against this panel because Source is set to this.
			Binding newBinding = new Binding(DrawingViewProperty.Name + "." + GenericOutputField<bool>.NameProperty.Name);
			// TwoWay with the PropertyChanged trigger writes every keystroke or toggle into the
			// view at once instead of waiting for focus to leave the control.
			newBinding.Mode = BindingMode.TwoWay;
			newBinding.Source = this;
			newBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
			BindingOperations.SetBinding(ViewName, GenericField<string>.ValueProperty, newBinding);

			FullName.Name = Engine.Properties.Resources.FullName;
			tag = new LanguageTag(Engine.Properties.Resources.FullNameDescription, WorkingLanguage);
			FullName.LocalizedDescriptions.Add(tag);
			newBinding = new Binding(DrawingViewProperty.Name + ".FullName");
			newBinding.Mode = BindingMode.TwoWay;
			newBinding.Source = this;
			newBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
			BindingOperations.SetBinding(FullName, GenericField<string>.ValueProperty, newBinding);

			AutoDimension.Name = Engine.Properties.Resources.AutoDimension;
			tag = new LanguageTag(Engine.Properties.Resources.AutoDimensionDesc, WorkingLanguage);
			AutoDimension.LocalizedDescriptions.Add(tag);
			newBinding = new Binding(DrawingViewProperty.Name + ".AutoDimension");
			newBinding.Mode = BindingMode.TwoWay;
			newBinding.Source = this;
			newBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
			BindingOperations.SetBinding(AutoDimension, GenericField<bool>.ValueProperty, newBinding);

			AutoPosition.Name = Engine.Properties.Resources.AutoPosition;
			tag = new LanguageTag(Engine.Properties.Resources.AutoPositionDesc, WorkingLanguage);
			AutoPosition.LocalizedDescriptions.Add(tag);
			newBinding = new Binding(DrawingViewProperty.Name + ".AutoPosition");
			newBinding.Mode = BindingMode.TwoWay;
			newBinding.Source = this;
			newBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
			BindingOperations.SetBinding(AutoPosition, GenericField<bool>.ValueProperty, newBinding);

			Autosize.Name = Engine.Properties.Resources.Autosize;
			tag = new LanguageTag(Engine.Properties.Resources.AutosizeDesc, WorkingLanguage);
			Autosize.LocalizedDescriptions.Add(tag);
			newBinding = new Binding(DrawingViewProperty.Name + ".Autosize");
			newBinding.Mode = BindingMode.TwoWay;
			newBinding.Source = this;
			newBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
			BindingOperations.SetBinding(Autosize, GenericField<bool>.ValueProperty, newBinding);

			UseCustomScale.Name = Engine.Properties.Resources.UseCustomScale;
			tag = new LanguageTag(Engine.Properties.Resources.UseCustomScaleDesc, WorkingLanguage);
			UseCustomScale.LocalizedDescriptions.Add(tag);
			newBinding = new Binding(DrawingViewProperty.Name + ".UseCustomScale");
			newBinding.Mode = BindingMode.TwoWay;
			newBinding.Source = this;
			newBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
			BindingOperations.SetBinding(UseCustomScale, GenericField<bool>.ValueProperty, newBinding);

			ScaleNumerator.Name = Engine.Properties.Resources.ScaleNumerator;
			tag = new LanguageTag(Engine.Properties.Resources.ScaleNumeratorDesc, WorkingLanguage);
			ScaleNumerator.LocalizedDescriptions.Add(tag);
			newBinding = new Binding(DrawingViewProperty.Name + ".ScaleNumerator");
			newBinding.Mode = BindingMode.TwoWay;
			newBinding.Source = this;
			newBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
			BindingOperations.SetBinding(ScaleNumerator, GenericField<double>.ValueProperty, newBinding);

			ScaleDenominator.Name = Engine.Properties.Resources.ScaleDenominator;
			tag = new LanguageTag(Engine.Properties.Resources.ScaleDenominatorDesc, WorkingLanguage);
			ScaleDenominator.LocalizedDescriptions.Add(tag);
			newBinding = new Binding(DrawingViewProperty.Name + ".ScaleDenominator");
			newBinding.Mode = BindingMode.TwoWay;
			newBinding.Source = this;
			newBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
			BindingOperations.SetBinding(ScaleDenominator, GenericField<double>.ValueProperty, newBinding);

			// The page's ControlFrame is the one visual added to the panel; the individual
			// controls appear only through it.
			this.gridProperties.Children.Add(PagePropertiesPage.ControlFrame);
		}

		

		private void FullNameControl_ButtonClicked()
		{
		}

        /// <summary>
        /// Only name, scale and sizing changes get extra handling; other property names fall
        /// through and rely on their bindings alone.
        /// </summary>
        void DrawingView_PropertyChanged(object sender, System.ComponentModel.PropertyChangedEventArgs e)
        {
			switch (e.PropertyName)
			{
				case "Name":
					NameChanged();
					break;
				case "ScaleNumerator":
					ScaleNumeratorChanged();
					break;
				case "ScaleDenominator":
					ScaleDenominatorChanged();
					break;
				case "Autosize":
					AutoSizeChanged();
					break;
				case "UseCustomScale":
					UseCustomScaleChanged();
					break;
			}
		}
		
		private void UseCustomScaleChanged()
		{
			RefreshEnableds();
		}

		private void AutoSizeChanged()
		{
			RefreshEnableds();
		}

		/// <summary>
		/// The scale inputs depend on two flags: Autosize true disables all three; Autosize false
		/// with UseCustomScale false enables only the check box; Autosize false with UseCustomScale
		/// true enables the check box, numerator and denominator.
		/// </summary>
		private void RefreshEnableds()
		{
			UseCustomScale.Enabled = !DrawingView.Autosize;
			ScaleDenominator.Enabled = !DrawingView.Autosize && DrawingView.UseCustomScale;
			ScaleNumerator.Enabled = !DrawingView.Autosize && DrawingView.UseCustomScale;
		}

		/// <summary>
		/// Copies the view's current name into the field, skipping the copy when no view is
		/// attached; the two scale handlers below follow the same pattern.
		/// </summary>
		private void NameChanged()
		{
			if (DrawingView != null)
			{
				ViewName.Value = DrawingView.Name;
			}
		}

		private void ScaleNumeratorChanged()
		{
			if (DrawingView != null)
			{
				ScaleNumerator.Value = DrawingView.ScaleNumerator;
			}
		}

		private void ScaleDenominatorChanged()
		{
			if (DrawingView != null)
			{
				ScaleDenominator.Value = DrawingView.ScaleDenominator;
			}
		}
		
	}
}
