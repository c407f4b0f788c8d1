/*
 * Holds one part's data as WPF dependency properties. These cover identity and BOM fields (part
 * number, description, supplier, BOM id, weight, category, lot size), placement (X, Y, Z and an
 * angle about Z in degrees), file names and display state. Every property has a registered default
 * and a change callback, and all callbacks are empty except Layer's. Setting Layer rebinds
 * IsVisible and Opacity one-way to the matching layer properties on App.Shared, so changing a
 * layer there updates every part in it without visiting the parts. Being a DependencyObject, a
 * part must be used on the thread that created it.
 */
using System;
using System.Windows;
using System.Windows.Data;

namespace CalsaNex
{
    /// <summary>
    /// Base for all parts on the CalsaNex. This class stores data for individual part, such as a minifold or substrate, with which the BOM is derived.
    /// </summary>
    public class Part : DependencyObject
    {
        #region Constructor

        /// <summary>
        /// NOTE: Normally, you do not need to the default constructor for a DependencyProperty,
        /// however, for this one it seems you do, because I cannot load it in a list in xml form
        /// the Visual Studio is unhappy because you don't have the default constructor for this class.
        /// Therefore I will provide one here.
        /// </summary>
        public Part() : base()
        {
        }
        
        #endregion

        #region ID

        /// <summary>
        /// Part ID
        /// </summary>
        public string ID
        {
            // An unset ID reads back as the registered empty-string default; null appears only if
            // null was explicitly assigned.
            get { return (string)GetValue(IDProperty); }
            set { SetValue(IDProperty, value); }
        }
        /// <summary>
        /// Part ID
        /// </summary>
        public static readonly DependencyProperty IDProperty =
            DependencyProperty.Register("ID", typeof(string), typeof(Part), new PropertyMetadata("", IDPropertyChanged));
        /// <summary>
        /// Empty hook: a new ID triggers only the normal dependency-property notification to
        /// bindings.
        /// </summary>
        private static void IDPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }
        
        #endregion

        #region BOM Information

        /// <summary>
        /// Part Number.  This is the primary piece of BOM information.
        /// </summary>
        public string PN
        {
            // An unset PN is the empty string, like ID.
            get { return (string)GetValue(PNProperty); }
            set { SetValue(PNProperty, value); }
        }
        /// <summary>
        /// Part Number.  This is the primary piece of BOM information.
        /// </summary>
        public static readonly DependencyProperty PNProperty =
            DependencyProperty.Register("PN", typeof(string), typeof(Part), new PropertyMetadata("", PNPropertyChanged));
        /// <summary>
        /// Empty hook: a new part number causes no recalculation inside Part.
        /// </summary>
        private static void PNPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        /// <summary>
        /// Part Description.  This is the secondary piece of BOM information.
        /// </summary>
        public string Description
        {
            // Description defaults to the empty string.
            get { return (string)GetValue(DescriptionProperty); }
            set { SetValue(DescriptionProperty, value); }
        }
        /// <summary>
        /// Part Description.  This is the secondary piece of BOM information.
        /// </summary>
        public static readonly DependencyProperty DescriptionProperty =
            DependencyProperty.Register("Description", typeof(string), typeof(Part), new PropertyMetadata("", DescriptionPropertyChanged));
        private static void DescriptionPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        /// <summary>
        /// Supplier of the part
        /// </summary>
        public string Supplier
        {
            // Supplier defaults to the empty string.
            get { return (string)GetValue(SupplierProperty); }
            set { SetValue(SupplierProperty, value); }
        }
        /// <summary>
        /// Supplier of the part
        /// </summary>
        public static readonly DependencyProperty SupplierProperty =
            DependencyProperty.Register("Supplier", typeof(string), typeof(Part), new PropertyMetadata("", SupplierPropertyChanged));
        private static void SupplierPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// BOM ID of the part.
        /// </summary>
        public int BOMID
        {
            // The cast to int cannot fail on an unset value because the registered default is the
            // int 0, so an unset BOMID reads as 0.
            get { return (int)GetValue(BOMIDProperty); }
            set { SetValue(BOMIDProperty, value); }
        }
        /// <summary>
        /// BOM ID of the part.
        /// </summary>
        public static readonly DependencyProperty BOMIDProperty =
            DependencyProperty.Register("BOMID", typeof(int), typeof(Part), new PropertyMetadata(0, BOMIDPropertyChanged));
        /// <summary>
        /// Empty hook: BOMID is not checked for duplicates or range, so any int, including 0 or a
        /// negative, is kept as set.
        /// </summary>
        private static void BOMIDPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Weight of part
        /// </summary>
        public double Weight
        {
            // An unset weight reads as 0.0.
            get { return (double)GetValue(WeightProperty); }
            set { SetValue(WeightProperty, value); }
        }
        /// <summary>
        /// Weight of part
        /// </summary>
        public static readonly DependencyProperty WeightProperty =
            DependencyProperty.Register("Weight", typeof(double), typeof(Part), new PropertyMetadata(0.0, WeightPropertyChanged));
        private static void WeightPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
        #endregion



