/*
 * One data source of a configurator: its name, connection string and whether it is reached
 * through ODBC (else OLE DB). Fields take their lists from it by name; the configurator's
 * DataSources keep it in the configurator's files and generated code.
 */
using System.ComponentModel;

namespace Engine
{
    /// <summary>
    /// The names list the three properties that the constructor fills, in the order of its
    /// parameters.
    /// </summary>
    [KBObject(false, false, false, new string[] { "ParentConfigurator", "Name", "ConnectionString" })]
    public class DataSourceInfo : IKBObject, INamedObject, INotifyPropertyChanged
    {
        #region INotifyPropertyChanged
        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            // Checking for subscribers first lets every setter raise the event even when nothing
            // listens.
            if (PropertyChanged != null)
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
        }
        #endregion

        #region Constructor
        public DataSourceInfo(ConfiguratorProject parentConfigurator, string name, string connectionString)
        {
            // The constructor assigns the fields directly, so building an instance raises no
            // PropertyChanged.
            m_parentConfigurator = parentConfigurator;
            m_name = name;
            m_connectionString = connectionString;
        }
        #endregion

        #region Properties
        private ConfiguratorProject m_parentConfigurator;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfiguratorProject ParentConfigurator
        {
            get { return m_parentConfigurator; }
            // Every setter here raises PropertyChanged even when the new value equals the old one,
            // since none compares them.
            set { m_parentConfigurator = value; NotifyPropertyChanged("ParentConfigurator"); }
        }

        // This "" and the one for m_connectionString are always replaced by the constructor's
        // arguments, so a null argument leaves the property null.
        private string m_name = "";
        /// <summary>
        /// Unique among the configurator's data sources; fields name their source by it.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string Name
        {
            get { return m_name; }
            set
            {
                m_name = value;
                // The event names are literal strings, so renaming a property means changing its
                // string too.
                NotifyPropertyChanged("Name");
            }
        }

        private string m_connectionString = "";
        // Of this class's properties only UseODBC is marked FileTypeEnum.Both; all the others are
        // marked None.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string ConnectionString
        {
            get { return m_connectionString; }
            set { m_connectionString = value; NotifyPropertyChanged("ConnectionString"); }
        }

        private bool m_useODBC = false;
        // The declared default repeats the field's initial false.
        [DefaultValue(false)]
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool UseODBC
        {
            get { return m_useODBC; }
            set { m_useODBC = value; NotifyPropertyChanged("UseODBC"); }
        }

        // Starts true, so an instance made by the constructor counts as user-defined until a
        // caller sets it to false.
        private bool m_userDefined = true;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool UserDefined
        {
            get { return m_userDefined; }
            set { m_userDefined = value; NotifyPropertyChanged("UserDefined"); }
        }

        // Starts false; only the setter changes it, and it raises PropertyChanged with
        // "IsWatched".
        private bool m_isWatched = false;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set { m_isWatched = value; NotifyPropertyChanged("IsWatched"); }
        }
        #endregion
    }
}
