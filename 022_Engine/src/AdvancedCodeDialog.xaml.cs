/*
 * Dialog window that shows a configurator project and closes on OK. The constructor merges the
 * shared resource dictionary before InitializeComponent, so resources used by the XAML are found.
 * It makes the window its own DataContext so bindings can reach Configurator, and then stores the
 * project.
 */
using System.Windows.Media.Animation;
using System.Windows;
using System.Windows.Controls;
using Inventor;
using System.Runtime.CompilerServices;


namespace Engine
{
    public partial class AdvancedCodeDialog : Window
    {
        
        //constructor
        public AdvancedCodeDialog(ConfiguratorProject configurator)
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            InitializeComponent();
            Configurator = configurator;
        }
      
     
       
       /// <summary>
       /// A dependency property, so XAML bindings update when Configurator is set after
       /// InitializeComponent.
       /// </summary>
       public static readonly DependencyProperty ConfiguratorProperty = DependencyProperty.Register("Configurator", typeof(ConfiguratorProject), typeof(AdvancedCodeDialog), new PropertyMetadata(ConfiguratorPropertyChanged)); 		


        public ConfiguratorProject Configurator
        {
            get { return (ConfiguratorProject)GetValue(ConfiguratorProperty); }
            set { SetValue(ConfiguratorProperty, value); }


        }
        private static void ConfiguratorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)

        { AdvancedCodeDialog dlg = (AdvancedCodeDialog)obj; }

 
    //btnOK
  
    private void btnOK_Click(object sender, RoutedEventArgs e)
    {
        // Wired to the OK button, which IsDefault also lets the Enter key trigger.
        Close();
    }
    
 }
}
