/*
 * A two-column editor panel: the left column holds a tree of the project's pages, groups and
 * fields, and the right column shows the property editor for the selected item. The control
 * exposes the project through a dependency property and also raises PropertyChanged for it. When a
 * tree item is selected, the right-hand grid is emptied and only the matching editor is put back.
 * The XAML starts all four editors collapsed inside that grid, so the first non-null selection
 * removes every editor but one.
 */
namespace Engine
{
    using System;
    using System.ComponentModel;
    using System.Windows;
    using System.Windows.Automation.Peers;
    using System.Windows.Automation.Provider;
    using System.Windows.Controls;
    using System.Windows.Controls.Primitives;

    /// <summary>
    /// Interaction logic for InputTree.xaml
    /// </summary>
    public partial class InputTree : UserControl, System.ComponentModel.INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(string propertyName)
        {
            // With no subscribers the event is null, and the call does nothing.
            if (this.PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        public static readonly DependencyProperty ConfiguratorProperty =
            DependencyProperty.Register("Configurator", typeof(ConfiguratorProject), typeof(InputTree), new FrameworkPropertyMetadata(new PropertyChangedCallback(ConfiguratorPropertyChanged)));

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

        private static void ConfiguratorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // The callback is registered only for InputTree, so this cast always succeeds.
            InputTree ip = obj as InputTree;

            // Repeats the dependency-property change as a PropertyChanged event for listeners that
            // use that interface.
            ip.NotifyPropertyChanged("Configurator");
        }

        public ConfigureSettingsClass ConfigureSettings
        {
            get
            {
                
                // Every instance returns the same shared static object.
                return ConfigureSettingsClass._me;
            }
        }

        public InputTree()
        {
            //add merged dictionaries.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);

            //Make a reference to itself in the DataContext 
            this.DataContext = this;

            // The shared dictionary is merged and DataContext is set first, so resources and
            // bindings in the XAML resolve when it loads.
            InitializeComponent();
        }

        private void fieldTree_SelectedItemChanged(ITreeviewInterop NewlySelectedItem)
        {
            
            // A null selection empties the panel and shows no editor.
            if (NewlySelectedItem == null)
            {
                gridProperties.Children.Clear();
            }
            else if (NewlySelectedItem.GetType().Equals(typeof(ConfiguratorPage)))
            {
                gridProperties.Children.Clear();

                // Page and group use exact type equality, so subclasses of these types fall
                // through to the later checks.
                PageProperties.Visibility = System.Windows.Visibility.Visible;
                PageProperties.ParentPage = (ConfiguratorPage)NewlySelectedItem;

                gridProperties.Children.Add(PageProperties);
            }
            else if (NewlySelectedItem.GetType().Equals(typeof(ConfiguratorGroup)))
            {
                gridProperties.Children.Clear();

                GroupProperties.Visibility = System.Windows.Visibility.Visible;
                GroupProperties.ParentGroup = (ConfiguratorGroup)NewlySelectedItem;

                gridProperties.Children.Add(GroupProperties);
            }
            else if (NewlySelectedItem.GetType().BaseType != null  && NewlySelectedItem.GetType().BaseType.Name == "GenericInputField`1" )
            {
                gridProperties.Children.Clear();

                FieldProperties.Visibility = System.Windows.Visibility.Visible;

                FieldProperties.ParentField = (IGenericInputField)NewlySelectedItem;


                gridProperties.Children.Add(FieldProperties);
            }
            else if(NewlySelectedItem as ConfiguratorProject != null)
            {
                // Uses an 'as' test, so subclasses also match; a type matching no branch leaves
                // the panel unchanged.
                gridProperties.Children.Clear();
                ConfiguratorProperties.Visibility = System.Windows.Visibility.Visible;
                gridProperties.Children.Add(ConfiguratorProperties);
            }
        }

    }
}
