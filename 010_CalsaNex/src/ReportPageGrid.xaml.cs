/*
 * Hosts one report page and exposes six dependency properties for its markup to bind to: parent
 * grid, page number, image content, image description, total pages and project name. The control
 * makes itself its own DataContext, so bindings in its markup can use plain paths such as
 * "PageNumber". Every change callback is empty, so setting a value only stores it and lets WPF
 * update any bindings that depend on it. Unless set otherwise, the page number is 1, the total is
 * the text "5", the project name is "Project", and the parent grid, image and description are
 * null.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    /// <summary>
    /// Interaction logic for ReportPageGrid.xaml
    /// </summary>
    public partial class ReportPageGrid : UserControl
    {
        /// <summary>
        /// No default value is given, so ParentGrid stays null until a caller or a binding sets it.
        /// </summary>
        public static readonly DependencyProperty ParentGridProperty =
            DependencyProperty.Register("ParentGrid", typeof(SchematicGrid), typeof(ReportPageGrid), new PropertyMetadata(ParentGridPropertyChanged));

        public SchematicGrid ParentGrid
        {
            get { return (SchematicGrid)GetValue(ParentGridProperty); }
            set { SetValue(ParentGridProperty, value); }
        }
        private static void ParentGridPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Defaults to 1; as an int property it rejects values that cannot convert to int, such as
        /// text from a binding.
        /// </summary>
        public static readonly DependencyProperty PageNumberProperty =
            DependencyProperty.Register("PageNumber", typeof(int), typeof(ReportPageGrid), new PropertyMetadata(1, PageNumberPropertyChanged));

        public int PageNumber
        {
            get { return (int)GetValue(PageNumberProperty); }
            set { SetValue(PageNumberProperty, value); }
        }
        private static void PageNumberPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public static readonly DependencyProperty ImageContentProperty =
            DependencyProperty.Register("ImageContent", typeof(UIElement), typeof(ReportPageGrid), new PropertyMetadata(ImageContentPropertyChanged));

        public UIElement ImageContent
        {
            get { return (UIElement)GetValue(ImageContentProperty); }
            set { SetValue(ImageContentProperty, value); }
        }
        private static void ImageContentPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public static readonly DependencyProperty ImgDescriptionProperty =
            DependencyProperty.Register("ImgDescription", typeof(string), typeof(ReportPageGrid), new PropertyMetadata(ImgDescriptionPropertyChanged));

        public string ImgDescription
        {
            get { return (string)GetValue(ImgDescriptionProperty); }
            set { SetValue(ImgDescriptionProperty, value); }
        }
        private static void ImgDescriptionPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// TotalPages is stored as a string, not an int, so any text is accepted and nothing
        /// compares it with PageNumber.
        /// </summary>
        public static readonly DependencyProperty TotalPagesProperty =
            DependencyProperty.Register("TotalPages", typeof(string), typeof(ReportPageGrid), new PropertyMetadata("5", TotalPagesPropertyChanged));

        public string TotalPages
        {
            get { return (string)GetValue(TotalPagesProperty); }
            set { SetValue(TotalPagesProperty, value); }
        }
        private static void TotalPagesPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public static readonly DependencyProperty ProjectNameProperty =
            DependencyProperty.Register("ProjectName", typeof(string), typeof(ReportPageGrid), new PropertyMetadata("Project", ProjectNamePropertyChanged));

        public string ProjectName
        {
            get { return (string)GetValue(ProjectNameProperty); }
            set { SetValue(ProjectNameProperty, value); }
        }
        private static void ProjectNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public ReportPageGrid()
        {
            // Setting DataContext before InitializeComponent means the markup's bindings resolve
            // against this control on first load. It also replaces any DataContext the control
            // would otherwise inherit from its parent.
            this.DataContext = this;
            InitializeComponent();
        }
    }
}
