/*
 * Builds every output of a configuration. Build puts the configuration in the DriverHub mode and
 * ends its initialisation, so that the output field rules and the output actions run first (the
 * DriverHub branch of ConfiguratorProject). Each enabled output is then handed to its driver:
 * OutputExcel to OfficeDriver.ExcelDriver, OutputWord to OfficeDriver.WordDriver, and the CAD
 * outputs (OutputSW, OutputAutoCad) to CADDriver. Every driver writes into the
 * given folder; a driver that logged an error shows its log to the user.
 */
using System;
using Engine;
using OfficeDriver;

namespace DriversHub
{
    public class Hub
    {
        /// <summary>
        /// Builds the outputs of configuratorProject into destinationPath, one driver per output,
        /// in the order of the Outputs list; disabled outputs and output types without a driver
        /// are skipped.
        /// </summary>
        public void Build(ConfiguratorProject configuratorProject, string destinationPath)
        {
            configuratorProject.OwningApp = FileExtensions.KBAppEnum.DriverHub;
            // A configuration still initialising computes its output fields and runs its output
            // actions here, once.
            configuratorProject.Initializing = false;

            foreach (IOutput output in configuratorProject.Outputs)
            {
                if (!output.Enabled)
                {
                    continue;
                }
                if (output is OutputExcel)
                {
                    using (ExcelDriver driver = new ExcelDriver((OutputExcel)output, destinationPath))
                    {
                        driver.Generate();
                        ShowLog(driver, Engine.Properties.Resources.ExcelResultsLog);
                    }
                }
                else if (output is OutputWord)
                {
                    using (WordDriver driver = new WordDriver((OutputWord)output, destinationPath))
                    {
                        driver.Generate();
                        ShowLog(driver, Engine.Properties.Resources.WordResultsLog);
                    }
                }
                else if (output is OutputSW || output is OutputAutoCad)
                {
                    CADDriver driver = new CADDriver(output, destinationPath);
                    driver.Generate();
                    ShowLog(driver, output is OutputSW ? Engine.Properties.Resources.SWResultsLog : Engine.Properties.Resources.ACADResultsLog);
                }
            }
        }

        /// <summary>
        /// Shows the driver's log under the given title when it holds an error; a clean build
        /// shows nothing.
        /// </summary>
        private static void ShowLog(OutputDriver driver, string title)
        {
            if (driver.IsBuildErrors)
            {
                KBMessage.Show(driver.GetLog(), title, CustomMessageBox.CustomMessageBoxIconEnum.Error, new string[] { Engine.Properties.Resources.OK }, null);
            }
        }
    }
}
