/*
 * Supplies fixed double values to XAML by name: the markup sets ValueName, and ProvideValue
 * returns the matching constant.
 */
using System;
using System.ComponentModel;
using System.Windows.Markup;


namespace CalsaNex.Extensions
{
    [MarkupExtensionReturnType(typeof(double))]
    public class PathValueExtension : MarkupExtension
    {
        #region PropertyChanged stuff

        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        #endregion

        private string m_valueName;
        public string ValueName
        {
            get { return m_valueName; }
            set
            {
                m_valueName = value;
                NotifyPropertyChanged("ValueName");
            }
        }

        /// <summary>
        /// The match is an exact, case-sensitive string comparison. A null or unlisted ValueName
        /// reaches default and throws, which surfaces as a XAML load failure. serviceProvider is
        /// not consulted.
        /// </summary>
        public override object ProvideValue(IServiceProvider serviceProvider)
        {
            switch (ValueName)
            {
                case "tubeWidth": return tubeWidth;
                case "unit": return unit;
                case "halfTubeWidth": return halfTubeWidth;
                case "mid": return mid;
                default: throw new Exception("path value string cannot be found");
            }
        }

        /// <summary>
        /// halfTubeWidth and mid are literals rather than computed values, so they stay half of
        /// tubeWidth and unit only if all of them are edited together.
        /// </summary>
        private const double tubeWidth = 0.2;
        private const double unit = 1;
        private static double halfTubeWidth = 0.1;
        private static double mid = 0.5;
    }
}
