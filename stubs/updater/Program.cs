/*
 * Stands in for the maker's updater.exe, which CalsaNex starts beside itself with /checknow to ask
 * the maker's update service for a newer version. Neither the updater nor the service can be had,
 * so this one tells the user that no update service is reachable from this install.
 */
using System;
using System.Windows.Forms;

namespace Updater
{
    static class Program
    {
        [STAThread]
        static int Main(string[] args)
        {
            if (Array.IndexOf(args, "/checknow") < 0)
            {
                MessageBox.Show("Usage: updater /checknow", "MPC Configurator Updater");
                return 1;
            }
            MessageBox.Show("No update service is reachable from this install, so no newer version can be looked for.",
                            "MPC Configurator Updater", MessageBoxButtons.OK, MessageBoxIcon.Information);
            return 0;
        }
    }
}
