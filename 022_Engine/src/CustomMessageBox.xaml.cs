/*
 * A modal dialog shows a message, the text of an optional exception and one button per title the
 * caller supplies, then returns the title that was clicked. The constructor binds the window to
 * itself and adds the buttons to the bottom panel in array order. Each button click stores the
 * button's content and closes the window. The custom ShowDialog chooses how to center the window,
 * runs the modal loop and hands back the stored title.
 */
using System;
using System.Windows;

namespace Engine
{
    /// <summary>
    /// Interaction logic for CustomMessageBox.xaml
    /// </summary>
    public partial class CustomMessageBox : Window, System.ComponentModel.INotifyPropertyChanged
    {
        /// <summary>
        /// The shared dictionary and the DataContext are set before InitializeComponent, so the
        /// XAML bindings resolve against this window and XButtonStyle can be found. buttonTitles
        /// must not be null, because the foreach would throw. Buttons appear left to right in array
        /// order, each with a 5-pixel right margin.
        /// </summary>
        public CustomMessageBox(string message, string title, CustomMessageBoxIconEnum messageBoxIcon, string[] buttonTitles, Exception theException = null)
        {
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;
            InitializeComponent();
            this.Message = message;
            this.Title = title;
            this.MessageBoxIcon = messageBoxIcon;
            this.ButtonTitles = buttonTitles;
            this.ex = theException;
            foreach (string buttonTitle in buttonTitles)
            {
                XButton btn = new XButton();
                // FindResource throws if the XButtonStyle key cannot be found in this window's
                // resources or the merged shared dictionary.
                btn.Style = (System.Windows.Style) this.FindResource("XButtonStyle");
                btn.Height = 26;
                btn.MinWidth = 80;
                btn.Margin = new Thickness(0, 0, 5, 0);
                btn.Content = buttonTitle;
                btn.Click += new RoutedEventHandler(btn_Click);
                this.stackpanelButtons.Children.Add(btn);
            }
        }
        private void btn_Click(object sender, RoutedEventArgs e)
        {
            e.Handled = true;
            XButton clickedBtn = (XButton)sender;
            if (clickedBtn != null)
            {
                // The content is turned back into a string, so the value returned equals the title
                // the caller passed in.
                this.ButtonTitleClicked = System.Convert.ToString(clickedBtn.Content);
                this.Close();
            }
        }

        #region Interface Definitions
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName) { if (this.PropertyChanged != null) this.PropertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName)); }
        #endregion
        #region Custom Code
        private Exception m_ex;
        public Exception ex
        {
            get { return this.m_ex; }
            // Details is derived from ex, so both names are raised to refresh the Details binding.
            set { this.m_ex = value; NotifyPropertyChanged("ex"); NotifyPropertyChanged("Details"); }
        }
        public string Details
        {
            // Empty when there is no exception. Otherwise Exception.ToString gives the type, the
            // message and the stack trace.
            get { if (ex == null) return ""; else return ex.ToString(); }
        }
        private string m_message;
        public string Message
        {
            get { return this.m_message; }
            set { this.m_message = value; NotifyPropertyChanged("Message"); }
        }
        private CustomMessageBoxIconEnum m_messageBodIcon;
        public CustomMessageBoxIconEnum MessageBoxIcon
        {
            get { return this.m_messageBodIcon; }
            set { this.m_messageBodIcon = value; NotifyPropertyChanged("MessageBoxIcon"); }
        }
        private string[] m_buttonTitles;
        private string[] ButtonTitles
        {
            get { return this.m_buttonTitles; }
            set { this.m_buttonTitles = value; NotifyPropertyChanged("ButtonTitles"); }
        }
        /// <summary>
        /// Stays empty when the window is closed without a button, for example from the title bar,
        /// so callers then receive an empty string.
        /// </summary>
        private string ButtonTitleClicked = "";
        /// <summary>
        /// This method hides Window.ShowDialog and returns a string. A call made through a Window
        /// reference runs the base version and returns bool? instead.
        /// </summary>
        public string ShowDialog()
        {
            // The window is centered on its owner when one is set, otherwise on the screen.
            if (this.Owner != null)
            {
                this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            }
            else
            {
                this.WindowStartupLocation = WindowStartupLocation.CenterScreen;
            }
            base.ShowDialog();            
            return (this.ButtonTitleClicked);
        }

        

        public enum CustomMessageBoxIconEnum
        {
            None,
            Error,
            Warning,
            Question,
            Info,
            Exclamation,
            Critical,
            Stop,
            Max
        }
        #endregion
    }
}
