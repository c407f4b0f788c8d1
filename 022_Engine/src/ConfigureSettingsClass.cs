/*
 * Holds the look of the configurator pages that the running program sets once and every field,
 * group and page control reads: brushes and colours, control height and corner radius, the
 * company logo, the default results folder, the author's name and the customers. There is one instance, _me; each change raises
 * PropertyChanged with the property's name so that controls listening to it can update.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Media;

namespace Engine
{
    public class ConfigureSettingsClass : INotifyPropertyChanged
    {
        #region Singleton
        /// <summary>
        /// The one instance that the program and the controls share.
        /// </summary>
        public static readonly ConfigureSettingsClass _me = new ConfigureSettingsClass();

        private ConfigureSettingsClass()
        {
        }
        #endregion

        #region INotifyPropertyChanged
        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }

        private void SetField<T>(ref T field, T value, [CallerMemberName] string propertyName = null)
        {
            if (object.Equals(field, value))
                return;
            field = value;
            NotifyPropertyChanged(propertyName);
        }
        #endregion

        #region Brushes

        private Brush m_pageBackground = new SolidColorBrush(Colors.White);
        /// <summary>
        /// The background of a configurator page.
        /// </summary>
        public Brush PageBackground
        {
            get { return m_pageBackground; }
            set { SetField(ref m_pageBackground, value); }
        }

        private Brush m_pageForeground = new SolidColorBrush(Colors.Black);
        /// <summary>
        /// The text colour of a configurator page.
        /// </summary>
        public Brush PageForeground
        {
            get { return m_pageForeground; }
            set { SetField(ref m_pageForeground, value); }
        }

        private Brush m_groupBrush = new SolidColorBrush(Color.FromRgb(0xD3,0xD3,0xD3));
        /// <summary>
        /// The frame of a group of fields.
        /// </summary>
        public Brush GroupBrush
        {
            get { return m_groupBrush; }
            set { SetField(ref m_groupBrush, value); }
        }

        private Brush m_groupBackground = new SolidColorBrush(Colors.Transparent);
        /// <summary>
        /// The background of a group of fields.
        /// </summary>
        public Brush GroupBackground
        {
            get { return m_groupBackground; }
            set { SetField(ref m_groupBackground, value); }
        }

        private Brush m_groupForeground = new SolidColorBrush(Colors.Black);
        /// <summary>
        /// The text colour of a group's caption.
        /// </summary>
        public Brush GroupForeground
        {
            get { return m_groupForeground; }
            set { SetField(ref m_groupForeground, value); }
        }

        private Brush m_disabledGroupBrush = new SolidColorBrush(Color.FromRgb(0xF0,0xF0,0xF0));
        /// <summary>
        /// The frame of a disabled group of fields.
        /// </summary>
        public Brush DisabledGroupBrush
        {
            get { return m_disabledGroupBrush; }
            set { SetField(ref m_disabledGroupBrush, value); }
        }

        private Brush m_disabledGroupForeground = new SolidColorBrush(Colors.Gray);
        /// <summary>
        /// The text colour of a disabled group's caption.
        /// </summary>
        public Brush DisabledGroupForeground
        {
            get { return m_disabledGroupForeground; }
            set { SetField(ref m_disabledGroupForeground, value); }
        }

        private Brush m_validControlBackground = new SolidColorBrush(Colors.White);
        /// <summary>
        /// The background of a field control whose value is valid.
        /// </summary>
        public Brush ValidControlBackground
        {
            get { return m_validControlBackground; }
            set { SetField(ref m_validControlBackground, value); }
        }

        private Brush m_invalidControlBackground = new SolidColorBrush(Color.FromRgb(0xFF,0xCC,0xCC));
        /// <summary>
        /// The background of a field control whose value is not valid.
        /// </summary>
        public Brush InvalidControlBackground
        {
            get { return m_invalidControlBackground; }
            set { SetField(ref m_invalidControlBackground, value); }
        }

        private Brush m_controlForeground = new SolidColorBrush(Colors.Black);
        /// <summary>
        /// The text colour of a field control.
        /// </summary>
        public Brush ControlForeground
        {
            get { return m_controlForeground; }
            set { SetField(ref m_controlForeground, value); }
        }

        private Brush m_labelForeground = new SolidColorBrush(Colors.Black);
        /// <summary>
        /// The text colour of a field's caption.
        /// </summary>
        public Brush LabelForeground
        {
            get { return m_labelForeground; }
            set { SetField(ref m_labelForeground, value); }
        }

        private Brush m_highlightedBackground = new SolidColorBrush(Color.FromRgb(0xCC,0xE8,0xFF));
        /// <summary>
        /// The background of the field under the mouse.
        /// </summary>
        public Brush HighlightedBackground
        {
            get { return m_highlightedBackground; }
            set { SetField(ref m_highlightedBackground, value); }
        }

        private Brush m_highlightedForeground = new SolidColorBrush(Colors.Black);
        /// <summary>
        /// The text colour of the field under the mouse.
        /// </summary>
        public Brush HighlightedForeground
        {
            get { return m_highlightedForeground; }
            set { SetField(ref m_highlightedForeground, value); }
        }

        private Brush m_selectionForeground = new SolidColorBrush(Colors.White);
        /// <summary>
        /// The text colour of a selected item.
        /// </summary>
        public Brush SelectionForeground
        {
            get { return m_selectionForeground; }
            set { SetField(ref m_selectionForeground, value); }
        }

        private Brush m_focusBrush = new SolidColorBrush(Colors.Black);
        /// <summary>
        /// The frame of the field that has the focus.
        /// </summary>
        public Brush FocusBrush
        {
            get { return m_focusBrush; }
            set { SetField(ref m_focusBrush, value); }
        }

        private Brush m_borderBrush = new SolidColorBrush(Colors.Gray);
        /// <summary>
        /// The border of a field control.
        /// </summary>
        public Brush BorderBrush
        {
            get { return m_borderBrush; }
            set { SetField(ref m_borderBrush, value); }
        }

        private Brush m_disabledControlBackground = new SolidColorBrush(Color.FromRgb(0xF0,0xF0,0xF0));
        /// <summary>
        /// The background of a disabled field control.
        /// </summary>
        public Brush DisabledControlBackground
        {
            get { return m_disabledControlBackground; }
            set { SetField(ref m_disabledControlBackground, value); }
        }

        private Brush m_disabledControlForeground = new SolidColorBrush(Colors.Gray);
        /// <summary>
        /// The text colour of a disabled field control.
        /// </summary>
        public Brush DisabledControlForeground
        {
            get { return m_disabledControlForeground; }
            set { SetField(ref m_disabledControlForeground, value); }
        }
        #endregion

        #region Colors

        private Color m_selectionTopBackcolor = Color.FromRgb(0xDA,0xDB,0xFF);
        /// <summary>
        /// The top of a selected item's gradient.
        /// </summary>
        public Color SelectionTopBackcolor
        {
            get { return m_selectionTopBackcolor; }
            set { SetField(ref m_selectionTopBackcolor, value); }
        }

        private Color m_selectionBottomBackcolor = Color.FromRgb(0x51,0x50,0xFF);
        /// <summary>
        /// The bottom of a selected item's gradient.
        /// </summary>
        public Color SelectionBottomBackcolor
        {
            get { return m_selectionBottomBackcolor; }
            set { SetField(ref m_selectionBottomBackcolor, value); }
        }

        private Color m_focusColor = Colors.Black;
        /// <summary>
        /// The outline of a control's button that has the focus.
        /// </summary>
        public Color FocusColor
        {
            get { return m_focusColor; }
            set { SetField(ref m_focusColor, value); }
        }

        private Color m_pressedForecolor = Colors.DarkBlue;
        /// <summary>
        /// The outline of a control's button while it is pressed.
        /// </summary>
        public Color PressedForecolor
        {
            get { return m_pressedForecolor; }
            set { SetField(ref m_pressedForecolor, value); }
        }

        private Color m_controlForecolor = Colors.Black;
        /// <summary>
        /// The outline of a control's button.
        /// </summary>
        public Color ControlForecolor
        {
            get { return m_controlForecolor; }
            set { SetField(ref m_controlForecolor, value); }
        }

        private Color m_highlightedBackcolor = Color.FromRgb(0xCC,0xE8,0xFF);
        /// <summary>
        /// The background of a highlighted caption.
        /// </summary>
        public Color HighlightedBackcolor
        {
            get { return m_highlightedBackcolor; }
            set { SetField(ref m_highlightedBackcolor, value); }
        }

        private Color m_highlightedForecolor = Colors.Black;
        /// <summary>
        /// The text colour of a highlighted caption.
        /// </summary>
        public Color HighlightedForecolor
        {
            get { return m_highlightedForecolor; }
            set { SetField(ref m_highlightedForecolor, value); }
        }

        private Color m_labelForecolor = Colors.Black;
        /// <summary>
        /// The text colour of a caption.
        /// </summary>
        public Color LabelForecolor
        {
            get { return m_labelForecolor; }
            set { SetField(ref m_labelForecolor, value); }
        }

        private Color m_pathBarTopBackcolor1 = Color.FromRgb(0xF2,0xF2,0xF2);
        /// <summary>
        /// The top of the gradient of a path bar item.
        /// </summary>
        public Color PathBarTopBackcolor1
        {
            get { return m_pathBarTopBackcolor1; }
            set { SetField(ref m_pathBarTopBackcolor1, value); }
        }

        private Color m_pathBarBottomBackcolor1 = Color.FromRgb(0xCF,0xCF,0xCF);
        /// <summary>
        /// The bottom of the gradient of a path bar item.
        /// </summary>
        public Color PathBarBottomBackcolor1
        {
            get { return m_pathBarBottomBackcolor1; }
            set { SetField(ref m_pathBarBottomBackcolor1, value); }
        }

        private Color m_pathBarTopBackcolor2 = Color.FromRgb(0xDA,0xDB,0xFF);
        /// <summary>
        /// The top of the gradient of the current path bar item.
        /// </summary>
        public Color PathBarTopBackcolor2
        {
            get { return m_pathBarTopBackcolor2; }
            set { SetField(ref m_pathBarTopBackcolor2, value); }
        }

        private Color m_pathBarBottomBackcolor2 = Color.FromRgb(0x51,0x50,0xFF);
        /// <summary>
        /// The bottom of the gradient of the current path bar item.
        /// </summary>
        public Color PathBarBottomBackcolor2
        {
            get { return m_pathBarBottomBackcolor2; }
            set { SetField(ref m_pathBarBottomBackcolor2, value); }
        }
        #endregion

        #region Sizes and Paths

        private double m_controlHeight = 24;
        /// <summary>
        /// The height of a field control; icons are drawn a little smaller.
        /// </summary>
        public double ControlHeight
        {
            get { return m_controlHeight; }
            set { SetField(ref m_controlHeight, value); }
        }

        private double m_cornerRadius = 3;
        /// <summary>
        /// The corner radius of buttons and field controls.
        /// </summary>
        public double CornerRadius
        {
            get { return m_cornerRadius; }
            set { SetField(ref m_cornerRadius, value); }
        }

        private string m_companyLogoPath = "";
        /// <summary>
        /// The company logo that a new configurator takes into its resources (empty for none).
        /// </summary>
        public string CompanyLogoPath
        {
            get { return m_companyLogoPath; }
            set { SetField(ref m_companyLogoPath, value); }
        }

        private string m_defaultPathToResults = "";
        /// <summary>
        /// The folder a new configuration writes its results to, when it exists (empty for none).
        /// </summary>
        public string DefaultPathToResults
        {
            get { return m_defaultPathToResults; }
            set { SetField(ref m_defaultPathToResults, value); }
        }

        private string m_contactName = "";
        /// <summary>
        /// The name of the person who makes configurators here; new configurators take it as
        /// their author.
        /// </summary>
        public string ContactName
        {
            get { return m_contactName; }
            set { SetField(ref m_contactName, value); }
        }

        private ObservableCollection<Contact> m_customers = new ObservableCollection<Contact>();
        /// <summary>
        /// The customers a new configuration can be made for.
        /// </summary>
        public ObservableCollection<Contact> Customers
        {
            get { return m_customers; }
        }
        #endregion
    }
}
