/*
 * Holds a word-processor document output and the script hooks around it. Three rule events (load
 * configuration, pre-load template and modify content control) each follow the same pattern. Each
 * has a delegate type and a Raise method that invokes any handlers and turns their exceptions into
 * an error dialog. Each also has a dependency property holding the handler's script code, plus an
 * encoded twin of that code, which is the form marked for file inclusion. The context menu adds an
 * item that saves the project and launches the word processor on this output, while the script
 * functions create line, image and table fields with this output as their parent.
 */
using System;
using System.ComponentModel;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Data;
using System.Diagnostics;
using System.Linq;
using Engine;
using System.Windows;
using Microsoft.VisualBasic;

namespace Engine
{
    /// <summary>
    /// Extends GenericOutput with OutputType.OutputWord passed up from the constructor; the class
    /// declares no fields of its own, keeping its state in dependency properties and in the field
    /// objects that scripts create.
    /// </summary>
    public class OutputWord : GenericOutput 

    {

        #region Public functions not called by scripts

        #region RuleEvents

        #region OnLoadConfiguration
        /// <summary>
        /// This event is raised at the beginning of the custom input dialog before the XML is read.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg),
            RuleEvent("ByRef configurationFilePath As String, ByRef ret As Boolean", "RuleEventOutputWordOnLoadConfiguration", true)]
        public event OnLoadConfigurationEventHandler OnLoadConfiguration;
        /// <summary>
        /// Both parameters are by reference: a handler may replace the configuration path and set
        /// ret, and the caller of RaiseOnLoadConfigurationEvent reads both back after the call
        /// returns.
        /// </summary>
        public delegate void OnLoadConfigurationEventHandler(ref string configurationFilePath, ref bool ret);

        public void RaiseOnLoadConfigurationEvent(ref string configurationFilePath,  ref bool ret)
        {
            // Handler exceptions are caught here, so a failing script shows a dialog instead of
            // propagating to the caller; ref values keep whatever the handler assigned before it
            // threw.
            try
            {
                // With no handler attached the event is null and both ref arguments return
                // unchanged; with several handlers each one sees the values left by the previous
                // one, and a throw stops the remaining handlers from running.
                if (OnLoadConfiguration != null)
                    OnLoadConfiguration(ref configurationFilePath, ref ret);
            }
            catch (Exception eError)
            {
                // The text comes from the RuleError resource format filled with this output's
                // name, the event name and the exception message, and the exception itself also
                // goes to ShowError.
                string Message = string.Format(Engine.Properties.Resources.RuleError, this.Name, "OnLoadConfiguration", eError.Message);
                KBMessage.ShowError(Message, new string[] { Engine.Properties.Resources.OK }, eError);
            }
        }

