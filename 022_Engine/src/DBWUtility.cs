/*
 * Drives a document-management add-in inside the SolidWorks process by sending it text commands
 * through ISldWorks.CallBack and exchanging data with it through files in the user temp folder. An
 * option read is a GetOption command whose reply arrives as an @OPTION_VALUE line in dbwreslt.in,
 * so each read of that file must follow its own command. The category maker takes a key=value
 * script written before ExecScript runs, and it answers in dbwscrpt.out. Methods without an
 * ISldWorks argument share one lazily created application object. Lookups by unique ID skip the
 * add-in and query its database through ODBC.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using Microsoft.Win32;
using System.Windows;
using System.Threading;
using Microsoft.VisualBasic;
using System.Windows.Controls;
using System.Data.Odbc;
using SolidWorks.Interop.sldworks;
using SolidWorks.Interop.swconst;

namespace Engine
{
    /// <summary>
    /// Instances are independent except for the static custom-property cache, which all instances
    /// share.
    /// </summary>
    public class DBWUtility
    {
        //constants
        private const string DBW_OPTION_FILE_NAME = "dbwreslt.in";

        //members
        private SolidWorks.Interop.sldworks.SldWorks m_sldApp = null;

        /// <summary>
        /// Creates the application on first use through a late-bound COM ProgID and keeps it in
        /// m_sldApp, so every overload without an ISldWorks argument talks to the same instance.
        /// </summary>
        private SolidWorks.Interop.sldworks.SldWorks GetSldWorks
        {
            get
            {
                if (m_sldApp == null)
                {
                    m_sldApp = (SolidWorks.Interop.sldworks.SldWorks)Interaction.CreateObject("SldWorks.Application", "");
                }
                return m_sldApp;
            }
        }

        /// <summary>
        /// Shows the save wizard for a document type and, unless it is cancelled, returns through
        /// catPath the wizard's directory, file name and docType joined as is, with no separator
        /// added. catPath is cleared first, so it is empty on every false return, and errors are
        /// shown to the user rather than thrown.
        /// </summary>
        public bool DBWorksCategory(string docType, ref string catPath)
        {
            catPath = "";
            try
            {
                EvviZa.SaveWizard wiz = new EvviZa.SaveWizardClass();
                wiz.setShowProjects(true);
                wiz.setDocumentType(docType);
                // The form is shown only when the database structure check passes; otherwise the
                // user sees an error and false is returned.
                if (wiz.testDatabaseStructure())
                {
                    wiz.showForm();
                }
                else
                {
                    MessageBox.Show("Unable open categoty wizard", Engine.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }

                //Esito e chiusura
                if (wiz.getHasCanceled())
                {
                    return false;
                }
                catPath = wiz.getSimpleDir() + wiz.getSimpleFileName() + docType;
                return true;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message + ex.StackTrace, Engine.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
        }

        /// <summary>
        /// Same flow as the other overload, but sets prjCode as the wizard's current project before
        /// the structure check and the form.
        /// </summary>
        public bool DBWorksCategory(string prjCode, string docType, ref string catPath)
        {
            catPath = "";
            try
            {
                EvviZa.SaveWizard wiz = new EvviZa.SaveWizardClass();
                wiz.setShowProjects(true);
                wiz.setDocumentType(docType);
                wiz.setCurrentProject(prjCode);
                if (wiz.testDatabaseStructure())
                {
                    wiz.showForm();
                }
                else
                {
                    MessageBox.Show("Unable open category wizard", Engine.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }

                //Esito e chiusura
                if (wiz.getHasCanceled())
                {
                    return false;
                }
                catPath = wiz.getSimpleDir() + wiz.getSimpleFileName() + docType;
                return true;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message + ex.StackTrace, Engine.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
        }

        /// <summary>
        /// Toggles the add-in option that routes save and save-as through the add-in: enabled sends
        /// value 1 and disabled sends 0.
        /// </summary>
        public void SetDBWcatMaker(ISldWorks sldApp, bool enabled)
        {
            if (enabled)
            {
                sldApp.CallBack("DBWORKS.DLL@DBWorksShell", (int)swCallBackType_e.swCallBackPlugin, "Option ALWAYS_USE_DBWORKS_SAVE_AND_SAVEAS 1");
            }
            else
            {
                sldApp.CallBack("DBWORKS.DLL@DBWorksShell", (int)swCallBackType_e.swCallBackPlugin, "Option ALWAYS_USE_DBWORKS_SAVE_AND_SAVEAS 0");
            }
        }

        /// <summary>
        /// Uses the shared application from GetSldWorks.
        /// </summary>
        public void TrackEvents(bool enabled)
        {
            TrackEvents(GetSldWorks, enabled);
        }

        public void TrackEvents(ISldWorks sldApp, bool enabled)
        {
            if (enabled)
            {
                sldApp.CallBack("DBWORKS.DLL@DBWorksShell", (int)swCallBackType_e.swCallBackPlugin, "TrackEvents 1");
            }
            else
            {
                sldApp.CallBack("DBWORKS.DLL@DBWorksShell", (int)swCallBackType_e.swCallBackPlugin, "TrackEvents 0");
            }
        }

        /// <summary>
        /// Runs the category maker against the shared application and returns the new full path or
        /// an empty string.
        /// </summary>
        public string CallCategoryMaker(string inputFilePath, string prjCode)
        {
            return this.CallCategoryMaker(GetSldWorks, inputFilePath, prjCode);
        }

        /// <summary>
        /// Asks the category maker for the name and folder of a new document modelled on
        /// inputFilePath. It reads the localization option first, then writes the script input
        /// dbwscrpt.in, runs the data-entry script and parses dbwscrpt.out. It returns an empty
        /// string when the option read fails, when either output value is missing, or on any
        /// exception.
        /// </summary>
        public string CallCategoryMaker(ISldWorks sldApp, string inputFilePath, string prjCode)
        {
            //inputFilePath deve esistere nel filesystem
            int loc = 0;
            if (!this.ReadLocalization(sldApp, loc))
            {
                return "";
            }

            string dataEntrOut = Path.Combine(Path.GetTempPath(), "dbwscrpt.out");
            try
            {
                StreamWriter sw = File.CreateText(Path.Combine(Path.GetTempPath(), "dbwscrpt.in"));

                sw.WriteLine("@CURRENT_PROJECT=" + prjCode);
                sw.WriteLine("@SELECTED_PROJECT=" + prjCode);
                // Both extension fields take the upper-cased extension, e.g. part.sldprt gives
                // .SLDPRT.
                sw.WriteLine("@DOCUMENT_FEXT=" + Path.GetExtension(inputFilePath).ToUpper());
                sw.WriteLine("@DOCUMENT_TYPE=" + Path.GetExtension(inputFilePath).ToUpper());
                sw.WriteLine("@DOCUMENT_OWNER_UNIQUE_ID=ELTALIA");
                sw.WriteLine("@CONTEXT=ELTALIA");

                // Only drawings pass their own file name on to the script.
                if (inputFilePath.ToLower().EndsWith(".slddrw"))
                {
                    sw.WriteLine("@DOCUMENT_FNAME=" + Path.GetFileNameWithoutExtension(inputFilePath));
                }

                // The cache holds alternating names and values; an odd trailing name is written
                // with an empty quoted value, e.g. {"@A","1","@B"} writes @A=1 and @B="". The
                // cache is cleared afterwards, so the properties apply to this one call only.
                if (m_categoryMakerCustomPropertiesCache != null)
                {
                    for (int i = 0; i < m_categoryMakerCustomPropertiesCache.Count; i += 2)
                    {
                        if (i + 1 < m_categoryMakerCustomPropertiesCache.Count)
                        {
                            sw.WriteLine(m_categoryMakerCustomPropertiesCache[i] + "=" + m_categoryMakerCustomPropertiesCache[i + 1]);
                        }
                        else
                        {
                            sw.WriteLine(m_categoryMakerCustomPropertiesCache[i] + "=\"\"");
                        }
                    }
                    m_categoryMakerCustomPropertiesCache = null;
                }
                // The writer must be closed before the script runs so its buffered lines reach the
                // file.
                sw.Close();
                sw.Dispose();

                // The previous run's output file is deleted first, so the file read right after
                // this call returns is this run's; if the run writes none (e.g. cancelled),
                // ReadAllLines throws and the method returns an empty string.
                File.Delete(dataEntrOut);
                sldApp.CallBack("DBWORKS.DLL@DBWorksShell", Convert.ToInt32(swCallBackType_e.swCallBackPlugin), "ExecScript dataentr.lst");

                //leggo il file di uscita dell'ultima esecuzione di cat.maker
                string nomefile = "";
                string nomeDirectory = "";
                string[] out_rows = File.ReadAllLines(dataEntrOut);
                // Each value can come under either of two key names, matched by case-insensitive
                // prefix; it is everything after the first '=', and a later matching line
                // overrides an earlier one.
                foreach (string or in out_rows)
                {
                    if (or.ToLower().StartsWith("file_name") || or.ToLower().StartsWith("nome_file"))
                    {
                        nomefile = or.Substring(or.IndexOf('=') + 1);
                    }
                    if (or.ToLower().StartsWith("file_directory") || or.ToLower().StartsWith("direttorio_file"))
                    {
                        nomeDirectory = or.Substring(or.IndexOf('=') + 1);
                    }
                }
                // Both values are required. A name that already ends in a SolidWorks extension is
                // used as is; otherwise the input's extension is appended, e.g. directory C:\P,
                // name A001 and input x.sldprt give C:\P\A001.sldprt.
                if ((nomefile.Length > 0) && (nomeDirectory.Length > 0))
                {
                    if ((nomefile.ToLower().EndsWith(".sldprt")) || (nomefile.ToLower().EndsWith(".sldasm")) || (nomefile.ToLower().EndsWith(".slddrw")))
                    {
                        return Path.Combine(nomeDirectory, nomefile);
                    }
                    return Path.Combine(nomeDirectory, nomefile + Path.GetExtension(inputFilePath));
                    
                }

                return "";
            }
            catch
            {
                return "";
            }
        }

        /// <summary>
        /// Static, so it is shared by every instance and stays set until the next CallCategoryMaker
        /// consumes it.
        /// </summary>
        private static List<string> m_categoryMakerCustomPropertiesCache = null;
        /// <summary>
        /// Stores the given entries for the next category-maker call and replaces any entries not
        /// yet used, so call it right before CallCategoryMaker.
        /// </summary>
        public void CreateCategoryMakerCustomProperties(params string[] customProperties)
        {
            m_categoryMakerCustomPropertiesCache = new List<string>(customProperties);
        }

        /// <summary>
        /// Reads the localization option through the shared application.
        /// </summary>
        private bool ReadLocalization(int localization)
        {
            return this.ReadLocalization(GetSldWorks, localization);
        }

        private bool ReadLocalization(ISldWorks sldApp, int localization)
        {
            localization = -1;
            try
            {
                sldApp.CallBack("DBWORKS.DLL@DBWorksShell", Convert.ToInt32(swCallBackType_e.swCallBackPlugin), "GetOption DATABASE_LOCALIZATION");
                string dbwLocalizationFilePath = Path.Combine(Path.GetTempPath(), DBW_OPTION_FILE_NAME);

                if (File.Exists(dbwLocalizationFilePath))
                {
                }
                else
                {
                    MessageBox.Show("Unable read from file dbwreslt.in", Engine.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Error);
                    return false;
                }

                string dbwRes = "";
                string[] lines = File.ReadAllLines(dbwLocalizationFilePath);
                foreach (string l in lines)
                {
                    if (l.StartsWith("@OPTION_VALUE"))
                    {
                        dbwRes = l;
                        string[] dbwOpt = dbwRes.Split('=');
                        if (dbwOpt.Length < 2)
                        {
                            throw new Exception("String format for file dbwreslt.in is invalid");
                        }
                        string opt = dbwOpt[1].Trim();

                        localization = Convert.ToInt32(opt);
                        return true;
                    }
                }

                return true;
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.ToString(), Engine.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
        }

        /// <summary>
        /// Points the add-in at a project by name, creating the application first if needed and
        /// making it visible and under user control. True means only that the command was sent
        /// without an exception.
        /// </summary>
        public bool SetCurrentDBWorksProject(string projectName)
        {
            bool ret = false;

            try
            {
                if (m_sldApp == null)
                {
                    m_sldApp = (SolidWorks.Interop.sldworks.SldWorks)Interaction.CreateObject("SldWorks.Application", "");
                }

                m_sldApp.Visible = true;
                m_sldApp.UserControl = true;

                // Spaces become '|' so the name stays one token in the space-separated command
                // text, e.g. Line A becomes Line|A.
                projectName = projectName.Replace(' ', '|');
                m_sldApp.CallBack("DBWORKS.DLL@DBWorksShell", Convert.ToInt32(swCallBackType_e.swCallBackPlugin),
                    "Option PROJECT_ID " + projectName);

                ret = true;
            }
            catch
            {
                ret = false;
            }

            return ret;
        }

        public string GetCurrentDBWorksProject()
        {
            string ret = "";

            try
            {
                ret = ret.Replace(' ', '|');
                GetSldWorks.CallBack("DBWORKS.DLL@DBWorksShell", Convert.ToInt32(swCallBackType_e.swCallBackPlugin),
                    "GetOption PROJECT_ID");
                string dbwLocalizationFilePath = Path.Combine(Path.GetTempPath(), DBW_OPTION_FILE_NAME);
                string[] lines = File.ReadAllLines(dbwLocalizationFilePath);
                foreach (string l in lines)
                {
                    if (l.ToUpper().StartsWith("@OPTION_VALUE"))
                    {
                        ret = l.Substring(l.IndexOf('=') + 1);
                        break;
                    }
                }
            }
            catch
            {
                return ret;
            }
            return ret;
        }

        /// <summary>
        /// Returns the current user name from the reply file, or an empty string when the file is
        /// absent or any step throws.
        /// </summary>
        public string GetCurrentDBWUser()
        {
            string currName = "";
            try
            {
                GetSldWorks.CallBack("DBWORKS.DLL@DBWorksShell", Convert.ToInt32(swCallBackType_e.swCallBackPlugin),
                    "GetOption USER_NAME");
                System.Threading.Thread.Sleep(2000);   //1000 è più che sufficiente in condizioni normali
                string dbwResultFile = Path.Combine(Path.GetTempPath(), DBW_OPTION_FILE_NAME);
                if (File.Exists(dbwResultFile))
                {
                    // The whole file is taken and the prefix and line breaks stripped, e.g.
                    // @OPTION_VALUE=USER1 followed by a newline gives USER1. The file is then
                    // deleted so a later read cannot pick up this reply again.
                    currName = File.ReadAllText(dbwResultFile);
                    currName = currName.Replace("@OPTION_VALUE=", "");
                    currName = currName.Replace(Environment.NewLine, "");
                    File.Delete(dbwResultFile);
                }
            }
            catch
            {
                return "";
            }
            return currName;
        }

        /// <summary>
        /// Sends CreateNewProject with the name in '|' form, and bVisible adds the arguments 0 1.
        /// The result is true whenever the call does not throw, whatever the add-in returns.
        /// </summary>
        public bool CreateNewDBworksProject(string projectName, bool bVisible)
        {
            bool ret = false;

            try
            {
                projectName = projectName.Replace(' ', '|');
                if (bVisible)
                {
                    GetSldWorks.CallBack("DBWORKS.DLL@DBWorksShell", Convert.ToInt32(swCallBackType_e.swCallBackPlugin),
                        "CreateNewProject " + projectName + " 0 1");
                }
                else
                {
                    GetSldWorks.CallBack("DBWORKS.DLL@DBWorksShell", Convert.ToInt32(swCallBackType_e.swCallBackPlugin),
                       "CreateNewProject " + projectName);
                }
                ret = true;
            }
            catch
            {
                ret = false;
            }
            return ret;
        }

        /// <summary>
        /// Uses the user-name option read as a probe: a CallBack result of 0 or an exception counts
        /// as inactive, and any other result as active.
        /// </summary>
        public bool IsDBWorksActive()
        {
            bool bActive = false;
            try
            {
                //VERIFICA SE DBWORKS è ATTIVO PERCHè ALTRIMENTI SE NON ESISTE NESSUN DB DÀ ERRORE UNHANDLED!!
                int iErr = this.GetSldWorks.CallBack("DBWORKS.DLL@DBWorksShell", Convert.ToInt32(swCallBackType_e.swCallBackPlugin),
                       "GetOption USER_NAME");

                if (iErr == 0)//errore
                {
                    bActive = false;     //dbworks non è attivo
                }
                else
                {
                    bActive = true;     //dbworks è attivo
                }
            }
            catch (Exception)
            {
                bActive = false;     //dbworks non è attivo
            }
            return bActive;
        }

        /// <summary>
        /// Finds the add-in's install folder under a fixed key path in HKEY_LOCAL_MACHINE\SOFTWARE
        /// and loads its DLL from the Bin\VS2005 subfolder. OpenSubKey returns null for a missing
        /// key, so any absent key or value ends in an exception here, the not-installed message and
        /// a false result.
        /// </summary>
        public bool LoadDBWorks()
        {
            try
            {
                RegistryKey rk = Registry.LocalMachine;
                string instPath = rk.OpenSubKey(@"SOFTWARE").OpenSubKey("MechWorks").OpenSubKey("DBWorks").OpenSubKey("98").GetValue("InstallationPath").ToString();

                GetSldWorks.LoadAddIn(System.IO.Path.Combine(instPath, "Bin\\VS2005\\DBWorks.dll"));
            }
            catch (Exception)
            {
                MessageBox.Show(Engine.Properties.Resources.DBWnotInstalled, Engine.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Error);
                return false;
            }
            return true;
        }

        /// <summary>
        /// Null or empty IDs return false without touching the database; filePath is always set and
        /// is empty when nothing is found.
        /// </summary>
        public bool FindPathByUID(string uid, out string filePath)
        {
            filePath = "";
            if (string.IsNullOrEmpty(uid))
                return false;
            else
                return QueryDBWdatabase(uid, out filePath);
        }

        /// <summary>
        /// Looks first for a document row carrying the ID directly, then for documents whose
        /// revisions carry it. The second query runs only when the first finds nothing or fails
        /// with an ODBC error.
        /// </summary>
        private bool QueryDBWdatabase(string uniqueID, out string filePath)
        {
            string queryString = "SELECT FILE_NAME, FILE_DIRECTORY FROM DOCUMENT WHERE KBMAXUID = ?";
            string queryString2 = "SELECT FILE_NAME, FILE_DIRECTORY FROM Document WHERE (UNIQUE_ID IN (SELECT DOCUMENT_UNIQUE_ID FROM  REVISIONS WHERE (KBMAXUID = ?)))";
            if (!_QueryDBWdatabase(queryString, uniqueID, out filePath))
                return _QueryDBWdatabase(queryString2, uniqueID, out filePath);
            else
                return true;
        }

        /// <summary>
        /// Runs one query on the ODBC data source and combines the directory column with the
        /// file-name column of the first row only. ODBC binds '?' placeholders by position, so the
        /// parameter name plays no part in matching. An OdbcException is reported and gives false;
        /// other exceptions reach the caller, and the connection is closed in every case.
        /// </summary>
        private bool _QueryDBWdatabase(string queryString, string uniqueID, out string filePath)
        { 
            filePath = "";
            string strConnection = "Dsn=DBWorks";
            bool bOk = false;
            OdbcConnection dbConnection = null;

            try
            {
                dbConnection = new OdbcConnection(strConnection);
                OdbcCommand dbCommand = new OdbcCommand(queryString, dbConnection);
                dbCommand.Parameters.AddWithValue("@uid", uniqueID);
                dbConnection.Open();
                OdbcDataReader dbReader = dbCommand.ExecuteReader();

                if (dbReader.HasRows)
                {
                    dbReader.Read();
                    filePath = Path.Combine((string)dbReader[1], (string)dbReader[0]);
                    bOk = true;
                }
                dbReader.Close();
            }
            catch (OdbcException e)
            {
                KBMessage.ShowError("QueryDBWdatabase exception:" + Environment.NewLine + e.Message, e);
            }
            finally
            {
                if (dbConnection != null)
                {
                    dbConnection.Close();
                    dbConnection.Dispose();
                }
            }

            return bOk;
        }
    }
}
