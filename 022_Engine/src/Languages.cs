/*
 * Builds the languages offered for selection: one entry for each neutral culture the runtime
 * reports, pairing its three-letter ISO code with an English display label. GetLanguages returns a
 * new observable collection on every call, so callers never share a list.
 */
using System.Collections.ObjectModel;
using System.Windows;
using System.Globalization;

namespace Engine
{
    public class Languages
    {
        public ObservableCollection<MyLanguage> GetLanguages()
        {
            ObservableCollection<MyLanguage> retVal = new ObservableCollection<MyLanguage>();

            // Neutral cultures name a language without a region, so each language appears once.
            CultureInfo[] cultures = CultureInfo.GetCultures(CultureTypes.NeutralCultures);
            for (int i = 0; i < cultures.Length; i++)
            {
                CultureInfo cul = cultures[i];
                MyLanguage o = new MyLanguage();
                o.ISO = cul.ThreeLetterISOLanguageName;
                // For example, English name "French" with code "fra" gives "French (fra)".
                o.Identifier = cul.EnglishName + " (" + cul.ThreeLetterISOLanguageName + ")";
                retVal.Add(o);
            }



            return retVal;

        }
    }
    public class MyLanguage
    {


        private string m_iso;
        public string ISO
        {
            get
            {
                return m_iso;
            }
            set
            {
                m_iso = value;
            }
        }

        private string m_identifier;
        public string Identifier
        {
            get
            {
                return m_identifier;
            }
            set
            {
                m_identifier = value;
            }
        }
    }
}
