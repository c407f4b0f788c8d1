/*
 * A picker for a multi-position group: a combo box of position counts, from 2 up to MaxPositions,
 * and nested boxes for the ports, the upstream and downstream functions and a component. The
 * control is its own DataContext, so the XAML bindings resolve to its own properties. Changing
 * MaxPositions refills the list of counts. A component choice in compSelect is passed on through
 * this control's SelectionChanged event.
 */
using CalsaNexInterfaces;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;

namespace CalsaNex
{
    /// <summary>
    /// Interaction logic for MultiPostionOptionsBox.xaml
    /// </summary>
    public partial class MultiPostionOptionsBox : UserControl
    {
        public MultiPostionOptionsBox()
        {
            // Each instance gets its own list of counts; the metadata default is one collection
            // shared by every instance, so refilling it would change the others' lists too.
            PositionOptions = new ObservableCollection<int>();
            // Set before InitializeComponent so the XAML bindings resolve against this control as
            // soon as they are created.
            this.DataContext = this;
            InitializeComponent();
            // Subscribed after InitializeComponent, because compSelect exists only once the XAML
            // has loaded.
            compSelect.SelectionChanged += compSelect_SelectionChanged;
            UpdatePositionOptions();
        }

        public static readonly DependencyProperty MaxPositionsProperty
            = DependencyProperty.Register("MaxPositions",
            typeof(int), typeof(MultiPostionOptionsBox),
            new PropertyMetadata(4, MaxPositionsPropertyChanged));
        
        public int MaxPositions
        {
            get { return (int)GetValue(MaxPositionsProperty); }
            set { SetValue(MaxPositionsProperty, value); }
        }

        private static void MaxPositionsPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            MultiPostionOptionsBox me = (MultiPostionOptionsBox)obj;
            // Rebuilds the list of counts whenever MaxPositions changes.
            me.UpdatePositionOptions();
        }
        public static readonly DependencyProperty PositionOptionsProperty
            = DependencyProperty.Register("PositionOptions",
            typeof(ObservableCollection<int>), typeof(MultiPostionOptionsBox),
            new PropertyMetadata(new ObservableCollection<int>(), PositionOptionsPropertyChanged));

        public ObservableCollection<int> PositionOptions
        {
            get { return (ObservableCollection<int>)GetValue(PositionOptionsProperty); }
            set 
            { 
                SetValue(PositionOptionsProperty, value); 
            }
        }
        private static void PositionOptionsPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        void UpdatePositionOptions()
        {
            // Refills the collection in place so the bound combo box updates through its change
            // notifications. MaxPositions 4 gives {2, 3, 4}; anything below 2 leaves the list
            // empty.
            PositionOptions.Clear();
            for (int i = 2; i <= MaxPositions; i++)
            {
                PositionOptions.Add(i);
            }
        }
        public SchematicCell IsoCell
        {
            get {
                // Each read builds a new cell at (0,0) with no parent grid and MCSelector1
                // functionality, so changes made to the returned cell are not kept.
                return new SchematicCell(0, 0, null) { Functionality = Schem.MCSelector1};
                }
        }
        // event
        public event CompSelectBoxSelectionChangedEventHandler SelectionChanged;
        // trigger method
        private void OnSelectionChanged(string selectedCompName)
        {
            // The handler is null when no one has subscribed.
            if (SelectionChanged != null)
            {
                SelectionChanged(selectedCompName);
            }
        }

        public void compSelect_SelectionChanged(string selectedCompName)
        {
            OnSelectionChanged(selectedCompName);
        }

        // Update the binding explicitly just in case.
        public void comboPositions_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Pushes the selected value to the bound source at once, so the value is already
            // updated when this handler returns.
            this.comboPositions.GetBindingExpression(Selector.SelectedValueProperty).UpdateSource();
        }
    }
}
