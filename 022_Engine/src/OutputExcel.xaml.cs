/*
 * Represents an Excel output of a configurator project, with two rule events and helpers that
 * create cell, image, sheet and table fields whose parent is this output. Each event has a Raise
 * method that runs the attached handler and turns any exception into an error dialog naming the
 * output and the event. The rule code behind each event is kept in a string dependency property
 * and is persisted only in encoded form. Reading the encoded property encodes the current code;
 * writing it decodes into the code property, whose change callback announces both property names.
 */
using System;
using System.ComponentModel;
using System.Xml.Schema;
using System.Windows;
using System.Windows.Media;
using System.Windows.Controls;
using System.Data;
using System.Windows.Media.Animation;


namespace Engine
{
    public class OutputExcel: GenericOutput
    {
        public OutputExcel(ConfiguratorProject parentConfigurator, string name)
            : base(parentConfigurator, name, Engine.OutputType.OutputExcel)
        {
        }

        #region OnLoadConfiguration
        /// <summary>
        /// Both parameters are passed by reference so rule code can replace the configuration file
        /// path and set ret for the caller.
        /// </summary>
        public delegate void OnLoadConfigurationEventHandler(ref String configurationFilePath, ref bool ret);

        [RuleEvent("ByRef configurationFilePath As String, ByRef ret As Boolean", "RuleEventOutputWordOnLoadConfiguration", true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnLoadConfigurationEventHandler OnLoadConfiguration;

        public void RaiseOnLoadConfigurationEvent(ref String configurationFilePath, ref bool ret)
        {
            // Exceptions from the handler are shown to the user and not rethrown. The caller
            // continues with whatever values the ref arguments held when the handler failed.
            try
            {
                if (null != OnLoadConfiguration)
                {
                    OnLoadConfiguration(ref configurationFilePath, ref ret);
                }
            }

            catch (Exception ex)
            {
                string errMessage = String.Format(Engine.Properties.Resources.RuleError, this.Name, "OnLoadConfiguration", ex.Message);
                KBMessage.ShowError(errMessage, new string[] { Engine.Properties.Resources.OK }, ex);
            }
        }

        /// <summary>
        /// The default is an empty string, and the change callback fires only when the stored text
        /// actually changes.
        /// </summary>
        public static readonly DependencyProperty OnLoadConfigurationCodeProperty =
        DependencyProperty.Register("OnLoadConfigurationCode", typeof(string), typeof(Engine.OutputExcel), new PropertyMetadata("", OnLoadConfigurationCodePropertyChanged));

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public string OnLoadConfigurationCode
        {
            get { return (string)GetValue(OnLoadConfigurationCodeProperty); }
            set { SetValue(OnLoadConfigurationCodeProperty, value); }
        }
        private static void OnLoadConfigurationCodePropertyChanged(System.Windows.DependencyObject obj,
                                    System.Windows.DependencyPropertyChangedEventArgs e)
        {
            ((Engine.OutputExcel)obj).NotifyPropertyChanged("OnLoadConfigurationCode");
            ((Engine.OutputExcel)obj).NotifyPropertyChanged("EncodedOnLoadConfigurationCode");
        }

        /// <summary>
        /// Only this encoded form is written to files; OnLoadConfigurationCode itself is marked
        /// None.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public virtual string EncodedOnLoadConfigurationCode
        {
            get
            {
                return UtilityFunctions.EncodeString(this.OnLoadConfigurationCode);
            }
            set
            {
                // When the decoded text differs from the current code, the change callback already
                // raises this notification. The explicit call also covers decoded text that equals
                // the current code, where no callback runs.
                this.OnLoadConfigurationCode = UtilityFunctions.DecodeString(value);
                this.NotifyPropertyChanged("EncodedOnLoadConfigurationCode");
            }
        }
        #endregion

        #region OnPreLoadTemplate
        /// <summary>
        /// The template path is passed by reference, so a handler can replace the path the caller
        /// sees.
        /// </summary>
        public delegate void OnPreLoadTemplateEventHandler(ref String templatePath);

        [RuleEvent("ByRef templatePath As String", "RuleEventOutputWordOnPreLoadTemplate", false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnPreLoadTemplateEventHandler OnPreLoadTemplate;

        /// <summary>
        /// Errors are handled the same way as in RaiseOnLoadConfigurationEvent: a failing handler
        /// is reported and not rethrown.
        /// </summary>
        public void RaiseOnPreLoadTemplateEvent(ref String templatePath)
        {
            try
            {
                if (null != OnPreLoadTemplate)
                {
                    OnPreLoadTemplate(ref templatePath);
                }
            }

            catch (Exception ex)
            {
                string errMessage = String.Format(Engine.Properties.Resources.RuleError, this.Name, "OnPreLoadTemplate", ex.Message);
                KBMessage.ShowError(errMessage, new string[] { Engine.Properties.Resources.OK }, ex);
            }
        }

        public static readonly DependencyProperty OnPreLoadTemplateCodeProperty =
        DependencyProperty.Register("OnPreLoadTemplateCode", typeof(string), typeof(Engine.OutputExcel), new PropertyMetadata("", OnPreLoadTemplateCodePropertyChanged));

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue("")]
        public string OnPreLoadTemplateCode
        {
            get { return (string)GetValue(OnPreLoadTemplateCodeProperty); }
            set { SetValue(OnPreLoadTemplateCodeProperty, value); }
        }
        private static void OnPreLoadTemplateCodePropertyChanged(System.Windows.DependencyObject obj,
                                    System.Windows.DependencyPropertyChangedEventArgs e)
        {
            ((Engine.OutputExcel)obj).NotifyPropertyChanged("OnPreLoadTemplateCode");
            ((Engine.OutputExcel)obj).NotifyPropertyChanged("EncodedOnPreLoadTemplateCode");
        }

        /// <summary>
        /// This is the persisted counterpart of OnPreLoadTemplateCode and is encoded and decoded
        /// the same way as EncodedOnLoadConfigurationCode.
        /// </summary>
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public virtual string EncodedOnPreLoadTemplateCode
        {
            get
            {
                return UtilityFunctions.EncodeString(this.OnPreLoadTemplateCode);
            }
            set
            {
                this.OnPreLoadTemplateCode = UtilityFunctions.DecodeString(value);
                this.NotifyPropertyChanged("EncodedOnPreLoadTemplateCode");
            }
        }
        #endregion


        #region Icon
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        override public ImageSource TreeViewIconSource
        {
            get
            {
                // The image is loaded anew on every read rather than cached.
                return UtilityFunctions.GetImageFromConfigurator(null, "EXCEL.gif", 16);
            }
        }
        #endregion 

        /// <summary>
        /// Creates a cell field with this output as parent and an empty name, then sets its
        /// address, text and sheet. AddImage, AddSheet and AddTable follow the same pattern.
        /// </summary>
        public void AddCell(string coord, string text, string sheetName)
        {
            ExcelCellField cell = new ExcelCellField(this, "");
            cell.Address = coord;
            cell.Value = text;
            cell.SheetName = sheetName;
            
        }
        public void AddImage(string coord, string imgFilePath, string sheetName)
        {
            ExcelImageField img = new ExcelImageField(this, "");
            img.Address = coord;
            img.FilePath = imgFilePath;
            img.SheetName = sheetName;
        }
        public void AddSheet(string newName)
        {
            ExcelSheetField sheet = new ExcelSheetField(this, "");
            sheet.Value = newName;
        }
        /// <summary>
        /// The DataTable object is handed to the field as is, not copied, and is placed at coord on
        /// sheetName.
        /// </summary>
        public void AddTable(string coord, DataTable dt, string sheetName)
        {
            ExcelTableField ti = new ExcelTableField(this, "");
            ti.Table = dt;
            ti.Coord = coord;
            ti.SheetName = sheetName;
        }
    }
}
