/*
 * Keeps a configurator's identifying data: a three-part version, a file name, a GUID, a version
 * string from UtilityFunctions, assembly paths for exports and a validity flag. The version-part
 * setters report a change only when the value really changes, while the other setters always
 * notify. The Serializable mark lets the runtime's serializers write its field values.
 */
#region Usings

using System;
using System.ComponentModel;
using System.Linq;
using System.Xml.Schema;
using System.Security.Cryptography;
using System.Collections.ObjectModel;

#endregion
namespace Engine
{
    /// <summary>
    /// Information about the configurator
    /// </summary>
    [Serializable]
    public class ConfiguratorInfo : INotifyPropertyChanged
    {
        #region INotifyPropertyChanged
        #region notification
        public event PropertyChangedEventHandler PropertyChanged = null;

        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        /// <summary>
        /// Lets callers pass a DependencyProperty and raises the change under that property's Name;
        /// for example, a property registered as Width is reported as Width.
        /// </summary>
        public void NotifyPropertyChanged(System.Windows.DependencyProperty property)
        {
            NotifyPropertyChanged(property.Name);
        }
        #endregion
        #endregion

        #region properties

        /// <summary>
        /// Configurator Major Version
        /// </summary>
        public int MajorVersion
        {
            get { return m_majorVersion; }
            set
            {
                // Compares before storing, so assigning the current number raises nothing;
                // MinorVersion and BuildNumber below follow the same pattern.
                bool firedEvent = (object.Equals(m_majorVersion, value) == false);
                m_majorVersion = value;
                if (firedEvent)
                {
                    NotifyPropertyChanged("MajorVersion");
                }
            }
        }
        /// <summary>
        /// All three parts start at 1, so a new instance reports Version 1.1.1.
        /// </summary>
        private int m_majorVersion = 1;

        /// <summary>
        /// Configurator Minor Version
        /// </summary>
        public int MinorVersion
        {
            get { return m_minorVersion; }
            set
            {
                bool firedEvent = (object.Equals(m_minorVersion, value) == false);
                m_minorVersion = value;
                if (firedEvent)
                {
                    NotifyPropertyChanged("MinorVersion");
                }
            }
        }
        private int m_minorVersion = 1;

        /// <summary>
        /// Configurator Build Number
        /// </summary>
        public int BuildNumber
        {
            get { return m_buildNumber; }
            set
            {
                bool firedEvent = (object.Equals(m_buildNumber, value) == false);
                m_buildNumber = value;
                if (firedEvent)
                {
                    NotifyPropertyChanged("BuildNumber");
                }
            }
        }
        private int m_buildNumber = 1;

        /// <summary>
        /// the .kcomp file's name (no extension or path)
        /// </summary>
        public string FilePath
        {
            get { return m_filePath; }
            set
            {
                m_filePath = value;
                NotifyPropertyChanged("FilePath");
            }
        }
        /// <summary>
        /// Starts empty; the setter notifies even when the same name is assigned again.
        /// </summary>
        private string m_filePath = "";

        /// <summary>
        /// configurator generated GUID 
        /// </summary>
        public string GUID
        {
            get { return m_guid; }
            set
            {
                m_guid = value;
                NotifyPropertyChanged("GUID");
            }
        }
        /// <summary>
        /// Has no initializer, so GUID stays null until it is assigned.
        /// </summary>
        private string m_guid;

        /// <summary>
        /// Readonly version is, composes Version from Major.Minor.Build 
        /// </summary>
        public string Version
        {
            // Built on every read; for example, parts 2, 0 and 15 give 2.0.15. No change is raised
            // under the name Version itself.
            get { return MajorVersion + "." + MinorVersion + "." + BuildNumber; }
        }

        /// <summary>
        /// ELTALIA version 
        /// </summary>
        public string ELTALIAVersion
        {
            get { return m_eltaliaVersion; }
            set
            {
                m_eltaliaVersion = value;
                NotifyPropertyChanged("ELTALIAVersion");
            }
        }
        /// <summary>
        /// Filled by UtilityFunctions.GetELTALIAVersion when each instance is created, before any
        /// constructor body runs; later assignments replace it.
        /// </summary>
        private string m_eltaliaVersion = UtilityFunctions.GetELTALIAVersion();

        /// <summary>
        /// Collection of paths to user selected assemblies to include in
        /// exports
        /// </summary>
        public ObservableCollection<StringClass> ReferencedAssemblyPaths
        {
            // Read-only. The collection is created once per instance and never replaced, so
            // callers add or remove paths in place, and the ObservableCollection reports those
            // changes itself.
            get { return m_referencedAssemblyPaths; }
        }
        private ObservableCollection<StringClass>  m_referencedAssemblyPaths = new ObservableCollection<StringClass>();

        public bool IsValid
        {
            get { return m_isValid; }
            set
            {
                m_isValid = value;
                NotifyPropertyChanged("IsValid");
            }
        }
        /// <summary>
        /// Starts true; the setter notifies on every assignment.
        /// </summary>
        private bool m_isValid = true;
        #endregion
    }
}
