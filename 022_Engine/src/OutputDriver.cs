/*
 * Checks the paths for one output build and records what happens during the build. The constructor
 * reads the output's parent and root configurators and calls Init, which takes the source folder
 * from the output's template path. CheckParameters relies on that source folder. It rejects an
 * empty source, and it rejects a destination equal to the source. If the template file is missing,
 * it lets the user pick a file with the same name and stores that choice back on the output. Every
 * message goes through Log, which feeds both the text returned by GetLog and the items returned by
 * GetLogArray; any error also sets IsBuildErrors.
 */
using System;
using System.Collections.Generic;
using System.Windows;
using System.IO;
using System.Diagnostics;
using System.Text;


namespace Engine
{
  public class OutputDriver
  {

 
      /// <summary>
      /// The output being built; its FilePath is the template model, and CheckParameters may
      /// replace it.
      /// </summary>
      protected IOutput m_mainProject =null;
      
      protected ConfiguratorProject m_configPrj = null;
      protected ConfiguratorProject m_rootPrj = null;
      /// <summary>
      /// Set to true by Log on any Error message and not reset anywhere in this class, so it stays
      /// true for the rest of this driver's use.
      /// </summary>
      protected bool m_isBuildError = false;
      /// <summary>
      /// m_logArray and m_log hold the same messages: the first as structured items, the second as
      /// formatted text.
      /// </summary>
      protected List<LogItmSTRUCT> m_logArray = new System.Collections.Generic.List<LogItmSTRUCT>();
      protected StringBuilder m_log = new StringBuilder();
      protected bool m_isTwoLevelStructure=true;
      
      
      #region Constructor and Init Functions
      public OutputDriver(IOutput genericOut, String destinationPath)
      {
          m_mainProject = genericOut;
          m_destinationPath = destinationPath;
          // Debug builds only; in a release build a null parent fails at the next line with a
          // NullReferenceException.
          Debug.Assert(genericOut.ParentConfigurator != null);
          m_configPrj = genericOut.ParentConfigurator;
          m_rootPrj = genericOut.ParentConfigurator.RootConfigurator;
          // Read once here, so later changes on the root configurator are not picked up by this
          // driver.
          m_isTwoLevelStructure = m_rootPrj.TwoLevelFolderStructure;  
          Init();
      }

      

      protected string m_currentProjectCode = "";
      protected bool m_bInit = false;
  
      
      
      
      protected string m_configuratorFilePath="";
      protected string m_destinationPath="";
      protected string m_sourcePath="";
      
      
      /// <summary>
      /// Any failure is shown in a message box and swallowed, which leaves m_bInit false; fields
      /// assigned before the failing step keep their new values.
      /// </summary>
      private void Init()
      {
          try{
              Debug.Assert(m_rootPrj != null);
              m_configuratorFilePath =m_mainProject.ParentConfigurator.ConfiguratorPath;
              // The source folder is the template's directory, e.g. C:\Models\Frame.ipt gives
              // C:\Models.
              m_sourcePath = Path.GetDirectoryName (m_mainProject.FilePath);
              m_bInit = true;
          }catch (System.Exception excep) {
               MessageBox.Show(excep.ToString(), Engine.Properties.Resources.AppName, MessageBoxButton.OK, MessageBoxImage.Error);
          }//catch
      }//Init
      
      #endregion
      /// <summary>
      /// Appends a text line such as "Error:  text" and a matching item that names the output's
      /// configurator and, when there is one, that configurator's parent (otherwise an empty
      /// string).
      /// </summary>
      protected void Log(IOutput currentConfPrj, String logLine, LogMessageType msgType)
      {
          m_log.Append(msgType.ToString()).Append(":  ");
          m_log.Append(logLine).Append(Environment.NewLine);
          if (msgType == LogMessageType.Error)
             { m_isBuildError = true; }
          LogItmSTRUCT logMsg = new LogItmSTRUCT();
          logMsg.Description = logLine;
          logMsg.MessageType = msgType;
          logMsg.ProjectName = currentConfPrj.ParentConfigurator.Name;
          if (currentConfPrj.ParentConfigurator.ParentConfigurator != null) 
          { 
              logMsg.ParentProjectName = currentConfPrj.ParentConfigurator.ParentConfigurator.Name; 
          }
          else
          {
              logMsg.ParentProjectName = "";
          }
          m_logArray.Add(logMsg);
      }

