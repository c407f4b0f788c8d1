/*
 * The application: starts the main window and holds the two objects every view reads, the shared
 * state (App.Shared) and the component configurator manager (App.ComponentManager). The manager is
 * made at start-up, on the UI thread and after the application resources have loaded, because its
 * constructor reads theme brushes from them and subscribes to Shared.ActiveCellChanged. The
 * start-up arguments go into Shared.CommandLineArgs; MainUICore opens the first one once the
 * components have loaded.
 */
using System.Windows;

namespace CalsaNex
{
    /// <summary>
    /// Interaction logic for App.xaml
    /// </summary>
    public partial class App : Application
    {
        private static AppShared m_shared;
        private static ComponentConfiguratorManager m_componentManager;

        /// <summary>
        /// Made on first read, which is on the UI thread (the views and the start-up read it).
        /// </summary>
        public static AppShared Shared
        {
            get
            {
                if (m_shared == null)
                {
                    m_shared = new AppShared();
                }
                return m_shared;
            }
        }

        /// <summary>
        /// Null until start-up has made it.
        /// </summary>
        public static ComponentConfiguratorManager ComponentManager
        {
            get { return m_componentManager; }
        }

        protected override void OnStartup(StartupEventArgs e)
        {
            foreach (string arg in e.Args)
            {
                Shared.CommandLineArgs.Add(arg);
            }
            m_componentManager = new ComponentConfiguratorManager();
            base.OnStartup(e);
        }
    }
}
