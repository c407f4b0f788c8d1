/*
 * Holds the data for a report's project overview page as dependency properties, with the control
 * as its own DataContext so the XAML TextBlock binds directly to ProjectName. The change callbacks
 * do nothing, so assigned values are only stored and read back through bindings or the getters.
 */
using System.Windows;
using System.Windows.Controls;

using Microsoft.JScript;
using System.CodeDom.Compiler;

using System.Security;
using System.Printing;


namespace CalsaNex
{
    /// <summary>
    /// Interaction logic for ReportPageProjectOverview.xaml
    /// </summary>
    public partial class ReportPageProjectOverview : UserControl
    {

        #region DP
        /// <summary>
        /// Has no default, so ParentProject is null until assigned.
        /// </summary>
        public static readonly DependencyProperty ParentProjectProperty = DependencyProperty.Register(
            "ParentProject",
            typeof(MPCProject),
            typeof(ReportPageProjectOverview),
            new PropertyMetadata(new PropertyChangedCallback(ParentProjectPropertyChanged)));

        public static readonly DependencyProperty PageNumberProperty = DependencyProperty.Register(
            "PageNumber",
            typeof(int),
            typeof(ReportPageProjectOverview),
            new PropertyMetadata(1,
            new PropertyChangedCallback(PageNumberPropertyChanged)));

        /// <summary>
        /// TotalPages is typed as a string rather than an int, so callers pass text and must
        /// convert it if they compute with it.
        /// </summary>
        public static readonly DependencyProperty TotalPagesProperty = DependencyProperty.Register(
            "TotalPages",
            typeof(string),
            typeof(ReportPageProjectOverview),
            new PropertyMetadata("5",
            new PropertyChangedCallback(TotalPagesPropertyChanged)));

        /// <summary>
        /// ProjectName defaults to "Project", which the page shows until a real name is set.
        /// </summary>
        public static readonly DependencyProperty ProjectNameProperty = DependencyProperty.Register(
            "ProjectName",
            typeof(string),
            typeof(ReportPageProjectOverview),
            new PropertyMetadata("Project",
            new PropertyChangedCallback(ProjectNamePropertyChanged)));
        #endregion

        #region not DP

        /// <summary>
        /// Setting DataContext to itself lets {Binding ProjectName} in the markup read this
        /// control's own property.
        /// </summary>
        public ReportPageProjectOverview()
        {
            DataContext = this;
            InitializeComponent();
        }

        /// <summary>
        /// The CLR setters only call SetValue. Bindings, styles and animations write the dependency
        /// property directly and skip these setters, so any reaction to a change belongs in the
        /// registered callbacks.
        /// </summary>
        public MPCProject ParentProject
        {
            get { return (MPCProject)GetValue(ParentProjectProperty); }
            set
            {
                SetValue(ParentProjectProperty, value);
            }
        }

        private static void ParentProjectPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }



        public int PageNumber
        {
            get { return (int)GetValue(PageNumberProperty); }
            set
            {
                SetValue(PageNumberProperty, value);
            }
        }

        private static void PageNumberPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public string TotalPages
        {
            get { return (string)GetValue(TotalPagesProperty); }
            set
            {
                SetValue(TotalPagesProperty, value);
            }
        }

        private static void TotalPagesPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        public string ProjectName
        {
            get { return (string)GetValue(ProjectNameProperty); }
            set
            {
                SetValue(ProjectNameProperty, value);
            }
        }

        private static void ProjectNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        #endregion

    }
}
