/*
 * Holds the main window and two WPF types used to show panel grids. The window serves as its own
 * DataContext. Tube draws a rectangle shaded by a three-stop gradient; its colors can follow a
 * data object through binding paths built from FlowSourcePropertyName. Cell is a grid cell with
 * Row, Column and IsSelected dependency properties. Selecting a SchematicCell keeps its parent
 * grid's SelectedCells list in step and raises IsSelectedChanged.
 */
using Engine;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Data;
using System.Windows.Media;

namespace CalsaNex 
{   
    public partial class MainWindow : Window
    {
        public MainWindow()
        {
            // DataContext is set before InitializeComponent, so bindings created while the XAML
            // loads resolve against the window itself from the start.
            DataContext = this;
            InitializeComponent();
        }
    }

    /// <summary>
    /// The colors are dependency properties marked AffectsRender, so any color change, whether set
    /// or bound, leads to a new OnRender.
    /// </summary>
    public class Tube : FrameworkElement
    {
        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(String propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        #region CTORs
        /// <summary>
        /// Default Constructor
        /// </summary>
        public Tube()
        { }

        /// <summary>
        /// Constructor
        /// </summary>
        public Tube(Orientation orientation, string flowSourcePropertyName)
        {
            Orientation = orientation;
            FlowSourcePropertyName = flowSourcePropertyName;
        }
        #endregion //CTORs


        #region Properties
        #region Orientation

        /// <summary>
        /// A plain field with no AffectsRender and no notification, defaulting to Vertical;
        /// changing it does not by itself cause a redraw.
        /// </summary>
        private Orientation m_orientation = Orientation.Vertical;
        public Orientation Orientation
        {
            get
            {
                return m_orientation;
            }
            set
            {
                m_orientation = value;
            }
        }



        #endregion //Orientation


        #region InsideColor

        public Color InsideColor
        {
            get { return (Color)GetValue(InsideColorProperty); }
            set { SetValue(InsideColorProperty, value); }
        }

        /// <summary>
        /// Forwards the dependency property change to the PropertyChanged event, so listeners of
        /// that event also see it.
        /// </summary>
        private static void InsideColorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            Tube tube = (Tube)obj;
            tube.NotifyPropertyChanged("InsideColor");
        }

        /// <summary>
        /// Defaults to white inside and black outside; these defaults return whenever the bindings
        /// are cleared.
        /// </summary>
        public static readonly DependencyProperty InsideColorProperty =
            DependencyProperty.Register("InsideColor", typeof(Color), typeof(Tube), new FrameworkPropertyMetadata(Colors.White, FrameworkPropertyMetadataOptions.AffectsRender, InsideColorPropertyChanged));


        #endregion //Inside Color

        #region OutsideColor

        public Color OutsideColor
        {
            get { return (Color)GetValue(OutsideColorProperty); }
            set { SetValue(OutsideColorProperty, value); }
        }

        private static void OutsideColorPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            Tube tube = (Tube)obj;
            tube.NotifyPropertyChanged("OutsideColor");
        }

        public static readonly DependencyProperty OutsideColorProperty =
            DependencyProperty.Register("OutsideColor", typeof(Color), typeof(Tube), new FrameworkPropertyMetadata(Colors.Black, FrameworkPropertyMetadataOptions.AffectsRender, OutsideColorPropertyChanged));

        #endregion //Outside Color

        private string m_flowSourcePropertyName;
        public string FlowSourcePropertyName
        {
            get
            {
                return m_flowSourcePropertyName;
            }
            set
            {
                m_flowSourcePropertyName = value;
                NotifyPropertyChanged("FlowSourcePropertyName");

                // The old bindings are removed first, so a null or empty name leaves both colors
                // at their white and black defaults instead of tracking the previous source.
                BindingOperations.ClearBinding(this, InsideColorProperty);
                BindingOperations.ClearBinding(this, OutsideColorProperty);
                if (!string.IsNullOrEmpty(value))
                {
                    // The path is relative to the DataContext: "Pump1" binds the colors to
                    // Pump1.InsideColor and Pump1.OutsideColor. OneWay means the tube never writes
                    // back, and a null source value shows the default color.
                    var innerColorBinding = new Binding(value + ".InsideColor");
                    innerColorBinding.Mode = BindingMode.OneWay;
                    innerColorBinding.TargetNullValue = Colors.White;
                    BindingOperations.SetBinding(this, InsideColorProperty, innerColorBinding);

                    var outerColorBinding = new Binding(value + ".OutsideColor");
                    outerColorBinding.Mode = BindingMode.OneWay;
                    outerColorBinding.TargetNullValue = Colors.Black;
                    BindingOperations.SetBinding(this, OutsideColorProperty, outerColorBinding);
                }
            }
        }

        #endregion //Properties


        #region Rendering