        #region Location Stuff

        /// <summary>
        /// X-Positoin of part
        /// </summary>
        public double X
        {
            // The registered default is the double literal 0.0. A plain 0 would be boxed as an
            // int, and Register would throw on first use of the type, because a default must match
            // the property type exactly.
            get { return (double)GetValue(XProperty); }
            set { SetValue(XProperty, value); }
        }

        /// <summary>
        /// X-Positoin of part
        /// </summary>
        public static readonly DependencyProperty XProperty =
            DependencyProperty.Register("X", typeof(double), typeof(Part), new PropertyMetadata(0.0, XPropertyChanged));
        /// <summary>
        /// Empty hook: moving a part through X, Y or Z runs no code in Part, so anything drawn from
        /// these coordinates must observe the change itself through binding or change notification.
        /// </summary>
        private static void XPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Y-Positoin of part
        /// </summary>
        public double Y
        {
            // Y defaults to 0.0.
            get { return (double)GetValue(YProperty); }
            set { SetValue(YProperty, value); }
        }

        /// <summary>
        /// Y-Positoin of part
        /// </summary>
        public static readonly DependencyProperty YProperty =
            DependencyProperty.Register("Y", typeof(double), typeof(Part), new PropertyMetadata(0.0, YPropertyChanged));
        private static void YPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        /// <summary>
        /// Z-Positoin of part
        /// </summary>
        public double Z
        {
            // Z defaults to 0.0.
            get { return (double)GetValue(ZProperty); }
            set { SetValue(ZProperty, value); }
        }

        /// <summary>
        /// Z-Positoin of part
        /// </summary>
        public static readonly DependencyProperty ZProperty =
            DependencyProperty.Register("Z", typeof(double), typeof(Part), new PropertyMetadata(0.0, ZPropertyChanged));
        private static void ZPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// Rotation arond positive Z axis (in degrees).
        /// </summary>
        public double Angle
        {
            // Stored exactly as given, in degrees, with no wrapping: 370 stays 370 rather than
            // becoming 10.
            get { return (double)GetValue(AngleProperty); }
            set { SetValue(AngleProperty, value); }
        }

        /// <summary>
        /// Rotation arond positive Z axis (in degrees).
        /// </summary>
        public static readonly DependencyProperty AngleProperty =
            DependencyProperty.Register("Angle", typeof(double), typeof(Part), new PropertyMetadata(0.0, AnglePropertyChanged));
        private static void AnglePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        #endregion

        #region File Locations and Names

        /// <summary>
        /// Part File Name in SolidWorks (without the .sldprt)
        /// </summary>
        public string SWName
        {
            // Holds the part file name without its extension; defaults to the empty string.
            get { return (string)GetValue(SWNameProperty); }
            set { SetValue(SWNameProperty, value); }
        }

        /// <summary>
        /// Part File Name in SolidWorks (without the .sldprt)
        /// </summary>
        public static readonly DependencyProperty SWNameProperty =
            DependencyProperty.Register("SWName", typeof(string), typeof(Part), new PropertyMetadata("", SWNamePropertyChanged));
        private static void SWNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        /// <summary>
        /// Part File Name in AutoCAD for DXF and DWG output (without the extension)
        /// </summary>
        public string ACADName
        {
            // Holds the drawing file name without an extension; defaults to the empty string.
            get { return (string)GetValue(ACADNameProperty); }
            set { SetValue(ACADNameProperty, value); }
        }

