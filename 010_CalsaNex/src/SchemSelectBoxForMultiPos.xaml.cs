/*
 * Provides a drop-down for choosing a connector function. A toggle button opens a popup listing
 * CONNECTORs, and a click on an entry writes its Functionality to the upstream or downstream side
 * of App.Shared.ActiveCell and closes the popup. A corner thumb resizes the list. Mode decides
 * which of two fixed lists fills CONNECTORs, and the list is rebuilt whenever Mode is set. The
 * control is its own DataContext, so the XAML bindings resolve against its properties.
 */
using System;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using System.Windows.Input;
using System.Windows.Media.Animation;
using CalsaNexInterfaces;

namespace CalsaNex
{
	/// <summary>
	/// Interaction logic for SchemSelectBoxForMultiPos.xaml
	/// </summary>
	public partial class SchemSelectBoxForMultiPos : UserControl
	{
        #region DP

        /// <summary>
        /// Defaults to AIRBYPASS. The toggle's caption shows this value, and a choice made in the
        /// popup does not change it.
        /// </summary>
        public static readonly DependencyProperty FunctionalityProperty = DependencyProperty.Register(
            "Functionality", typeof(Schem), typeof(SchemSelectBoxForMultiPos),
            new PropertyMetadata(Schem.AIRBYPASS, new PropertyChangedCallback(FunctionalityPropertyChanged)));

        #endregion

        #region not DP

        /// <summary>
        /// This is a plain field rather than a dependency property, so Mode cannot be a binding
        /// target. Until Mode is set, the field holds the enum's zero value.
        /// </summary>
        private SchemSelectBoxForMultPosModeEnum m_mode;
        /// <summary>
        /// Fills CONNECTORs for the default mode. Setting Mode afterwards, including from XAML
        /// attributes, replaces that list.
        /// </summary>
        public SchemSelectBoxForMultiPos()
        {
            DataContext = this;
            InitializeComponent();
            this.UpdateCONNECTORs();
        }

        public Schem Functionality
        {
            get { return (Schem)GetValue(FunctionalityProperty); }
            set { SetValue(FunctionalityProperty, value); }
        }

        private static void FunctionalityPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            SchemSelectBoxForMultiPos uc = obj as SchemSelectBoxForMultiPos; 
        }

        /// <summary>
        /// Every set rebuilds CONNECTORs, even when the value is unchanged.
        /// </summary>
        public SchemSelectBoxForMultPosModeEnum Mode
        {
            get { return m_mode; }
            set { 
                m_mode = value;
                UpdateCONNECTORs();
            }
        }

        #region ShowDesc


        public bool ShowDescription
        {
            get { return (bool)GetValue(ShowDescriptionProperty); }
            set { SetValue(ShowDescriptionProperty, value); }
        }

        // Using a DependencyProperty as the backing store for ShowDescription.  This enables animation, styling, binding, etc...
        public static readonly DependencyProperty ShowDescriptionProperty =
            DependencyProperty.Register("ShowDescription", typeof(bool), typeof(SchemSelectBoxForMultiPos), new PropertyMetadata(true, new PropertyChangedCallback(ShowDescriptionPropertyChanged)));

