/*
 * Stands in for the old WPF Ribbon preview (RibbonControlsLibrary, namespace
 * Microsoft.Windows.Controls.Ribbon) that MainUICore.xaml is written against. Each class hands on
 * to its successor in .NET 4.8, System.Windows.Controls.Ribbon: the old RibbonCommand carried the
 * label text, which here goes to the new controls' Label or Header.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Microsoft.Windows.Controls.Ribbon
{
    /// <summary>
    /// A routed command with a label; LabelTitle is the command's Text.
    /// </summary>
    public class RibbonCommand : RoutedUICommand
    {
        public string LabelTitle
        {
            get { return Text; }
            set { Text = value; }
        }

        /// <summary>
        /// Accepted from XAML; the new ribbon's application menu is always enabled, so nothing raises it.
        /// </summary>
#pragma warning disable 67
        public new event CanExecuteRoutedEventHandler CanExecute;
#pragma warning restore 67
    }

    public class Ribbon : System.Windows.Controls.Ribbon.Ribbon
    {
    }

    /// <summary>
    /// The command that the old menu took its label and state from is kept, and not used.
    /// </summary>
    public class RibbonApplicationMenu : System.Windows.Controls.Ribbon.RibbonApplicationMenu
    {
        public RibbonCommand Command { get; set; }
    }

    /// <summary>
    /// A menu item shows a RoutedUICommand's Text as its header by itself.
    /// </summary>
    public class RibbonApplicationMenuItem : System.Windows.Controls.Ribbon.RibbonApplicationMenuItem
    {
    }

    public class RibbonTab : System.Windows.Controls.Ribbon.RibbonTab
    {
        public string Label
        {
            get { return Header as string; }
            set { Header = value; }
        }
    }

    /// <summary>
    /// The group's header is its command's label.
    /// </summary>
    public class RibbonGroup : System.Windows.Controls.Ribbon.RibbonGroup
    {
        private RibbonCommand m_command;
        public RibbonCommand Command
        {
            get { return m_command; }
            set { m_command = value; Header = value == null ? null : value.LabelTitle; }
        }
    }

    /// <summary>
    /// The button's label is its command's label.
    /// </summary>
    public class RibbonButton : System.Windows.Controls.Ribbon.RibbonButton
    {
        protected override void OnPropertyChanged(DependencyPropertyChangedEventArgs e)
        {
            base.OnPropertyChanged(e);
            if (e.Property == CommandProperty)
            {
                RoutedUICommand command = e.NewValue as RoutedUICommand;
                Label = command == null ? null : command.Text;
            }
        }
    }

    /// <summary>
    /// As in the old library, a ComboBox (ComboBoxItem children, ComboBox.TextProperty); the
    /// command's label shows as its tooltip.
    /// </summary>
    public class RibbonComboBox : ComboBox
    {
        private RibbonCommand m_command;
        public RibbonCommand Command
        {
            get { return m_command; }
            set { m_command = value; ToolTip = value == null ? null : value.LabelTitle; }
        }
    }
}