        /// <summary>
        /// Part File Name in AutoCAD for DXF and DWG output (without the extension)
        /// </summary>
        public static readonly DependencyProperty ACADNameProperty =
            DependencyProperty.Register("ACADName", typeof(string), typeof(Part), new PropertyMetadata("", ACADNamePropertyChanged));
        private static void ACADNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        /// <summary>
        /// Path to part file.
        /// </summary>
        public string PathName
        {
            // Defaults to the empty string, and nothing here checks that the path exists.
            get { return (string)GetValue(PathNameProperty); }
            set { SetValue(PathNameProperty, value); }
        }
        /// <summary>
        /// Path to part file.
        /// </summary>
        public static readonly DependencyProperty PathNameProperty =
            DependencyProperty.Register("PathName", typeof(string), typeof(Part), new PropertyMetadata("", PathNamePropertyChanged));
        private static void PathNamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        #endregion

        #region Place on BOM, Order

        /// <summary>
        /// BOM Category Type - Used for Grouping for BOM listings
        /// </summary>
        public string Category
        {
            // Grouping key for BOM listings. Parts never given a category all share the same
            // empty-string key.
            get { return (string)GetValue(CategoryProperty); }
            set { SetValue(CategoryProperty, value); }
        }
        /// <summary>
        /// BOM Category Type - Used for Grouping for BOM listings
        /// </summary>
        public static readonly DependencyProperty CategoryProperty =
            DependencyProperty.Register("Category", typeof(string), typeof(Part), new PropertyMetadata("", CategoryPropertyChanged));
        private static void CategoryPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// BOM LotSize - Used for Ordering.
        /// This should be 1 unless you order a 'lot' of something.
        /// </summary>
        public int LotSize
        {
            // Defaults to 1, so a part that never sets LotSize counts as a single unit. The value
            // is not range-checked, so 0 or a negative is kept.
            get { return (int)GetValue(LotSizeProperty); }
            set { SetValue(LotSizeProperty, value); }
        }
        /// <summary>
        /// BOM LotSize - Used for Ordering.
        /// This should be 1 unless you order a 'lot' of something.
        /// </summary>
        public static readonly DependencyProperty LotSizeProperty =
            DependencyProperty.Register("LotSize", typeof(int), typeof(Part), new PropertyMetadata(1, LotSizePropertyChanged));
        private static void LotSizePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        #endregion

        #region RealView Properties

        /// <summary>
        /// RealView Layer where part belongs.  It is useful to have it in here, because then no other regions
        /// need to explicitly know which layer to add the component to.
        /// </summary>
        public RealViewLayer Layer
        {
            // Defaults to RealViewLayer.None. Because the change callback does not run for the
            // default, a part whose Layer is never set keeps IsVisible and Opacity unbound at true
            // and 1.0.
            get { return (RealViewLayer)GetValue(LayerProperty); }
            set { SetValue(LayerProperty, value); }
        }
        /// <summary>
        /// RealView Layer where part belongs.  It is useful to have it in here, because then no other regions
        /// need to explicitly know which layer to add the component to.
        /// </summary>
        public static readonly DependencyProperty LayerProperty =
            DependencyProperty.Register("Layer", typeof(RealViewLayer), typeof(Part), new PropertyMetadata(RealViewLayer.None, LayerPropertyChanged));

        /// <summary>
        /// Runs on every change of Layer, including a change to None, and moves the part to the new
        /// layer by replacing its IsVisible and Opacity bindings.
        /// </summary>
        private static void LayerPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // The callback is registered only on Part, so obj is always a Part or a subclass.
            Part part = (Part)obj;

            // 1. Clear Out any existing bindings to the properties

            BindingOperations.ClearBinding(part, IsVisibleProperty);
            // Clearing removes the old layer's bindings, and ClearBinding also clears any local
            // value, so both properties fall back to true and 1.0. Without this step, a part set
            // back to None would keep following its old layer.
            BindingOperations.ClearBinding(part, OpacityProperty);

            // 2. Figure out what AppShared Binding Properties to link up to.

            DependencyProperty isVisiblePropertyToLinkTo = null;
            // Both stay null until the switch picks the AppShared property pair for the new layer.
            DependencyProperty opacityPropertyToLinkTo = null;