        //Render the Tube
        protected override void OnRender(DrawingContext drawingContext)
        {
            base.OnRender(drawingContext);

            GeometryDrawing tube = new GeometryDrawing();

            RectangleGeometry rectGeometry = new RectangleGeometry(new Rect(0, 0, RenderSize.Width, RenderSize.Height));
            tube.Geometry = rectGeometry;

            LinearGradientBrush brush = new LinearGradientBrush();
            // The outside color sits at both edges and the inside color in the middle, giving
            // rounded tube shading.
            GradientStop outside1 = new GradientStop(OutsideColor, 0);
            GradientStop inside = new GradientStop(InsideColor, 0.5);
            GradientStop outside2 = new GradientStop(OutsideColor, 1);
            brush.GradientStops.Add(outside1);
            brush.GradientStops.Add(inside);
            brush.GradientStops.Add(outside2);

            // Gradient points are relative to the element's bounds, so Vertical shades from top to
            // bottom and Horizontal from left to right, whatever the size.
            if (Orientation == Orientation.Vertical)
            {
                brush.StartPoint = new Point(0, 0);
                brush.EndPoint = new Point(0, 1);
            }
            else //Orientation.Horizontal
            {
                brush.StartPoint = new Point(0, 0);
                brush.EndPoint = new Point(1, 0);
            }

            tube.Brush = brush;

            drawingContext.DrawDrawing(tube);
        }

        #endregion //Rendering
    }


    /// <summary>
    /// IsSelected and ParentGrid are marked XmlIgnore, so XML serialization stores only Row, Column
    /// and the other public properties, not selection or parent links.
    /// </summary>
    [Serializable()]
    public class Cell : DependencyObject, INotifyPropertyChanged,  ICell
    {
        #region INPC and CTORs
        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(String propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        /// <summary>
        /// Uses the registered property name; for example, RowProperty raises "Row".
        /// </summary>
        public void NotifyPropertyChanged(DependencyProperty property)
        {
            NotifyPropertyChanged(property.Name);
        }

        // Declare the event.
        public event EventHandler IsSelectedChanged;

        /// <summary>
        /// Called by IsSelectedPropertyChanged after every selection change, once the grid's list
        /// has been updated.
        /// </summary>
        public void OnIsSelectedChanged()
        {
            // Raise the event if there are subscribers.
            if (IsSelectedChanged != null)
            {
                IsSelectedChanged(this, new EventArgs());
            }
        }

        public Cell() { }
        /// <summary>
        /// The parent field is set directly, so no ParentGrid notification is raised during
        /// construction.
        /// </summary>
        public Cell(int row, int col, SchematicGrid parentGrid)
        {
            Row = row;
            Column = col;
            m_parentGrid = parentGrid;
        }
        #endregion INPC and CTORs


        #region Row DP

        /// <summary>
        /// Defaults to 0 until the constructor or a setter assigns the 1-based row.
        /// </summary>
        public static readonly DependencyProperty RowProperty =
            DependencyProperty.Register("Row", typeof(int), typeof(Cell),
            new PropertyMetadata(0, new PropertyChangedCallback(RowPropertyChanged)));

        public int Row
        {
            get { return (int)GetValue(RowProperty); }
            set { SetValue(RowProperty, value); }
        }
        private static void RowPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            Cell cell = (Cell)obj;
        }
        #endregion

        #region Column DP

        public static readonly DependencyProperty ColumnProperty =
            DependencyProperty.Register("Column", typeof(int), typeof(Cell),
            new PropertyMetadata(0, new PropertyChangedCallback(ColumnPropertyChanged)));

        public int Column
        {
            get { return (int)GetValue(ColumnProperty); }
            set { SetValue(ColumnProperty, value); }
        }
        private static void ColumnPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            Cell cell = (Cell)obj;
        }
        #endregion


        #region IsSelected DP

        public static readonly DependencyProperty IsSelectedProperty =
            DependencyProperty.Register("IsSelected", typeof(Boolean), typeof(Cell),
            new PropertyMetadata(false, new PropertyChangedCallback(IsSelectedPropertyChanged)));


        [System.Xml.Serialization.XmlIgnoreAttribute]
        public bool IsSelected
        {
            get { return (bool)GetValue(IsSelectedProperty); }
            set { SetValue(IsSelectedProperty, value); }
        }

        private static void IsSelectedPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // Only a SchematicCell with a parent grid is added to or removed from SelectedCells,
            // and the Contains checks keep the list free of duplicates. IsSelectedChanged is
            // raised in every case, even for cells without a parent.
            Cell cell = obj as Cell;
            if (cell.ParentGrid != null && cell is SchematicCell)
            {
                if ((bool)e.NewValue)
                {
                    if (!cell.ParentGrid.SelectedCells.Contains(cell as SchematicCell))
                    {
                        cell.ParentGrid.SelectedCells.Add(cell as SchematicCell);
                    }
                }
                else
                {
                    if (cell.ParentGrid.SelectedCells.Contains(cell as SchematicCell))
                    {
                        cell.ParentGrid.SelectedCells.Remove(cell as SchematicCell);
                    }
                }
            }
            cell.OnIsSelectedChanged();
        }
        
        #endregion

        
        #region ParentGrid Property
        private SchematicGrid m_parentGrid;
        
        [System.Xml.Serialization.XmlIgnoreAttribute]
        public virtual SchematicGrid ParentGrid
        {
            get
            {
                return m_parentGrid; 
            }
            set 
            {
                // Notifies only when the new parent differs under Object.Equals, so assigning the
                // same grid again raises nothing.
                bool changed = !Object.Equals(m_parentGrid, value);
                m_parentGrid = value;
                if (changed)
                {
                    NotifyPropertyChanged("ParentGrid");
                }
            }
        }
        #endregion //ParentGrid Property
    }
}
