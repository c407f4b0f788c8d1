/*
 * Shows the help items of an IHelpOwner as bold titles over wrapped descriptions, for use inside
 * tooltips. The XAML binds its ItemsControl to RuleObject.HelpItems by element name, so the
 * control's DataContext plays no part. The AddConfiguratorWnd tooltip, for example, binds
 * RuleObject to its Node.
 */
using System.Windows.Controls;
using System.Windows;
using System.Collections.ObjectModel;

namespace Engine
{
    /// <summary>
    /// Interaction logic for ToolTipRuleHelp.xaml
    /// </summary>
    public partial class ToolTipRuleHelp : UserControl
    {
        public static readonly DependencyProperty RuleObjectProperty = DependencyProperty.Register("RuleObject", typeof(IHelpOwner), typeof(ToolTipRuleHelp), new PropertyMetadata(RuleObjectPropertyChanged));
        public IHelpOwner RuleObject
        {
            get { return (IHelpOwner)GetValue(RuleObjectProperty); }
            set { SetValue(RuleObjectProperty, value); }
        }
        private static void RuleObjectPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Returns a new list of four items built from string resources. The add-configurator title
        /// and description come first with an image file name, followed by path, name and visible
        /// entries with empty image names.
        /// </summary>
        public static ObservableCollection<HelpItem> GetTestHelpItems()
        {
            ObservableCollection<HelpItem> list = new ObservableCollection<HelpItem>();
            list.Add(new HelpItem(Properties.Resources.RuleAddConfiguratorTitle, Properties.Resources.RuleAddConfiguratorDesc, "ADDCONFIGURATOR.png"));
            list.Add(new HelpItem(Properties.Resources.Path, Properties.Resources.RuleAddConfiguratorPathDesc, ""));
            list.Add(new HelpItem(Properties.Resources.RuleAddConfiguratorNameTitle, Properties.Resources.RuleAddConfiguratorNameDesc, ""));
            list.Add(new HelpItem(Properties.Resources.RuleAddConfiguratorVisibleTitle, Properties.Resources.RuleAddConfiguratorVisibleDesc, ""));
            return list;
        }

        public ToolTipRuleHelp()
        {
            // Shared resources are merged before InitializeComponent so they are available while
            // the XAML loads.
            Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            InitializeComponent();
        }
    }
}