        /// <summary>
        /// Represents the property code to insert into the event handler. The event and its handler
        /// are specified through custom attributes on the property.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None),
            DefaultValue("")]
        public string OnLoadConfigurationCode
        {
            get { return (string)GetValue(OnLoadConfigurationCodeProperty); }
            set { SetValue(OnLoadConfigurationCodeProperty, value); }
        }
        /// <summary>
        /// Represents a dependency property to persist the OnLoadConfiguration property code.
        /// </summary>
        public static readonly DependencyProperty OnLoadConfigurationCodeProperty = DependencyProperty.Register("OnLoadConfigurationCode",
            typeof(string), typeof(OutputWord), new PropertyMetadata("", new PropertyChangedCallback(OnLoadConfigurationCodePropertyChanged)));

        /// <summary>
        /// Invoked when the property changes and raises notification to clients.
        /// </summary>
        static void OnLoadConfigurationCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // Notify the system that root property changed so that the desginer will be updated, the proeprty is saved and the kbcfg can be saved
            OutputWord rule = obj as OutputWord;
            // Both names are raised because the encoded property is computed from this one on
            // every read, so anything bound to either one must refresh.
            rule.NotifyPropertyChanged("OnLoadConfigurationCode");
            rule.NotifyPropertyChanged("EncodedOnLoadConfigurationCode");
        }
        /// <summary>
        /// Of the raw and encoded code properties, only this one carries a non-None IncludeInFile
        /// setting, so the handler code moves to and from files in encoded form.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both),
           DefaultValue("")]
        public virtual string EncodedOnLoadConfigurationCode
        {
            get
            {
                // The value is encoded anew on every read; no encoded copy is cached.
                return UtilityFunctions.EncodeString(OnLoadConfigurationCode);
            }
            set
            {
                // Assigning the decoded text fires the change callback, which already notifies
                // both names; the next line raises the encoded name once more.
                OnLoadConfigurationCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnLoadConfigurationCode");
            }
        }

        #endregion
        #region OnPreLoadTemplate

        [RuleEvent("ByRef templatePath As String", "RuleEventOutputWordOnPreLoadTemplate", false),
        IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event OnPreLoadTemplateEventHandler OnPreLoadTemplate;
        public delegate void OnPreLoadTemplateEventHandler(ref string templatePath);

        /// <summary>
        /// Same guard and error handling as RaiseOnLoadConfigurationEvent; for example, a handler
        /// that sets templatePath to a different file hands that new path back to the caller.
        /// </summary>
        public void RaiseOnPreLoadTemplateEvent(ref string templatePath)
        {
            try
            {
                if (OnPreLoadTemplate != null)
                    OnPreLoadTemplate(ref templatePath);
            }
            catch (Exception eError)
            {
                string Message = string.Format(Engine.Properties.Resources.RuleError, this.Name, "OnPreLoadTemplate", eError.Message);
                KBMessage.ShowError(Message, new string[] { Engine.Properties.Resources.OK }, eError);
            }
        }

        /// <summary>
        /// Represents the property code to insert into the event handler. The event and its handler
        /// are specified through custom attributes on the property.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None),
            DefaultValue("")]
        public string OnPreLoadTemplateCode
        {
            get { return (string)GetValue(OnPreLoadTemplateCodeProperty); }
            set { SetValue(OnPreLoadTemplateCodeProperty, value); }
        }
        /// <summary>
        /// Represents a dependency property to persist the OnPreLoadTemplate property code.
        /// </summary>
        public static readonly DependencyProperty OnPreLoadTemplateCodeProperty = DependencyProperty.Register("OnPreLoadTemplateCode",
            typeof(string), typeof(OutputWord), new PropertyMetadata("", new PropertyChangedCallback(OnPreLoadTemplateCodePropertyChanged)));

        /// <summary>
        /// Invoked when the property changes and raises notification to clients.
        /// </summary>
        static void OnPreLoadTemplateCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // Notify the system that root property changed so that the desginer will be updated, the proeprty is saved and the kbcfg can be saved
            OutputWord rule = obj as OutputWord;
            rule.NotifyPropertyChanged("OnPreLoadTemplateCode");
            rule.NotifyPropertyChanged("EncodedOnPreLoadTemplateCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both),
        DefaultValue("")]
        public virtual string EncodedOnPreLoadTemplateCode
        {
            get
            {
                return UtilityFunctions.EncodeString(OnPreLoadTemplateCode);
            }
            set
            {
                OnPreLoadTemplateCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnPreLoadTemplateCode");
            }
        }
        #endregion
        #region OnModifyContentControl
        /// <summary>
        /// Raised for each content control when the form is imported to enable the user to change the field's value.
        /// </summary>
        /// <param name="fieldName">The Word's form field name.</param>
        /// <param name="fieldValue">The value that will be written.</param>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg),
            RuleEvent("ByVal fieldName As String, ByRef fieldValue As String", "RuleEventOutputWordOnModifyContentControl", false)]
        public event OnModifyContentControlEventHandler OnModifyContentControl;
        /// <summary>
        /// fieldName is passed by value and fieldValue by reference, so a handler can rewrite the
        /// value for a field but cannot change which field it belongs to.
        /// </summary>
        public delegate void OnModifyContentControlEventHandler(string fieldName, ref string fieldValue);

        public void RaiseOnModifyContentControlEvent(string fieldName, ref string fieldValue)
        {
            try
            {
                // If no handler is attached, fieldValue comes back exactly as it was passed in.
                if (OnModifyContentControl != null)
                    OnModifyContentControl(fieldName, ref fieldValue);
            }
            catch (Exception eError)
            {
                string Message = string.Format(Engine.Properties.Resources.RuleError, this.Name, "OnModifyContentControl", eError.Message);
                KBMessage.ShowError(Message, new string[] { Engine.Properties.Resources.OK }, eError);
            }
        }

        /// <summary>
        /// Represents the property code to insert into the event handler. The event and its handler
        /// are specified through custom attributes on the property.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None),
            DefaultValue("")]
        public string OnModifyContentControlCode
        {
            get { return (string)GetValue(OnModifyContentControlCodeProperty); }
            set { SetValue(OnModifyContentControlCodeProperty, value); }
        }
        /// <summary>
        /// Represents a dependency property to persist the OnModifyContentControl property code.
        /// </summary>
        public static readonly DependencyProperty OnModifyContentControlCodeProperty = DependencyProperty.Register("OnModifyContentControlCode",
            typeof(string), typeof(OutputWord), new PropertyMetadata("", new PropertyChangedCallback(OnModifyContentControlCodePropertyChanged)));

        /// <summary>
        /// Invoked when the property changes and raises notification to clients.
        /// </summary>
        static void OnModifyContentControlCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            // Notify the system that root property changed so that the desginer will be updated, the proeprty is saved and the kbcfg can be saved
            OutputWord rule = obj as OutputWord;
            rule.NotifyPropertyChanged("OnModifyContentControlCode");
            rule.NotifyPropertyChanged("EncodedOnModifyContentControlCode");
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both),
        DefaultValue("")]
        public virtual string EncodedOnModifyContentControlCode
        {
            get
            {
                return UtilityFunctions.EncodeString(OnModifyContentControlCode);
            }
            set
            {
                OnModifyContentControlCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedOnModifyContentControlCode");
            }
        }
        #endregion
        #endregion

        #region Constructor
        /// <summary>
        /// Constructor that takes the parent configurator project and name of the OutputWord.
        /// </summary>
        ///<param name="parentConfiguratorProject">Parent Configurator Project</param>
        /// <param name="name">Name of the OutputWord output to be generated</param>
        public OutputWord(ConfiguratorProject parentConfiguratorProject, string name)
            : base(parentConfiguratorProject, name, OutputType.OutputWord)
        {
        }
        #endregion

        #region Properties

        #region TreeViewIconSource

        /// <summary>
        /// Represents the TreeViewIconSource property that was overridden from the ParameterComponent class. This icon image determines the icon for this rule object in the tree.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override System.Windows.Media.ImageSource TreeViewIconSource
        {
            // The icon is looked up again on every read, with no configurator and a size of 16.
            get { return UtilityFunctions.GetImageFromConfigurator(null, "WORD.gif", 16); }
        }
        #endregion

        #endregion

        #region Methods
        /// <summary>
        /// Overridden function that gets the context menu for Outputs.
        /// </summary>
        /// <returns>The ContextMenu information as a ContextMenuClass instance.</returns>
        public override ContextMenuClass GetContextMenuInfo()
        {
            // Starts from the base output menu and appends one item, so every base entry stays in
            // place.
            ContextMenuClass ParentMenu = base.GetContextMenuInfo();

            System.Windows.Controls.MenuItem ModifyMenuItem = new System.Windows.Controls.MenuItem();
            ModifyMenuItem.Header = Engine.Properties.Resources.SelectOutputFields;
            ModifyMenuItem.Click += new System.Windows.RoutedEventHandler(SelectOutputFieldsMenuItemClicked);
            ParentMenu.ExtraContextItems.Add(ModifyMenuItem);
            return ParentMenu;
        }
        /// <summary>
        /// Goes through the virtual GetContextMenuInfo, so a subclass override of that method also
        /// shapes this menu.
        /// </summary>
        public override ContextMenuClass GetContextMenuInfo2()
        {
            return this.GetContextMenuInfo();
        }        
        private void SelectOutputFieldsMenuItemClicked(object sender, RoutedEventArgs e)
        {
            // The assert only fires in debug builds; the return below keeps release builds from
            // launching without a project.
            Debug.Assert(ParentConfigurator != null);
            if (ParentConfigurator == null) return;

            // The save request is raised and returns before the launch below begins.
            ParentConfigurator.RaiseSaveRequestEvent();
            OpenWordAddIn();
        }
        private void OpenWordAddIn()
        {
           // Reads the App Paths registration for winword.exe under the local machine hive;
           // OpenSubKey returns null when that key is absent.
           Microsoft.Win32.RegistryKey key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(@"Software\Microsoft\Windows\CurrentVersion\App Paths\winword.exe");
            // A missing registration shows a critical message box and returns without starting
            // anything.
            if (key == null)
            {
                CustomMessageBox messageBox = new CustomMessageBox(Engine.Properties.Resources.CouldNotFindWordExe,
                    Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Critical, new string[] { Engine.Properties.Resources.OK });
                messageBox.ShowDialog();
                return;
            }

            // The key's default value holds the executable path.
            string progPath = (string)key.GetValue("");
            // Every space in ConfiguratorPath becomes an asterisk (start 1, count -1 meaning all,
            // text comparison), so the path adds no spaces to the command line; for example, C:\My
            // Projects\Demo becomes C:\My*Projects\Demo. The path and the output name follow a
            // fixed switch and are separated by pipe characters.
            string commandLine = "/eltalia|" + Strings.Replace(this.ParentConfigurator.ConfiguratorPath, " ", "*", 1, -1, CompareMethod.Text) + "|" + this.Name;
            // Process.Start does not wait for the word processor, so the next call runs right
            // after the launch.
            Process.Start(progPath, commandLine);
            UtilityFunctions.ShowAlreadyRunningWindow("winword");
        }
        #endregion
        #endregion

        #region Script functions

        /// <summary>
        /// Adds a line of text to the document.
        /// </summary>
        public void AddLine(string text)
        {
            // The field gets this output as its parent and then only its Value; this method keeps
            // no reference to it after returning.
            WordLineField line = new WordLineField(this, "");
            line.Value = text;
        }

        /// <summary>
        /// Inserts a line of text at the given position. Negative positions are ignored.
        /// </summary>
        public void InsertLine(string text, int pos)
        {
            // A negative position returns before any field is created, so InsertLine("x", -1) adds
            // nothing, while position 0 creates a line with LinePosition 0.
            if (pos < 0) return;

            WordLineField line = new WordLineField(this, "");
            line.Value = text;
            line.LinePosition = pos;
        }

        public void InsertLine(string text, int pos, string font)
        {
            if (pos < 0) return;

            WordLineField line = new WordLineField(this, "");
            line.Value = text;
            line.LinePosition = pos;
            line.Font = font;
        }

        /// <summary>
        /// Each longer overload repeats the same check and sets one more formatting value: first
        /// font, then size, then color.
        /// </summary>
        public void InsertLine(string text, int pos, string font, int sz)
        {
            if (pos < 0) return;

            WordLineField line = new WordLineField(this, "");
            line.Value = text;
            line.LinePosition = pos;
            line.Font = font;
            line.FontSize = sz;
        }

        public void InsertLine(string text, int pos, string font, int sz, string color)
        {
            if (pos < 0) return;

            WordLineField line = new WordLineField(this, "");
            line.Value = text;
            line.LinePosition = pos;
            line.Font = font;
            line.FontSize = sz;
            line.Color = color;
        }

        public void AddLine(string text, string font)
        {
            WordLineField line = new WordLineField(this, "");
            line.Value = text;
            line.Font = font;
        }

        public void AddLine(string text, string font, int sz)
        {
            WordLineField line = new WordLineField(this, "");
            line.Value = text;
            line.Font = font;
            line.FontSize = sz;
        }

        /// <summary>
        /// Same as the font-only overload plus a color; FontSize is not touched here, so it keeps
        /// the field's own default.
        /// </summary>
        public void AddLine(string text, string font, string color)
        {
            WordLineField line = new WordLineField(this, "");
            line.Value = text;
            line.Color = color;
            line.Font = font;
        }

        public void AddLine(string text, string font, int sz, string color)
        {
            WordLineField line = new WordLineField(this, "");
            line.Value = text;
            line.Color = color;
            line.FontSize = sz;
            line.Font = font;
        }

        /// <summary>
        /// Adds an image to the document.
        /// </summary>
        public void AddImage(string imagePath)
        {
            // Neither position nor size is set, whereas InsertImage always sets both.
            WordImageField image = new WordImageField(this, "");
            image.FilePath = imagePath;
        }

        /// <summary>
        /// Inserts an image at the given position with the default size of 200 x 200.
        /// </summary>
        public void InsertImage(string imagePath, int pos)
        {
            InsertImage(imagePath, pos, 200, 200);
        }

        /// <summary>
        /// Unlike InsertLine, pos is not range-checked and is stored as given.
        /// </summary>
        public void InsertImage(string imagePath, int pos, int sizeX, int sizeY)
        {
            WordImageField image = new WordImageField(this, "");
            image.FilePath = imagePath;
            image.LinePosition = pos;
            image.SizeX = sizeX;
            image.SizeY = sizeY;
        }

        /// <summary>
        /// Adds a table to the document.
        /// </summary>
        public void AddTable(DataTable dt)
        {
            // Table content comes either from a DataTable through Table or from a file through
            // FilePath, and each overload sets only one of the two.
            WordTableField table = new WordTableField(this, "");
            table.Table = dt;
        }

        public void AddTable(string filePath)
        {
            WordTableField table = new WordTableField(this, "");
            table.FilePath = filePath;
        }

        public void AddTable(DataTable dt, int cellWidth)
        {
            WordTableField table = new WordTableField(this, "");
            table.Table = dt;
            table.CellWidth = cellWidth;
        }

        public void AddTable(DataTable dt, int cellWidth, int borderSize)
        {
            WordTableField table = new WordTableField(this, "");
            table.Table = dt;
            table.CellWidth = cellWidth;
            table.BorderSize = borderSize;
        }

        /// <summary>
        /// This is the only overload that sets X, Y, Style, both colors and IsAlternating, and
        /// every argument is applied without checks.
        /// </summary>
        public void AddTable(DataTable dt, int cellWidth, int borderSize, int X, int Y, string style, string color1, string color2, bool isAlternating)
        {
            WordTableField table = new WordTableField(this, "");
            table.Table = dt;
            table.CellWidth = cellWidth;
            table.BorderSize = borderSize;
            table.X = X;
            table.Y = Y;
            table.IsAlternating = isAlternating;
            table.Color1 = color1;
            table.Color2 = color2;
            table.Style = style;
        }

        /// <summary>
        /// Inserts a table at the given position.
        /// </summary>
        public void InsertTable(DataTable dt, int pos, int cellWidth)
        {
            // The position overloads mirror the AddTable ones with LinePosition added; pos is
            // stored without a range check.
            WordTableField table = new WordTableField(this, "");
            table.Table = dt;
            table.CellWidth = cellWidth;
            table.LinePosition = pos;
        }

        public void InsertTable(string filePath, int pos)
        {
            WordTableField table = new WordTableField(this, "");
            table.FilePath = filePath;
            table.LinePosition = pos;
        }

        public void InsertTable(DataTable dt, int pos)
        {
            WordTableField table = new WordTableField(this, "");
            table.Table = dt;
            table.LinePosition = pos;
        }

        #endregion
    }
}
