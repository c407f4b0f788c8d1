/*
 * Holds one compiler message as bindable data: a severity, two line numbers, an owner name and a
 * description. Each setter raises PropertyChanged so bound views refresh. Icon is not stored but
 * derived from the severity on every read, which is why the Severity setter announces both names.
 */
using System;
using System.ComponentModel;

namespace Engine
{
    /// <summary>
    /// This class is used to track error messages that are produced by
    /// the compiler.
    /// </summary>
    public class XCompilerMessage : INotifyPropertyChanged
    {
        public enum SeverityEnum
        {
            Information,
            Warning,
            Error
        }
        private SeverityEnum m_severity;
        public XCompilerMessage.SeverityEnum Severity
        {
            get { return m_severity; }
            // Notifications fire on every set, even when the value is unchanged. Icon is raised
            // here because nothing else tells bindings that its computed image has changed.
            set { m_severity = value; NotifyPropertyChanged("Severity"); NotifyPropertyChanged("Icon"); }
        }
        private int m_line;
        public int Line
        {
            get { return m_line; }
            set { m_line = value; NotifyPropertyChanged("Line"); }
        }
        private int m_relativeLine;
        public int RelativeLine
        {
            get { return m_relativeLine; }
            set { m_relativeLine = value; NotifyPropertyChanged("RelativeLine"); }
        }
        private string m_ownerName;
        public string OwnerName
        {
            get { return m_ownerName; }
            set { m_ownerName = value; NotifyPropertyChanged("OwnerName"); }
        }
        private string m_description;
        public string Description
        {
            get { return m_description; }
            set { m_description = value; NotifyPropertyChanged("Description"); }
        }
        /// <summary>
        /// Each read asks UtilityFunctions for the image that matches the severity, so no image is
        /// cached on this object. For example, Warning loads WARNING.png.
        /// </summary>
        public System.Windows.Media.ImageSource Icon
        {
            get
            {
                System.Windows.Media.ImageSource iconImage;
                switch (Severity)
                {
                    case SeverityEnum.Information:
                        iconImage = UtilityFunctions.GetImageFromConfigurator(null, "INFORMATION.png", 0);
                        break;
                    case SeverityEnum.Warning:
                        iconImage = UtilityFunctions.GetImageFromConfigurator(null, "WARNING.png", 0);
                        break;
                    case SeverityEnum.Error:
                        iconImage = UtilityFunctions.GetImageFromConfigurator(null, "ERROR.png", 0);
                        break;
                    // Reached only when Severity holds a value outside the three named members,
                    // such as a cast integer. An empty bitmap is returned instead of null.
                    default:
                        iconImage = new System.Windows.Media.Imaging.BitmapImage();
                        break;
                }
                return iconImage;
            }
        }

        #region INotifyPropertyChanged Members
        public event PropertyChangedEventHandler PropertyChanged;

        public void NotifyPropertyChanged(String propertyName)
        {
            if (null != PropertyChanged)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        #endregion
    }
}
