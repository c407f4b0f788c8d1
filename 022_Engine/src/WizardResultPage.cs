/*
 * Builds the results page of a configurator project and files generated outputs under named
 * groups. The constructor gives the page a caption and a description, each tagged with the current
 * UI language, and creates three groups named for CAD models, bills of materials and documents.
 * AddResult looks up a group by name, creating one when none matches, and attaches a new
 * WizardResult carrying the file name to that group.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;
using System.Data.SqlClient;
using System.Data.OleDb;
using Microsoft.Win32;
using System.Windows.Threading;
using System.ComponentModel.Design;
using System.Threading;
using System.Diagnostics.CodeAnalysis;
using System.Security.Cryptography;
using ActiproSoftware.SyntaxEditor;
using Interop = System.Windows.Interop;
using System.Security.AccessControl;
using System.Security.Principal;
using DeployLX.Licensing.v3;
using System.Runtime.Versioning;

namespace Engine
{
	public class WizardResultPage : ConfiguratorPage
	{
		public WizardResultPage(ConfiguratorProject MyParentConfigurator)
			: base(MyParentConfigurator)
		{
			// Three-letter code of the UI culture in lower case, for example "eng", used as the
			// language key of the caption and description tags.
			string curLang = System.Threading.Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();

            ConfiguratorGroup cadgroup = new ConfiguratorGroup(this);
            ConfiguratorGroup bomgroup = new ConfiguratorGroup(this);
            ConfiguratorGroup docgroup = new ConfiguratorGroup(this);

			this.UseCustomCaption = true;
			LanguageTag lt = new LanguageTag();
			lt.Lang = curLang;
			lt.Value = Properties.Resources.ConfigureResultsPageCaption;
			this.LocalizedCaptions.Add(lt);
			lt = new LanguageTag(Properties.Resources.ConfigureResultsPageDescription, curLang);
            this.LocalizedDescriptions.Add(lt);

            cadgroup.Name = Properties.Resources.ConfigureResultsGroupCADModelsCaption;
            bomgroup.Name = Properties.Resources.ConfigureResultsGroupBOMCaption;
            docgroup.Name = Properties.Resources.ConfigureResultsGroupDocumentsCaption;

        }

        public void AddResult(string Filename, string GroupName)
        {
            ConfiguratorGroup rg = null;
            foreach (ConfiguratorGroup g in Groups)
            {
                // Exact, case-sensitive string match; the first matching group wins.
                if (g.Caption == GroupName)
                {
                    rg = g;
                    break;
                }
            }

            // An unknown group name yields a new group instead of an error.
            if (rg == null)
            {
                rg = new ConfiguratorGroup(this);
                rg.Name = GroupName;
            }

			WizardResult result = new WizardResult(rg);
			XWizardResult XResult = new XWizardResult(result);
            result.Filename = Filename;

        }
    }
}
