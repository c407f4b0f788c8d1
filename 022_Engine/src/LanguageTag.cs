/*
 * Holds a piece of text together with a three-letter language code, and tells listeners whenever
 * either one changes. The language-name properties look the code up among the framework's neutral
 * cultures on every read, and return an empty string when nothing matches. Name, UserDefined and
 * IsWatched serve the object-model interfaces. Name is generated lazily and then kept for the
 * object's lifetime, while UserDefined is fixed. Clone copies the text, language and watch flag
 * into a fresh tag.
 */
using System;
using System.ComponentModel;
using System.Globalization;

namespace Engine
{
    /// <summary>
    /// A text value tagged with the language it is written in.
    /// </summary>
    [KBObject(false, false, false, new string[] { "Value", "Lang" })]
    public class LanguageTag : ICloneable, IKBObject, INotifyPropertyChanged, INamedObject
    {
        // Starts empty, so a tag made with the parameterless constructor has the text "" rather
        // than null.
        private string m_value = "";
        // Holds a three-letter code compared by exact, case-sensitive match against
        // ThreeLetterISOLanguageName, so "eng" resolves but "ENG" or the two-letter "en" give
        // empty names.
        private string m_lang = "eng";  // ISO 639-2
        // Stays null until Name is first read, then holds the generated name.
        private string m_name;

        /// <summary>
        /// This trigger will fire every time a property has been changed.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;

        /// <summary>
        /// Notifies this object that it has been modified.
        /// </summary>
        /// <param name="propertyName"></param>
        public void NotifyPropertyChanged(string propertyName)
        {
            // Raising is skipped when nobody has subscribed.
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        /// <summary>
        /// The value of the tag.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public string Value
        {
            get
            {
                return m_value;
            }
            set
            {
                m_value = value;
                // Raised on every assignment, even when the new text equals the old one.
                NotifyPropertyChanged("Value");
            }
        }

        /// <summary>
        /// The language of the tag.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public string Lang
        {
            get
            {
                return m_lang;
            }
            set
            {
                m_lang = value;
                // Like Value, this notifies on every assignment and stores any string without
                // checking it against known cultures.
                NotifyPropertyChanged("Lang");
            }
        }

        #region IKBObject implementation

        /// <summary>
        /// English name of the language followed by its three letter code.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Identifier
        {
            get
            {
                // Scans every neutral culture on each read; for Lang "eng" the English culture
                // matches and the result is "English (eng)".
                foreach (CultureInfo info in CultureInfo.GetCultures(CultureTypes.NeutralCultures))
                {
                    if (info.ThreeLetterISOLanguageName == Lang)
                    {
                        return info.EnglishName + " (" + info.ThreeLetterISOLanguageName + ")";
                    }
                }
                // No culture has this code, so an empty string rather than null is returned.
                return "";
            }
        }

        /// <summary>
        /// English name of the language.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string EnglishName
        {
            get
            {
                // Same lookup as Identifier, but only the English name is returned.
                foreach (CultureInfo info in CultureInfo.GetCultures(CultureTypes.NeutralCultures))
                {
                    if (info.ThreeLetterISOLanguageName == Lang)
                    {
                        return info.EnglishName;
                    }
                }
                return "";
            }
        }

        /// <summary>
        /// Native name of the language.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string NativeName
        {
            get
            {
                foreach (CultureInfo info in CultureInfo.GetCultures(CultureTypes.NeutralCultures))
                {
                    if (info.ThreeLetterISOLanguageName == Lang)
                    {
                        return info.NativeName;
                    }
                }
                return "";
            }
        }

        /// <summary>
        /// Display name of the language.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string DisplayName
        {
            get
            {
                foreach (CultureInfo info in CultureInfo.GetCultures(CultureTypes.NeutralCultures))
                {
                    if (info.ThreeLetterISOLanguageName == Lang)
                    {
                        // Unlike EnglishName, this name is localized by the framework, so the text
                        // can differ between installations.
                        return info.DisplayName;
                    }
                }
                return "";
            }
        }

        /// <summary>
        /// Get the name of the object.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            get
            {
                // Generated once with the prefix "LT" and cached, so repeated reads return the
                // same name; the setter discards any assignment.
                if (string.IsNullOrEmpty(m_name))
                {
                    m_name = UtilityFunctions.GetRandomName("LT");
                }
                return m_name;
            }
            set
            {
            }
        }

        /// <summary>
        /// Defines if this code was user generated or script generated.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool UserDefined
        {
            get
            {
                // Always reports true and ignores assignments.
                return true;
            }
            set
            {
            }
        }

        private bool m_isWatched = true;
        /// <summary>
        /// Defines if this code line should allow looking for updates infinitely when IsWatched = true, or only once when IsWatched = false
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get
            {
                return m_isWatched;
            }
            set
            {
                // Compared before storing so that PropertyChanged fires only on a real change,
                // unlike Value and Lang.
                bool hasBindingChanged = !object.Equals(m_isWatched, value);
                m_isWatched = value;

                if (hasBindingChanged)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }
        #endregion

        /// <summary>
        /// Default constructor.
        /// </summary>
        public LanguageTag()
        {
        }

        /// <summary>
        /// Create a new tag.
        /// </summary>
        /// <param name="value"></param>
        /// <param name="lang"></param>
        public LanguageTag(string value, string lang)
        {
            Value = value;

            // A null or empty language falls back to "eng", so new LanguageTag("x", null) gets
            // Lang "eng".
            if (string.IsNullOrEmpty(lang))
            {
                lang = "eng";
            }

            Lang = lang;
        }



        /// <summary>
        /// Clone this object.
        /// </summary>
        /// <returns>Clone of object.</returns>
        public object Clone()
        {
            // Name is not copied, so the clone generates its own name on first read;
            // PropertyChanged subscribers are not carried over either.
            LanguageTag clone = new LanguageTag()
            {
                IsWatched = IsWatched,
                Lang = Lang,
                Value = Value
            };

            return clone;
        }
    }
}
