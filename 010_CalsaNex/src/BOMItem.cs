/*
 * Holds one bill-of-materials row: an integer ID, part number, quantity, description, supplier,
 * category, a second quantity and a lot size. Every value is stored as a WPF dependency property,
 * so grids and text fields can bind to it and get change notification. Each property is registered
 * with a default and a change callback, and every callback is empty, so setting a value only
 * stores it.
 */
using System.Windows;

namespace CalsaNex
{
    /// <summary>
    /// Deriving from DependencyObject ties each instance to the thread that created it; reads and
    /// writes from another thread throw.
    /// </summary>
    public class BOMItem : DependencyObject
    {
        /// <summary>
        /// The registered name must equal the CLR property name, or bindings and XAML that use
        /// "BOMID" will not find it; the default is 0.
        /// </summary>
        public static readonly DependencyProperty BOMIDProperty
            = DependencyProperty.Register("BOMID",
            typeof(int), typeof(BOMItem),
            new PropertyMetadata(0, BOMIDPropertyChanged));

        public int BOMID
        {
            // The wrapper only forwards to GetValue/SetValue; bindings call those directly, so
            // logic added here would not run on binding updates.
            get { return (int)GetValue(BOMIDProperty); }
            set { SetValue(BOMIDProperty, value); }
        }

        /// <summary>
        /// Runs after every change but does nothing, so any int, including 0 or negative, is
        /// accepted as is.
        /// </summary>
        private static void BOMIDPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// The default is an empty string rather than null, so a bound text field shows blank for a
        /// new item.
        /// </summary>
        public static readonly DependencyProperty PNProperty
            = DependencyProperty.Register("PN",
            typeof(string), typeof(BOMItem),
            new PropertyMetadata("", PNPropertyChanged));

        public string PN
        {
            get { return (string)GetValue(PNProperty); }
            set { SetValue(PNProperty, value); }
        }

        private static void PNPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public static readonly DependencyProperty QtyProperty
            = DependencyProperty.Register("Qty",
            typeof(int), typeof(BOMItem),
            new PropertyMetadata(0, QtyPropertyChanged));

        public int Qty
        {
            get { return (int)GetValue(QtyProperty); }
            set { SetValue(QtyProperty, value); }
        }

        private static void QtyPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public static readonly DependencyProperty DescriptionProperty
            = DependencyProperty.Register("Description",
            typeof(string), typeof(BOMItem),
            new PropertyMetadata("", DescriptionPropertyChanged));

        public string Description
        {
            get { return (string)GetValue(DescriptionProperty); }
            set { SetValue(DescriptionProperty, value); }
        }

        private static void DescriptionPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public static readonly DependencyProperty SupplierProperty
            = DependencyProperty.Register("Supplier",
            typeof(string), typeof(BOMItem),
            new PropertyMetadata("", SupplierPropertyChanged));

        public string Supplier
        {
            get { return (string)GetValue(SupplierProperty); }
            set { SetValue(SupplierProperty, value); }
        }

        private static void SupplierPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        public static readonly DependencyProperty CategoryProperty
            = DependencyProperty.Register("Category", 
            typeof(string), typeof(BOMItem),
            new PropertyMetadata("", CategoryPropertyChanged));

        public string Category
        {
            get { return (string)GetValue(CategoryProperty); }
            set { SetValue(CategoryProperty, value); }
        }

        private static void CategoryPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// RealQty is a separate integer with default 0; nothing in this class derives it from Qty
        /// or LotSize.
        /// </summary>
        public static readonly DependencyProperty RealQtyProperty
            = DependencyProperty.Register("RealQty", typeof(int), typeof(BOMItem),
            new PropertyMetadata(0, RealQtyPropertyChanged));

        public int RealQty
        {
            get { return (int)GetValue(RealQtyProperty); }
            set { SetValue(RealQtyProperty, value); }
        }

        private static void RealQtyPropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }

        /// <summary>
        /// LotSize is the only property whose default is 1 rather than 0.
        /// </summary>
        public static readonly DependencyProperty LotSizeProperty
            = DependencyProperty.Register("LotSize", typeof(int), typeof(BOMItem),
            new PropertyMetadata(1, LotSizePropertyChanged));

        public int LotSize
        {
            get { return (int)GetValue(LotSizeProperty); }
            set { SetValue(LotSizeProperty, value); }
        }

        private static void LotSizePropertyChanged(
            DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
        }
    }
}