            // e.NewValue is the layer just assigned. The old value is not needed because its
            // bindings were already cleared.
            switch ((RealViewLayer)e.NewValue)
            {
                case RealViewLayer.None:
                    // Returning here, after clearing, leaves the part visible at full opacity and
                    // tracking no layer.
                    return;
                // Example: Layer = MountingBlocks binds IsVisible to the AppShared property
                // registered as IsMountingBlockLayerVisibleProperty and Opacity to
                // MountingBlockLayerOpacityProperty. The other three layers map the same way.
                case RealViewLayer.MountingBlocks:
                    isVisiblePropertyToLinkTo = AppShared.IsMountingBlockLayerVisibleProperty;
                    opacityPropertyToLinkTo = AppShared.MountingBlockLayerOpacityProperty;
                    break;
                case RealViewLayer.Manifolds:
                    isVisiblePropertyToLinkTo = AppShared.IsManifoldLayerVisibleProperty;
                    opacityPropertyToLinkTo = AppShared.ManifoldLayerOpacityProperty;
                    break;
                case RealViewLayer.Substrates:
                    isVisiblePropertyToLinkTo = AppShared.IsSubstrateLayerVisibleProperty;
                    opacityPropertyToLinkTo = AppShared.SubstrateLayerOpacityProperty;
                    break;
                case RealViewLayer.Components:
                    isVisiblePropertyToLinkTo = AppShared.IsComponentLayerVisibleProperty;
                    opacityPropertyToLinkTo = AppShared.ComponentLayerOpacityProperty;
                    break;
            }

            // 3. Bind Properties based on the Layer

            Binding binding = new Binding(isVisiblePropertyToLinkTo.Name);
            // The path is the registered name of the AppShared property, so it resolves on
            // App.Shared, and the part updates whenever that value changes.
            binding.Source = App.Shared;
            // One-way, so values flow only from App.Shared to the part. Assigning IsVisible on the
            // part directly replaces this binding rather than changing the layer setting.
            binding.Mode = BindingMode.OneWay;
            // A null source value shows the part as visible instead of failing the conversion to
            // bool.
            binding.TargetNullValue = true;

            BindingOperations.SetBinding(part, Part.IsVisibleProperty, binding);

            // Opacity gets its own new Binding object, reusing the variable.
            binding = new Binding(opacityPropertyToLinkTo.Name);
            binding.Source = App.Shared;
            binding.Mode = BindingMode.OneWay;
            // A null opacity source value makes the part fully opaque, 1.0.
            binding.TargetNullValue = 1.0;

            // From here, both properties read the layer's values: if the layer opacity on
            // App.Shared is 0.4, part.Opacity reads 0.4.
            BindingOperations.SetBinding(part, Part.OpacityProperty, binding);
        }

        /// <summary>
        /// Is part visible.
        /// </summary>
        public bool IsVisible
        {
            // Returns the bound layer value while Layer is set; otherwise returns the default true
            // or the last value assigned.
            get { return (bool)GetValue(IsVisibleProperty); }
            set { SetValue(IsVisibleProperty, value); }
        }

        /// <summary>
        /// Is part visible.
        /// </summary>
        public static readonly DependencyProperty IsVisibleProperty =
            DependencyProperty.Register("IsVisible", typeof(bool), typeof(Part), new PropertyMetadata(true, IsVisiblePropertyChanged));
        /// <summary>
        /// Empty hook that fires for changes arriving through the layer binding as well as for
        /// direct sets.
        /// </summary>
        private static void IsVisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        /// <summary>
        /// Opacity level of the part when rendered in RealView.
        /// </summary>
        public double Opacity
        {
            // This is Part's own property, not UIElement.Opacity, because Part is a plain
            // DependencyObject; it is a stored value for whatever renders the part.
            get { return (double)GetValue(OpacityProperty); }
            set { SetValue(OpacityProperty, value); }
        }

        /// <summary>
        /// Opacity level of the part when rendered in RealView.
        /// </summary>
        public static readonly DependencyProperty OpacityProperty =
            DependencyProperty.Register("Opacity", typeof(double), typeof(Part), new PropertyMetadata(1.0, OpacityPropertyChanged));
        private static void OpacityPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {

        }

        #endregion



    }
}