      public string GetLog()
      {
          return m_log.ToString();
      }
      
      
      
      /// <summary>
      /// ToArray copies the list, so messages logged later do not appear in an array already
      /// returned.
      /// </summary>
      public System.Array GetLogArray()
      {
          return m_logArray.ToArray();
      }
      public bool IsBuildErrors
      {
        get { return m_isBuildError; }
      } //m_isBuildErrors
      
      /// <summary>
      /// Returns true only when both path checks pass and the template exists or has been
      /// relocated; every failure is logged as an Error, so IsBuildErrors becomes true.
      /// </summary>
      protected bool CheckParameters(IOutput currentProject)
      {
          
          if (m_sourcePath.Length == 0)
          {
              Log(currentProject, Engine.Properties.Resources.SourcePathNotValid, LogMessageType.Error);
              return false;
          }//if sourcefile not valid

          // Compares the folder strings without regard to case: C:\Out matches c:\out, but C:\Out\
          // does not match C:\Out.
          if (m_sourcePath.ToLower() == m_destinationPath.ToLower())
          {
              Log(currentProject, Engine.Properties.Resources.DestFileSameSource, LogMessageType.Error);
              return false;
          }//if destroutfile same as sourcefile not valid
          bool validResult=false;
          try
          {
              if (!File.Exists(m_mainProject.FilePath))
              {
                  CustomMessageBox msgBox = new CustomMessageBox(Properties.Resources.TemplateFileNotFound, Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Warning, new string[] { Engine.Properties.Resources.OK });
                  msgBox.ShowDialog();

                  Microsoft.Win32.OpenFileDialog dlg = new Microsoft.Win32.OpenFileDialog();
                  dlg.DefaultExt =Path.GetExtension(m_mainProject.FilePath);
                  dlg.FileName = Path.GetFileName(m_mainProject.FilePath);
                  // Limits the dialog to the template's own extension, e.g. .sldprt gives
                  // "Solidworks Files|*.sldprt".
                  string Exts = String.Format("Solidworks Files|*{0}",Path.GetExtension(m_mainProject.FilePath));
                  dlg.Filter = Exts;
                  dlg.CheckFileExists = true;
                  dlg.FileName = m_mainProject.FilePath;
                  bool? result = null;
                  if (m_callerForm != null)
                  {
                        result = dlg.ShowDialog(m_callerForm);
                  }
                  else
                  {
                        result = dlg.ShowDialog();
                  }//if
                  // Cancelling returns false and is turned into an exception, so the catch below
                  // logs it.
                  if (!result.Value)
                  {
                        throw new FileNotFoundException(Properties.Resources.TemplateFileNotFound);
                  }

                  // Only the folder may change; a file with another name, compared without case,
                  // is rejected.
                  if (Path.GetFileName(dlg.FileName).ToLower() != Path.GetFileName(m_mainProject.FilePath).ToLower())
                  {
                      throw new Exception(Engine.Properties.Resources.TemplateModelNameChanged);
                      
                  }
                  // The new folder must pass the same destination check as the old one.
                  if (Path.GetDirectoryName(dlg.FileName).ToLower() == m_destinationPath.ToLower())
                  {
                      throw new Exception(Engine.Properties.Resources.DestFileSameSource);
                  }
                  m_mainProject.FilePath = dlg.FileName;
                  m_sourcePath = Path.GetDirectoryName(dlg.FileName);
                  validResult = true;
              }
              else
              {   validResult = true;
              }//if

          }
          catch (Exception excep)
          {
              // Failures are logged against the main output with their message and stack trace,
              // and validResult stays false.
              Log(m_mainProject, (excep.Message + excep.StackTrace), LogMessageType.Error);
          }//end try..catch

          return validResult;
      }//check parameters

      private Window m_callerForm = null;
     

 
  }//class

  

}
