/*
 * Pairs a tree of outputs with a property area: choosing a node shows the one property panel that
 * matches the node's type and hands that node to it. The panels are declared in XAML inside
 * gridProperties and kept as named fields, so they survive being removed from the grid and can be
 * re-added on later selections. Configurator is a dependency property whose changes are also
 * announced through INotifyPropertyChanged. The control is its own DataContext, so XAML bindings
 * resolve against its properties.
 */
using System;
using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;

namespace Engine
{
    /// <summary>
    /// Interaction logic for OutputTree.xaml
    /// </summary>
    public partial class OutputTree : UserControl, INotifyPropertyChanged
    {
        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(string propertyName)
        {
            // Raises the event only when someone is subscribed.
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        public ConfiguratorProject Configurator
        {
            get { return (ConfiguratorProject)GetValue(ConfiguratorProperty); }
            set { SetValue(ConfiguratorProperty, value); }
        }

        public static readonly DependencyProperty ConfiguratorProperty =
            DependencyProperty.Register
            (
                "Configurator",
                typeof(ConfiguratorProject),
                typeof(OutputTree),
                new FrameworkPropertyMetadata((ConfiguratorProject)null, new PropertyChangedCallback(ConfiguratorPropertyChanged))
            );

        // ===============================================================================
        private static void ConfiguratorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        // ===============================================================================
        {
            // Relays each Configurator change to PropertyChanged listeners; nothing else is
            // updated here.
            OutputTree thisTree = (OutputTree)obj;
            thisTree.NotifyPropertyChanged("Configurator");
        }

        /// <summary>
        /// Exposes the shared ConfigureSettingsClass instance so bindings against this control can
        /// reach it.
        /// </summary>
        public ConfigureSettingsClass ConfigureSettings
        {
            get { return ConfigureSettingsClass._me; }
        }

        #region Constructor
        // ===============================================================================
        public OutputTree()
        // ===============================================================================
        {
            // The shared dictionary is merged and DataContext set before InitializeComponent so
            // the XAML finds both when it loads.
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            InitializeComponent();
        }

        #endregion

        // ===============================================================================
        private void fieldTree_SelectedItemChanged(ITreeviewInterop NewlySelectedItem)
        // ===============================================================================
        {
            // A null selection removes every panel, including the ones declared in XAML, so
            // nothing is shown.
            if (NewlySelectedItem == null)
            {
                gridProperties.Children.Clear();
            }
            else if (NewlySelectedItem as OutputCAD3D != null)
            {
                // Each branch clears the grid before adding, since a panel that is still its
                // child, from XAML or an earlier selection, can't be added twice. It then makes
                // the panel Visible, as XAML declares them Collapsed, and gives it the selected
                // node.
                gridProperties.Children.Clear();
                Output3DCADProperties.Visibility = Visibility.Visible;
                Output3DCADProperties.Output = (OutputCAD3D)NewlySelectedItem;
                gridProperties.Children.Add(Output3DCADProperties);
            }
            else if (NewlySelectedItem as CADDrawing != null)
            {
                gridProperties.Children.Clear();
                CADDrawingProperties.Visibility = Visibility.Visible;
                CADDrawingProperties.Drawing = (CADDrawing)NewlySelectedItem;
                gridProperties.Children.Add(CADDrawingProperties);
            }
            else if (NewlySelectedItem as CADDrawingView != null)
            {
                gridProperties.Children.Clear();
                CADDrawingViewProperties.Visibility = Visibility.Visible;
                CADDrawingViewProperties.DrawingView = (CADDrawingView)NewlySelectedItem;
                gridProperties.Children.Add(CADDrawingViewProperties);
            }
            else if (NewlySelectedItem as OutputAutoCad != null)
            {
                gridProperties.Children.Clear();
                OutputAutoCADProperties.Visibility = Visibility.Visible;
                OutputAutoCADProperties.Output = (OutputAutoCad)NewlySelectedItem;
                gridProperties.Children.Add(OutputAutoCADProperties);
            }
            else if (NewlySelectedItem as OutputAction != null)
            {
                gridProperties.Children.Clear();
                ActionProperties.Visibility = Visibility.Visible;
                ActionProperties.Action = (OutputAction)NewlySelectedItem;
                gridProperties.Children.Add(ActionProperties);
            }
            else if (NewlySelectedItem as OutputExcel != null ||
                     NewlySelectedItem as OutputWord != null)
            {
                // Excel and Word outputs share the generic output panel, which takes the node as
                // an IOutput.
                gridProperties.Children.Clear();
                OutputProperties.Visibility = Visibility.Visible;
                OutputProperties.Output = (IOutput)NewlySelectedItem;
                gridProperties.Children.Add(OutputProperties);
            }
            else if (NewlySelectedItem as OutputBOM != null)
            {
                gridProperties.Children.Clear();
                BOMProperties.Visibility = Visibility.Visible;
                BOMProperties.ParentBOM = (OutputBOM)NewlySelectedItem;
                gridProperties.Children.Add(BOMProperties);
            }
            else
            {
                // A node of any other type leaves the area empty; the branches are tried in order,
                // so a node matching more than one type gets the first matching panel.
                gridProperties.Children.Clear();
            }
        }
    }
}
