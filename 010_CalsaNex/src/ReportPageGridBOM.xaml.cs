/*
 * A report page with one grid's bill of materials as a table; a project of several grids gets one
 * before each grid's drawings. Like ReportPageGrid, it is its own DataContext and holds the parent
 * grid, the page number, the total page count and the project name for its markup.
 */
using System.Windows;
using System.Windows.Controls;

namespace CalsaNex
{
    public partial class ReportPageGridBOM : UserControl
    {
        public static readonly DependencyProperty ParentGridProperty =
            DependencyProperty.Register("ParentGrid", typeof(SchematicGrid), typeof(ReportPageGridBOM));

        public SchematicGrid ParentGrid
        {
            get { return (SchematicGrid)GetValue(ParentGridProperty); }
            set { SetValue(ParentGridProperty, value); }
        }

        public static readonly DependencyProperty PageNumberProperty =
            DependencyProperty.Register("PageNumber", typeof(int), typeof(ReportPageGridBOM), new PropertyMetadata(1));

        public int PageNumber
        {
            get { return (int)GetValue(PageNumberProperty); }
            set { SetValue(PageNumberProperty, value); }
        }

        public static readonly DependencyProperty TotalPagesProperty =
            DependencyProperty.Register("TotalPages", typeof(string), typeof(ReportPageGridBOM), new PropertyMetadata("5"));

        public string TotalPages
        {
            get { return (string)GetValue(TotalPagesProperty); }
            set { SetValue(TotalPagesProperty, value); }
        }

        public static readonly DependencyProperty ProjectNameProperty =
            DependencyProperty.Register("ProjectName", typeof(string), typeof(ReportPageGridBOM), new PropertyMetadata("Project"));

        public string ProjectName
        {
            get { return (string)GetValue(ProjectNameProperty); }
            set { SetValue(ProjectNameProperty, value); }
        }

        public ReportPageGridBOM()
        {
            this.DataContext = this;
            InitializeComponent();
        }
    }
}