        private static void ShowDescriptionPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }


        #endregion

        #region CONNECTORs


        /// <summary>
        /// Registered as a dependency property so that assigning a new collection in
        /// UpdateCONNECTORs updates the ItemsControl's ItemsSource binding.
        /// </summary>
        public ObservableCollection<SchematicCell> CONNECTORs
        {
            get { return (ObservableCollection<SchematicCell>)GetValue(CONNECTORsProperty); }
            set { SetValue(CONNECTORsProperty, value); }
        }

        // Using a DependencyProperty as the backing store for CONNECTORs.  This enables animation, styling, binding, etc...
        public static readonly DependencyProperty CONNECTORsProperty =
            DependencyProperty.Register("CONNECTORs", typeof(ObservableCollection<SchematicCell>), typeof(SchemSelectBoxForMultiPos), new PropertyMetadata(new PropertyChangedCallback(CONNECTORsPropertyChanged)));

        private static void CONNECTORsPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            SchemSelectBoxForMultiPos uc = (SchemSelectBoxForMultiPos)obj;
        }
        #endregion
        /// <summary>
        /// Assigns a fresh collection first and then adds through the getter, which returns that
        /// same instance. Upstream gets one seven-entry list, and any other mode, Downstream
        /// included, gets the second list. The SchematicCell objects are built with zeros and null
        /// and carry only a Functionality for the popup to display.
        /// </summary>
        private void UpdateCONNECTORs()
        {
            CONNECTORs = new ObservableCollection<SchematicCell>();
            if (Mode == SchemSelectBoxForMultPosModeEnum.Upstream)
            {
                CONNECTORs.Add(new SchematicCell(0, 0, null) { Functionality = Schem.AIRBYPASS });
                CONNECTORs.Add(new SchematicCell(0, 0, null) { Functionality = Schem.WATERBYPASS });
                CONNECTORs.Add(new SchematicCell(0, 0, null) { Functionality = Schem.AIRVALVED });
                CONNECTORs.Add(new SchematicCell(0, 0, null) { Functionality = Schem.WATERVALVED });
                CONNECTORs.Add(new SchematicCell(0, 0, null) { Functionality = Schem.AIRTRAP });
                CONNECTORs.Add(new SchematicCell(0, 0, null) { Functionality = Schem.WATERTRAP });
                CONNECTORs.Add(new SchematicCell(0, 0, null) { Functionality = Schem.CLOSED });
            }
            else
            {
               CONNECTORs.Add(new SchematicCell(0, 0, null) { Functionality = Schem.AIRBYPASS });
                CONNECTORs.Add(new SchematicCell(0, 0, null) { Functionality = Schem.LOWRESISTANCE });
                CONNECTORs.Add(new SchematicCell(0, 0, null) { Functionality = Schem.HIGHRESISTANCE });
                CONNECTORs.Add(new SchematicCell(0, 0, null) { Functionality = Schem.NONE});
                CONNECTORs.Add(new SchematicCell(0, 0, null) { Functionality = Schem.AIRTRAP });
                CONNECTORs.Add(new SchematicCell(0, 0, null) { Functionality = Schem.WATERTRAP });
                CONNECTORs.Add(new SchematicCell(0, 0, null) { Functionality = Schem.CLOSED });
            }
        }
        #endregion
        #region Handlers
        
        /// <summary>
        /// Resets the popup size on every open, which discards any thumb resizing. Height becomes
        /// 400 and width the larger of the control's width and 300, e.g. ActualWidth 250 gives 300
        /// and ActualWidth 420 gives 420.
        /// </summary>
        public void popup_Opened(object sender, EventArgs e)
        {
            gridResizer.Height = 400;
            if (this.ActualWidth > 300)
            {
                gridResizer.Width = this.ActualWidth;
            }
            else
            {
                gridResizer.Width = 300;
            }
        }

        /// <summary>
        /// The sender is the template's Grid, whose DataContext is the clicked SchematicCell. The
        /// write happens only when App.Shared.ActiveGrid is non-null and Mode is Upstream or
        /// Downstream. Unchecking the toggle then closes the popup through the two-way IsOpen
        /// binding.
        /// </summary>
        public void PopupCellTemplate_MouseDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {
            SchematicCell cell = (sender as FrameworkElement).DataContext as SchematicCell;
            if (App.Shared.ActiveGrid != null)
            {
                switch (Mode) 
                {
                    case SchemSelectBoxForMultPosModeEnum.Upstream:
                        App.Shared.ActiveCell.MCUpstreamFunctionality = cell.Functionality;
                        break;
                    case SchemSelectBoxForMultPosModeEnum.Downstream:
                        App.Shared.ActiveCell.MCDownstreamFunctionality = cell.Functionality;
                        break;
                }
            }
            toggle.IsChecked = false;
        }

        /// <summary>
        /// Each axis is applied only if the new size would stay above 10. A shrink that goes too
        /// far is rejected whole rather than clamped, e.g. a width of 300 with a change of −295
        /// stays 300.
        /// </summary>
        public void Thumb_DragDelta(object sender, DragDeltaEventArgs e)
        {
            if (gridResizer.ActualWidth + e.HorizontalChange > 10)
            {
                gridResizer.Width += e.HorizontalChange;
            }
            if (gridResizer.ActualHeight + e.VerticalChange > 10)
            {
                gridResizer.Height += e.VerticalChange;
            }
        }

        #endregion

    }
}
