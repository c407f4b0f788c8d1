/*
 * Models one rule that adds a configurator, with its inputs kept as dependency properties so it
 * can be edited through bindings. Changing Path, Name or IsVisible raises PropertyChanged for that
 * property and then calls SetRuleText, which rebuilds RuleText. The RuleText callback then raises
 * its own notification, so listeners see the input change first and the text change second. Title
 * and HelpItems supply fixed, resource-based text for the help display.
 */
using System;
using System.Linq;
using System.Text;
using System.ComponentModel;
using System.Xml.Serialization;
using System.Windows;
using System.Collections.ObjectModel;


namespace Engine
{
    public class AddConfiguratorNode : DependencyObject, IRuleNode, IHelpOwner
    {
        #region INotifyPropertyChanged Members

        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Notifies Users of Changes to Properties of this model.
        /// </summary>
        /// <param name="propertyName">Name of the Property changed</param>
        public void NotifyPropertyChanged(String propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        /// <summary>
        /// Lets the property-changed callbacks pass the DependencyProperty itself. The registered
        /// name, such as "Path", becomes the event's property name.
        /// </summary>
        public void NotifyPropertyChanged(DependencyProperty property)
        {
            NotifyPropertyChanged(property.Name);
        }
        #endregion

        #region Dependency Properties

        public string Path
        {
            get { return (string)GetValue(PathProperty); }
            set { SetValue(PathProperty, value); }
        }

        /// <summary>
        /// Default values do not run change callbacks. RuleText therefore stays empty until Path,
        /// Name or IsVisible is actually given a different value.
        /// </summary>
        public static readonly DependencyProperty PathProperty =
            DependencyProperty.Register("Path", typeof(string), typeof(AddConfiguratorNode), new PropertyMetadata("", new PropertyChangedCallback(PathPropertyChanged)));

        /// <summary>
        /// WPF calls this only when the effective value changes, so setting the same path again
        /// neither notifies nor rebuilds the text.
        /// </summary>
        private static void PathPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddConfiguratorNode addConfigurator = (AddConfiguratorNode)obj;
            addConfigurator.NotifyPropertyChanged(PathProperty);
            addConfigurator.SetRuleText();
        }

        public string Name
        {
            get { return (string)GetValue(NameProperty); }
            set { SetValue(NameProperty, value); }
        }

        /// <summary>
        /// The default name comes from the resources rather than an empty string. It appears in the
        /// rule text once any input change triggers SetRuleText.
        /// </summary>
        public static readonly DependencyProperty NameProperty =
            DependencyProperty.Register("Name", typeof(string), typeof(AddConfiguratorNode), new PropertyMetadata(Properties.Resources.DefaultConfiguratorName, new PropertyChangedCallback(NamePropertyChanged)));

        private static void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddConfiguratorNode addConfigurator = (AddConfiguratorNode)obj;
            addConfigurator.NotifyPropertyChanged(NameProperty);
            addConfigurator.SetRuleText();
        }

        public bool IsVisible
        {
            get { return (bool)GetValue(IsVisibleProperty); }
            set { SetValue(IsVisibleProperty, value); }
        }

        public static readonly DependencyProperty IsVisibleProperty =
            DependencyProperty.Register("IsVisible", typeof(bool), typeof(AddConfiguratorNode), new PropertyMetadata(true, new PropertyChangedCallback(IsVisiblePropertyChanged)));

        private static void IsVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddConfiguratorNode addConfigurator = (AddConfiguratorNode)obj;
            addConfigurator.NotifyPropertyChanged(IsVisibleProperty);
            addConfigurator.SetRuleText();
        }

        public string RuleText
        {
            get { return (string)GetValue(RuleTextProperty); }
            set { SetValue(RuleTextProperty, value); }
        }

        /// <summary>
        /// SetRuleText sets this property, which fires RuleTextPropertyChanged. It can also be set
        /// directly, and then the text no longer reflects the inputs until the next input change.
        /// </summary>
        public static readonly DependencyProperty RuleTextProperty =
            DependencyProperty.Register("RuleText", typeof(string), typeof(AddConfiguratorNode), new PropertyMetadata("", new PropertyChangedCallback(RuleTextPropertyChanged)));

        private static void RuleTextPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            AddConfiguratorNode addConfigurator = (AddConfiguratorNode)obj;
            addConfigurator.NotifyPropertyChanged(RuleTextProperty);
        }
        #endregion

        public string Title
        {
            get { return Properties.Resources.RuleAddConfiguratorTitle; }
        }

        /// <summary>
        /// A new collection is built on every read, so edits to a returned collection are not kept.
        /// The first entry carries the rule's icon file name and the others carry none.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<HelpItem> HelpItems
        {
            get
            {
                ObservableCollection<HelpItem> helpItems = new ObservableCollection<HelpItem>();
                helpItems.Add(new HelpItem(Properties.Resources.RuleAddConfiguratorTitle,
                                           Properties.Resources.RuleAddConfiguratorDesc,
                                           "ADDCONFIGURATOR.png"));
                helpItems.Add(new HelpItem(Properties.Resources.Path,
                                           Properties.Resources.RuleAddConfiguratorPathDesc,
                                           ""));
                helpItems.Add(new HelpItem(Properties.Resources.RuleAddConfiguratorNameTitle,
                                           Properties.Resources.RuleAddConfiguratorNameDesc,
                                           ""));
                helpItems.Add(new HelpItem(Properties.Resources.RuleAddConfiguratorVisibleTitle,
                                           Properties.Resources.RuleAddConfiguratorVisibleDesc,
                                           ""));
                return helpItems;
            }
        }

        /// <summary>
        /// Builds the rule call from the current values. For example, Path a/b, Name Box and
        /// IsVisible true give AddConfigurator("a/b", "Box", True), since Convert.ToString renders
        /// the bool as True or False.
        /// </summary>
        public void SetRuleText()
        {
            StringBuilder sb = new StringBuilder();
            sb.Append("AddConfigurator(");
            sb.Append("\"" + Path + "\", ");
            sb.Append("\"" + Name + "\", ");
            sb.Append(Convert.ToString(IsVisible));
            sb.Append(")");
            // Assigning through the dependency property raises the RuleText notification only when
            // the text differs from the previous value.
            RuleText = sb.ToString();
        }
   
    }
}
