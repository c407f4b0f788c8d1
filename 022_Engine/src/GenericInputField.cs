using System;
using System.ComponentModel;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Linq.Expressions;
using System.Threading;
using System.Windows;
using System.Windows.Data;
using System.Windows.Media;
using System.Windows.Media.Animation;
using System.Windows.Controls;
using System.Windows.Markup;
using System.Xml.XPath;
using System.Diagnostics;
using System.Data.OleDb;

#if KBDEBUG
using IncludeInKBC;
using IncludeInKBD;
#endif
namespace Engine
{
    public abstract class GenericInputField<T> : GenericField<T> , IGenericInputField
    {

        #region Events

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [RuleEvent("ByVal OldValue As Object, ByVal NewValue As Object", "RuleEventValueChangedDesc", true)]
        public event ValueChangedEventHandler ValueChanged;

        public void RaiseValueChangedEvent(object oldValue, object newValue, bool fireConfiguratorChildValueChanged)
        {
            try
            {
                // only invoke this code if the configurator is initialized, otherwise when a new ConfiguratorProject is opened lots of code will be called that shouldn't be called
                if ((ParentConfigurator == null) || (!(ParentConfigurator.Initializing)))
                {
                    if (ValueChanged != null)
                    {
                        ValueChanged(oldValue, newValue);
                    }

                    if ((ParentConfigurator != null) & fireConfiguratorChildValueChanged)
                    {
                        IGenericField field = this;
                        ParentConfigurator.RaiseOnChildValueChangedEvent(field, oldValue, newValue);
                    }
                }
            }
            catch (Exception ex)
            {
                string str = String.Format(Engine.Properties.Resources.RuleError, this.Name, "ValueChanged", ex.Message);
                KBMessage.ShowError(str, new string[] { Engine.Properties.Resources.OK }, ex);
            }
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string ValueChangedCode
        {
            get { return (string)GetValue(ValueChangedCodeProperty); }
            set { SetValue(ValueChangedCodeProperty, value); }
        }
        public static readonly DependencyProperty ValueChangedCodeProperty =
            DependencyProperty.Register("ValueChangedCode", typeof(string), typeof(GenericInputField<T>),
                new PropertyMetadata(""
                    , new PropertyChangedCallback(ValueChangedCodePropertyChanged)));
        static private void ValueChangedCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            GenericInputField<T> thiscls = (GenericInputField<T>)obj;

            thiscls.NotifyPropertyChanged("ValueChangedCode");
            thiscls.NotifyPropertyChanged("EncodedValueChangedCode");
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [IncludeWhenNotUserDefined]
        public virtual string EncodedValueChangedCode
        {
            get { return UtilityFunctions.EncodeString(ValueChangedCode); }
            set { ValueChangedCode = UtilityFunctions.DecodeString(value); }
        }

        public event OnReplaceFieldEventHandler OnReplaceField;
        #endregion

        #region IGenericInputField Interface Members

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual string InvalidReason
        {
            get { return m_invalidReason; }
            set
            {
                m_invalidReason = value;
                NotifyPropertyChanged("InvalidReason");
            }
        }
        private string m_invalidReason = null;

        // this really shouldn't be used anymore, it was put in when LimitToList > No|Yes|Either turned into a boolean
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public bool LimitToList
        {
            get
            {
                return (bool)GetValue(LimitToListProperty);
            }
            set
            {
                SetValue(LimitToListProperty, value);
            }
        }
        public static readonly DependencyProperty LimitToListProperty =
            DependencyProperty.Register("LimitToList", typeof(bool), typeof(GenericInputField<T>),
            new PropertyMetadata(false
                , new PropertyChangedCallback(LimitToListPropertyChanged)));
        static private void LimitToListPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            GenericInputField<T> thisObject = (GenericInputField<T>)obj;

            thisObject.NotifyPropertyChanged(LimitToListProperty);

            if (Convert.ToBoolean(e.NewValue))
            {
                thisObject.CoerceValue(ValueProperty);
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [DefaultValue(1.79769313486232e+307)]
        public virtual double Max
        {
            get
            {
                return m_max;
            }
            set
            {
                m_max = value;
                NotifyPropertyChanged("Max");
                CoerceValue(ValueProperty);
            }
        }
        private double m_max = 1.79769313486232e+307;

        [DefaultValue(-1.79769313486232e+307)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual double Min
        {
            get { return m_min; }
            set
            {
                m_min = value;
                NotifyPropertyChanged("Min");
                CoerceValue(ValueProperty);
            }
        }
        private double m_min = -1.79769313486232e+307;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual ConfiguratorPage ParentPage
        {
            get
            {
                if (ParentGroup != null)
                {
                    return ParentGroup.ParentPage;
                }
                return null;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfiguratorProject ParentConfigurator
        {
            get
            {
                if (ParentGroup != null)
                {
                    return ParentGroup.ParentConfigurator;
                }
                return null;
            }
        }

        private ConfiguratorGroup m_parentGroup;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual ConfiguratorGroup ParentGroup
        {
            get
            {
                return m_parentGroup;
            }
            set
            {
                bool somethingChanged = !object.Equals(m_parentGroup, value);
                if (somethingChanged)
                {
                    #region must remove refferences to this field from other places

                    if (ParentGroup != null)
                    {
                        if (ParentGroup.Fields.Contains(this))
                        {
                            ParentGroup.Fields.Remove(this);
                        }

                        if (FieldControl != null && ParentGroup.GroupControl != null && ParentGroup.GroupControl.Children.Contains((UIElement)FieldControl))
                        {
                            ParentGroup.GroupControl.Children.Remove((UIElement)FieldControl);
                        }
                        if (FieldControl != null && ParentPage != null && ParentPage.PageControl != null && ParentPage.PageControl.Children.Contains((UIElement)FieldControl))
                        {
                            ParentPage.PageControl.Children.Remove((UIElement)FieldControl);
                        }
                        if (ParentPage != null)
                        {
                            ParentPage.Groups.ChildrenChanged -= new ChildrenChangedEventHandler(ParentPage_Groups_ChildrenChanged);
                        }
                    }

                    #endregion

                    m_parentGroup = value;

                    #region add refferences to this field to the new parentGroup

                    if (somethingChanged && (value != null))
                    {
                        this.Name = this.Name; // recalc its name to make sure it is unique in its new location
                        value.Fields.Add(this);

                        if (FieldControl != null && value.GroupControl != null && value.ParentPage != null && !value.ParentPage.IsCustomPage)
                        {
                            value.GroupControl.Children.Add((UIElement)FieldControl);
                        }
                        if (FieldControl != null && value.ParentPage != null && value.ParentPage.IsCustomPage)
                        {
                            value.ParentPage.PageControl.Children.Add((UIElement)FieldControl);
                        }

                        RefreshSizeAndLocationBindings();

                        if (ParentPage != null)
                        {
                            ParentPage.Groups.ChildrenChanged += new ChildrenChangedEventHandler(ParentPage_Groups_ChildrenChanged);
                        }
                    }

                    #endregion
                }

                NotifyPropertyChanged("ParentGroup");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        ConfiguratorGroup IGenericInputField.ParentGroup
        {
            get { return ParentGroup; }
            set { ParentGroup = value; }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(2)]
        public int Precision
        {
            get
            {
                return (int)GetValue(PrecisionProperty);
            }
            set
            {
                SetValue(PrecisionProperty, value);
            }
        }
        public static readonly DependencyProperty PrecisionProperty =
            DependencyProperty.Register("Precision", typeof(int), typeof(GenericInputField<T>),
                new PropertyMetadata(2
                    , new PropertyChangedCallback(PrecisionPropertyChanged),
                    new CoerceValueCallback(PrecisionPropertyCoerce)));
        static private void PrecisionPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            GenericInputField<T> thisClass = (GenericInputField<T>)obj;

            thisClass.NotifyPropertyChanged("Precision");
            thisClass.Value = thisClass.Value;
        }

        static private object PrecisionPropertyCoerce(DependencyObject sender, object value)
        {
            GenericInputField<T> thisClass = (GenericInputField<T>)sender;

            // the minimum precision is 0
            if ((int)value < 0)
            {
                value = 0;
            }
            return (int)value;
        }

        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual bool UseCustomCaption
        {
            get { return (bool)GetValue(UseCustomCaptionProperty); }
            set { SetValue(UseCustomCaptionProperty, value); }
        }
        public static readonly DependencyProperty UseCustomCaptionProperty =
            DependencyProperty.Register("UseCustomCaption", typeof(bool), typeof(GenericInputField<T>),
                new FrameworkPropertyMetadata(false
                    , new PropertyChangedCallback(UseCustomCaptionPropertyChanged)));
        static private void UseCustomCaptionPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            GenericInputField<T> thisClass = (GenericInputField<T>)obj;

            thisClass.NotifyPropertyChanged("UseCustomCaption");
            thisClass.NotifyPropertyChanged("Caption");
            thisClass.NotifyPropertyChanged("Name");
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual string Caption
        {
            get
            {
                if (UseCustomCaption == false)
                {
                    return this.Name;
                }
                else
                {
                    string lang = Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();

                    foreach (LanguageTag lt in LocalizedCaptions)
                    {
                        if (lt.Lang == lang)
                        {
                            if (lt.Value == "")
                            {
                                return this.Name;
                            }
                            else
                            {
                                return lt.Value;
                            }
                        }
                    }

                    return this.Name;
                }
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual string Description
        {
            get
            {
                string lang = Thread.CurrentThread.CurrentUICulture.ThreeLetterISOLanguageName.ToLower();

                foreach (LanguageTag lt in LocalizedDescriptions)
                {
                    if (lt.Lang == lang)
                    {
                        return lt.Value;
                    }
                }

                return "";
            }
        }

        [DefaultValue(20)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual int ValueListImageHeight
        {
            get { return m_valueListImageHeight; }
            set
            {
                m_valueListImageHeight = value;
                NotifyPropertyChanged("ValueListImageHeight");
            }
        }
        private int m_valueListImageHeight = 20;

        [DefaultValue("Item")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual string ValueListValuePath
        {
            get { return m_valueListValuePath; }
            set
            {
                m_valueListValuePath = value;
                NotifyPropertyChanged("ValueListValuePath");
            }
        }
        private string m_valueListValuePath = "Item";
        private IGenericFieldControl m_fieldControl;
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual IGenericFieldControl FieldControl
        {
            get
            {
                return m_fieldControl;
            }
            set
            {
                bool somethingChanged = !object.Equals(m_fieldControl, value);
                object iniVal = Value;
                if (somethingChanged)
                {

                    #region handle event handling / reference tracking

                    if (m_fieldControl != null)
                    {
                        if ((ParentGroup != null) && (ParentGroup.GroupControl != null) && ParentGroup.GroupControl.Children.Contains((UIElement)m_fieldControl))
                        {
                            ParentGroup.GroupControl.Children.Remove((UIElement)m_fieldControl);
                        }
                        else if ((ParentPage != null) && (ParentPage.PageControl != null) && ParentPage.PageControl.Children.Contains((UIElement)m_fieldControl))
                        {
                            ParentPage.PageControl.Children.Remove((UIElement)m_fieldControl);
                        }
                    }
                    if (value != null)
                    {
                        if ((ParentGroup != null) && (ParentGroup.GroupControl != null) && (ParentPage != null) && ParentPage.IsCustomPage == false)
                        {
                            ParentGroup.GroupControl.Children.Add((UIElement)value);
                        }
                        else if ( (ParentPage != null) && (ParentPage.PageControl != null) && ParentPage.IsCustomPage == true)
                        {
                            ParentPage.PageControl.Children.Add((UIElement)value);
                        }

                        // bind the new fieldControl to all of the necessary properties
                        SetFieldControlBindings(value);
                    }
                    #endregion
                }

                m_fieldControl = value;

                #region raise events

                if (m_fieldControl != null)
                {
                    m_fieldControl.ParentField = this;
                }

                if (m_fieldControl == null || m_fieldControl.LimitToList == YesNoEither.No)
                {
                    LimitToList = false;
                }
                else
                {
                    LimitToList = true;
                }

                NotifyPropertyChanged("FieldControl");
                NotifyPropertyChanged("IncludeRuleEventsFrom");

                #endregion
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [DefaultValue(0d)]
        public virtual double Left
        {
            get { return m_left; }
            set
            {
                m_left = value;
                NotifyPropertyChanged("Left");
            }
        }
        private double m_left = 0;

        [DefaultValue(0d)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual double Top
        {
            get { return m_top; }
            set
            {
                m_top = value;
                NotifyPropertyChanged("Top");
            }
        }
        private double m_top = 0;

        [DefaultValue(0d)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual double Height
        {
            get { return m_height; }
            set
            {
                m_height = value;
                NotifyPropertyChanged("Height");
            }
        }
        private double m_height = 0;

        [DefaultValue(0d)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual double Width
        {
            get { return m_width; }
            set
            {
                m_width = value;
                NotifyPropertyChanged("Width");
            }
        }
        private double m_width = 0;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public int ZIndex
        {
            get
            {
                if (ParentPage != null && ParentPage.PageControl != null && FieldControl != null && ParentPage.PageControl.Children.Contains((UIElement)FieldControl))
                {
                    int num = 0;

                    foreach (ConfiguratorGroup cg in ParentPage.Groups)
                    {
                        foreach (IGenericInputField igif in cg.Fields)
                        {
                            if (object.Equals(igif, this))
                            {
                                return num;
                            }
                            else
                            {
                                num++;
                            }
                        }
                    }
                }
                return 0;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(false)]
        public virtual bool HasFocus
        {
            get { return m_hasFocus; }
            set
            {
                m_hasFocus = value;
                SwitchColorsBasedOnHasFocus();

                if (ParentPage != null)
                {
                    if (value)
                    {
                        ParentPage.ActiveField = this;
                    }
                    else if (object.Equals(ParentPage.ActiveField, this))
                    {
                        ParentPage.ActiveField = null;
                    }
                }
            }
        }
        private bool m_hasFocus = false;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [DefaultValue("")]
        public virtual String IconFilename
        {
            get { return m_iconFilename; }
            set
            {
                m_iconFilename = value;
                NotifyPropertyChanged("IconFilename");
                NotifyPropertyChanged("IconSource");
            }
        }
        private String m_iconFilename = "";

        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual bool HasIcon
        {
            get { return m_hasIcon; }
            set
            {
                m_hasIcon = value;
                NotifyPropertyChanged("HasIcon");
            }
        }
        private bool m_hasIcon = false;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual System.Windows.Media.ImageSource IconSource
        {
            get
            {
                if (ParentConfigurator == null)
                {
                    return null;
                }
                else
                {
                    System.Windows.Media.ImageSource isc = UtilityFunctions.GetImageFromConfigurator(ParentConfigurator, IconFilename, (int)ConfigureSettingsClass._me.ControlHeight - 7);
                    if (isc == null)
                    {
                        HasIcon = false;
                        return null;
                    }
                    else
                    {
                        HasIcon = true;
                        return isc;
                    }
                }
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        [DefaultValue("")]
        public virtual string ViewerFilename
        {
            get
            {
                return m_viewerFilename;
            }
            set
            {
                m_viewerFilename = value;
                NotifyPropertyChanged("ViewerFilename");
            }
        }
        private string m_viewerFilename = "";

        #region EasySQL Members

        public bool IsDBReady
        {
            get
            {
                if (FieldControl != null && FieldControl is XDBComboBox == false)
                {
                    return false;
                }
                if (string.IsNullOrEmpty(DataSourceName))
                {
                    return false;
                }
                // can't do much without the connection string
                if (string.IsNullOrEmpty(DBConnectionString))
                {
                    return false;
                }
                
                // if it isn't easy sql, you can't do anything without a sql query
                if (EasySQL == false)
                {
                    if (string.IsNullOrEmpty(SQLQuery))
                    {
                        return false;
                    }
                }

                return true;
            }
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual string DBConnectionString
        {
            get
            {
                if (ParentConfigurator != null)
                {
                    DataSourceInfo dsi = ParentConfigurator.GetDataSourceByName(DataSourceName);
                    if (dsi != null)
                    {
                        return dsi.ConnectionString;
                    }
                }
                return null;
            }
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public virtual string SQLQuery
        {
            get
            {
                return m_sqlQuery;
            }
            set
            {
                bool somethingChanged = !object.Equals(m_sqlQuery, value);
                m_sqlQuery = value;
                NotifyPropertyChanged("SQLQuery");
                if (somethingChanged)
                {
                    UpdateDBDataTable();
                }
            }
        }
        private string m_sqlQuery = "";

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(true)]
        public virtual bool EasySQL
        {
            get { return m_easySQL; }
            set
            {
                m_easySQL = value;
                NotifyPropertyChanged("EasySQL");
            }
        }
        private bool m_easySQL = true;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public virtual String EasySQLTableName
        {
            get { return m_easySQLTableName; }
            set
            {
                m_easySQLTableName = value;
                NotifyPropertyChanged("EasySQLTableName");
            }
        }
        private String m_easySQLTableName = "";

        [DefaultValue(true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool EasySQLShowAllColumns
        {
            get { return m_easySQLShowAllColumns; }
            set
            {
                m_easySQLShowAllColumns = value;
                NotifyPropertyChanged("EasySQLShowAllColumns");
            }
        }
        private bool m_easySQLShowAllColumns = true;

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string DataSourceName
        {
            get { return m_dataSourceName; }
            set
            {
                m_dataSourceName = value;
                NotifyPropertyChanged("DataSourceName");
            }
        }
        private string m_dataSourceName = "";

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string DataSourceValuePath
        {
            get { return m_dataSourceValuePath; }
            set
            {
                m_dataSourceValuePath = value;
                NotifyPropertyChanged("DataSourceValuePath");
            }
        }
        private string m_dataSourceValuePath = "";

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual DataTable DBDataTable
        {
            get { return m_dbDataTable; }
        }
        private DataTable m_dbDataTable = null;

        private void UpdateDBDataTable()
        {
            #region check for initializing
            if ((ParentConfigurator != null) && ParentConfigurator.Initializing)
            {
                return;
            }
            #endregion

            object prevValue = Value;

            m_dbDataTable = UtilityFunctions.LoadDataTable(GetDataSourceInfoObject(), this.SQLQuery, false);
            NotifyPropertyChanged("DBDataTable");
            if (IsDBReady)
            {
                Value = UtilityFunctions.FindValueInDataTable(m_dbDataTable, DataSourceValuePath, prevValue);
            }
        }

        #endregion

        #endregion

        #region IGenericField Interface Members

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public override string Name
        {
            get
            {
                return (string)GetValue(NameProperty);
            }
            set
            {
                SetValue(NameProperty, value);
            }
        }
        public static readonly DependencyProperty NameProperty =
            DependencyProperty.Register("Name", typeof(string), typeof(GenericInputField<T>),
            new FrameworkPropertyMetadata("",
                    new PropertyChangedCallback(NamePropertyChanged), new CoerceValueCallback(NamePropertyCoerce)));
        static private void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            GenericInputField<T> thisClass = (GenericInputField<T>)obj;
            thisClass.NotifyPropertyChanged("Name");
            thisClass.NotifyPropertyChanged("Caption");
        }

        static private string NamePropertyCoerce(DependencyObject sender, object value)
        {
            GenericInputField<T> thisClass = (GenericInputField<T>)sender;

            if (thisClass.ParentConfigurator != null)
            {
                return thisClass.ParentConfigurator.GetUniqueName((string)value, thisClass);
            }
            else
            {
                return (string)value;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override FieldTypeEnum FieldType
        {
            get
            {
                return base.FieldType;
            }
            set
            {
                if (!object.Equals(base.FieldType, value))
                {
                    IGenericInputField newMe = CloneToNewType(ParentGroup, value);
                    newMe.ReplaceField(this);

                    if (OnReplaceField != null)
                    {
                        OnReplaceField(this, newMe);
                    }
                }
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual ObservableCollection<BreakPoint> BreakPoints
        {
            get { return m_breakPoints; }
        }
        private ObservableCollection<BreakPoint> m_breakPoints =
            new ObservableCollection<BreakPoint>();

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual ObservableCollectionItemEvents<LanguageTag> LocalizedDescriptions
        {
            get { return m_localizedDescriptions; }
            set
            {
                m_localizedDescriptions = value;
                NotifyPropertyChanged("LocalizedDescriptions");
            }
        }
        private ObservableCollectionItemEvents<LanguageTag> m_localizedDescriptions =
            new ObservableCollectionItemEvents<LanguageTag>();

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual ObservableCollectionItemEvents<LanguageTag> LocalizedCaptions
        {
            get { return m_localizedCaptions; }
            set
            {
                m_localizedCaptions = value;
                NotifyPropertyChanged("LocalizedCaptions");
            }
        }
        private ObservableCollectionItemEvents<LanguageTag> m_localizedCaptions =
            new ObservableCollectionItemEvents<LanguageTag>();

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual ObservableCollectionItemEvents<XComboBoxItem> ValueList
        {
            get { return m_valueList; }
            set
            {
                m_valueList = value;
                NotifyPropertyChanged("ValueList");
            }
        }
        private ObservableCollectionItemEvents<XComboBoxItem> m_valueList =
            new ObservableCollectionItemEvents<XComboBoxItem>();

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public virtual ObservableCollectionItemEvents<ReferencedField> EasySQLReferencedFields
        {
            get { return m_easySQLReferencedFields; }
            set 
            { 
                m_easySQLReferencedFields = value;
                NotifyPropertyChanged("EasySQLReferencedFields");
            }
        }
        private ObservableCollectionItemEvents<ReferencedField> m_easySQLReferencedFields =
            new ObservableCollectionItemEvents<ReferencedField>();

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual System.Windows.Media.Brush ControlBackground
        {
            get
            {
                return (System.Windows.Media.Brush)GetValue(ControlBackgroundProperty);
            }
            set
            {
                SetValue(ControlBackgroundProperty, value);
            }
        }
        public static readonly DependencyProperty ControlBackgroundProperty =
            DependencyProperty.Register("ControlBackground", typeof(System.Windows.Media.Brush), typeof(GenericInputField<T>),
                new FrameworkPropertyMetadata(new PropertyChangedCallback(ControlBackgroundPropertyChanged)));
        static private void ControlBackgroundPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            GenericInputField<T> thisClass = (GenericInputField<T>)obj;
            thisClass.NotifyPropertyChanged("ControlBackground");
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual System.Windows.Media.Brush ControlForeground
        {
            get
            {
                return (System.Windows.Media.Brush)GetValue(ControlForegroundProperty);
            }
            set
            {
                SetValue(ControlForegroundProperty, value);
            }
        }
        public static readonly DependencyProperty ControlForegroundProperty =
            DependencyProperty.Register("ControlForeground", typeof(System.Windows.Media.Brush), typeof(GenericInputField<T>),
                new FrameworkPropertyMetadata(new PropertyChangedCallback(ControlForegroundPropertyChanged)));
        static private void ControlForegroundPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            GenericInputField<T> thisClass = (GenericInputField<T>)obj;
            thisClass.NotifyPropertyChanged("ControlForeground");
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual System.Windows.Media.Brush BorderBrush
        {
            get
            {
                return (System.Windows.Media.Brush)GetValue(BorderBrushProperty);
            }
            set
            {
                SetValue(BorderBrushProperty, value);
            }
        }
        public static readonly DependencyProperty BorderBrushProperty =
            DependencyProperty.Register("BorderBrush", typeof(System.Windows.Media.Brush), typeof(GenericInputField<T>),
            new FrameworkPropertyMetadata(new PropertyChangedCallback(BorderBrushPropertyChanged)));
        static private void BorderBrushPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            GenericInputField<T> thisClass = (GenericInputField<T>)obj;
            thisClass.NotifyPropertyChanged("BorderBrush");
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual bool Valid
        {
            get
            {
                return (bool)GetValue(ValidProperty);
            }
            set
            {
                SetValue(ValidProperty, value);
            }
        }
        public static readonly DependencyProperty ValidProperty =
            DependencyProperty.Register("Valid", typeof(bool), typeof(GenericInputField<T>),
            new FrameworkPropertyMetadata(true, new PropertyChangedCallback(ValidPropertyChanged)));
        static private void ValidPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            GenericInputField<T> thisClass = (GenericInputField<T>)obj;
            thisClass.SwitchControlColors();
            thisClass.NotifyPropertyChanged("Valid");
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [IncludeWhenNotUserDefined]
        [DefaultValue(true)]
        public virtual bool Enabled
        {
            get
            {
                return (bool)GetValue(EnabledProperty);
            }
            set
            {
                SetValue(EnabledProperty, value);
            }
        }
        public static readonly DependencyProperty EnabledProperty =
            DependencyProperty.Register("Enabled", typeof(bool), typeof(GenericInputField<T>),
            new FrameworkPropertyMetadata(true, new PropertyChangedCallback(EnabledPropertyChanged)));
        static private void EnabledPropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            GenericInputField<T> thisClass = (GenericInputField<T>)obj;
            thisClass.SwitchControlColors();
            thisClass.NotifyPropertyChanged("Enabled");
        }

        [DefaultValue(true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [IncludeWhenNotUserDefined]
        public virtual bool Visible
        {
            get
            {
                return (bool)GetValue(VisibleProperty);
            }
            set
            {
                SetValue(VisibleProperty, value);
            }
        }
        public static readonly DependencyProperty VisibleProperty =
            DependencyProperty.Register("Visible", typeof(bool), typeof(GenericInputField<T>),
            new FrameworkPropertyMetadata(true, new PropertyChangedCallback(VisiblePropertyChanged)));
        static private void VisiblePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            GenericInputField<T> thisClass = (GenericInputField<T>)obj;
            thisClass.NotifyPropertyChanged("Visible");
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IHierarchicalObject RootParent
        {
            get { return ParentConfigurator; }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public INotifyChildrenChanged HierarchicalChildren
        {
            // there are no children
            get { return null; }
        }

        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set
            {
                m_codeLineEnd = value;
                NotifyPropertyChanged("CodeLineEnd");
            }
        }
        private int m_codeLineEnd = -1;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
        public virtual int CodeLineStart
        {
            get { return m_codeLineStart; }
            set
            {
                m_codeLineStart = value;
                NotifyPropertyChanged("CodeLineStart");
            }
        }
        private int m_codeLineStart = -1;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            get { return FieldControl as ICodeOwner; }
        }
        #endregion

        #region ITreeviewInterop Interface Members

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ITreeviewInterop Parent
        {
            get
            {
                return ParentGroup;
            }
            set
            {
                bool z = (value == null) || (value.GetType().Equals(typeof(ConfiguratorGroup)));
                if (!z)
                {
                    Debug.Assert(false, "trying to set the treeview parent of a field to something other than a group");
                }
                else
                {
                    ParentGroup = (ConfiguratorGroup)value;
                }
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public object Children
        {
            get
            {
                return null;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public object Children2
        {
            get
            {
                return null;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public System.Windows.Media.ImageSource TreeViewIconSource
        {
            get
            {
                return UtilityFunctions.GetImageFromConfigurator(null, "FIELD.gif", 0);
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsSelected
        {
            get
            {
                return m_isSelected;
            }
            set
            {
                m_isSelected = value;
                NotifyPropertyChanged("IsSelected");
            }
        }
        private bool m_isSelected = false;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsExpanded
        {
            get
            {
                return m_isExpanded;
            }
            set
            {
                m_isExpanded = value;
                NotifyPropertyChanged("IsExpanded");
            }
        }
        private bool m_isExpanded = true;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool LargeEditMode
        {
            get { return m_largeEditMode; }
            set
            {
                m_largeEditMode = value;
                NotifyPropertyChanged("LargeEditMode");
                
                if (Parent != null)
                {
                    Parent.LargeEditMode = value;
                }
            }
        }
        private bool m_largeEditMode = false;

        public bool BeforeDelete()
        {   
            return true;
        }

        public TreeviewDragTypeEnum ValidateTarget(ITreeviewInterop Target)
        {
            if (Target == null)
            {
                return TreeviewDragTypeEnum.None;
            }
            if (UserDefined == false)
            {
                return TreeviewDragTypeEnum.None;
            }

            if (Target.GetType().Equals(typeof(ConfiguratorGroup)))
            {
                if (((ConfiguratorGroup)Target).UserDefined == true)
                {
                    return TreeviewDragTypeEnum.Into;
                }
            }
            else if ((Target as IGenericInputField) != null)
            {
                if (((IGenericInputField)Target).UserDefined == true)
                {
                    return TreeviewDragTypeEnum.NextTo;
                }
            }

            return TreeviewDragTypeEnum.None;
        }

        public void MoveAbove(ITreeviewInterop target)
        {
            if (!((Parent == null) || (target == null) || (target.Parent == null)))
            {
                if (!Parent.Equals(target.Parent))
                {
                    Parent = target.Parent;
                }
                Debug.Assert(Parent.Equals(target.Parent), "parents should be the same");
                if (!Parent.Equals(target.Parent))
                {
                    return;
                }
                
                int from = ParentGroup.Fields.IndexOf(this);
                int to = ParentGroup.Fields.IndexOf((IGenericInputField)target);

                // this is based on a move that just does a remove and insert
                int newTo = 0;
                if (from < to)
                {
                    newTo = to - 1;
                }
                else
                {
                    newTo = to;
                }
                if (newTo != from)
                {
                    ParentGroup.Fields.Move(from, newTo);
                }

            }
        }

        public ContextMenuClass GetContextMenuInfo()
        {
            ContextMenuClass cmc = new ContextMenuClass();

            cmc.AllowMenu = this.UserDefined;

            cmc.IncludeCopyCut = this.UserDefined;

            cmc.IncludeDelete = this.UserDefined;
            
            cmc.IncludePaste = this.UserDefined;

            return cmc;
        }
        ContextMenuClass ITreeviewInterop.GetContextMenuInfo2()
        {
            return GetContextMenuInfo();
        }

        public ITreeviewInterop Clone(ITreeviewInterop NewParent)
        {
            return CloneToNewType((ConfiguratorGroup)NewParent, FieldType);
        }
        #endregion

        #region IGenericInputField Interface Members

        public IGenericInputField CloneToNewType(ConfiguratorGroup newParent, Engine.FieldTypeEnum newType)
        {
            Debug.Assert(!(newParent == null));
            Debug.Assert(newParent.GetType().Equals(typeof(ConfiguratorGroup)));

            IGenericInputField newMe;

            switch (newType)
            {
                case Engine.FieldTypeEnum.DoubleField:
                    newMe = new DoubleField(newParent);
                    break;
                case Engine.FieldTypeEnum.IntegerField:
                    newMe = new IntegerField(newParent);
                    break;
                case Engine.FieldTypeEnum.TextField:
                    newMe = new TextField(newParent);
                    break;
                case Engine.FieldTypeEnum.BooleanField:
                    newMe = new BooleanField(newParent);
                    break;
                case Engine.FieldTypeEnum.ColorField:
                    newMe = new ColorField(newParent);
                    break;
                case Engine.FieldTypeEnum.ObjectField:
                    newMe = new ObjectField(newParent);
                    break;
                case Engine.FieldTypeEnum.WizardResultField:
                    newMe = new WizardResult(newParent);
                    break;
                default:
                    Debug.Assert(false);
                    return null;
            }

            CloneProperties(newMe);
            return newMe;
        }

        #endregion

        private void CloneProperties(IGenericInputField newMe)
        {
            if (FieldControl != null)
            {
                newMe.FieldControl = FieldControl.Clone(newMe);
            }
            foreach (BreakPoint bp in BreakPoints)
            {
                newMe.BreakPoints.Add((BreakPoint)bp.Clone());
            }
            newMe.DataSourceName = this.DataSourceName;
            newMe.DataSourceValuePath = this.DataSourceValuePath;
            newMe.EasySQL = this.EasySQL;
            foreach (ReferencedField rf in this.EasySQLReferencedFields)
            {
                newMe.EasySQLReferencedFields.Add(rf.Clone(newMe));
            }
            newMe.EasySQLShowAllColumns = this.EasySQLShowAllColumns;
            newMe.EasySQLTableName = this.EasySQLTableName;
            newMe.Enabled = this.Enabled;
            newMe.EncodedValueChangedCode = this.EncodedValueChangedCode;
            newMe.Height = this.Height;
            newMe.IconFilename = this.IconFilename;
            newMe.InvalidReason = this.InvalidReason;
            newMe.IsSelected = this.IsSelected;
            newMe.IsExpanded = this.IsExpanded;
            newMe.Left = this.Left;
            foreach (LanguageTag lt in this.LocalizedCaptions)
            {
                newMe.LocalizedCaptions.Add((LanguageTag)lt.Clone());
            }
            foreach (LanguageTag lt in this.LocalizedDescriptions)
            {
                newMe.LocalizedDescriptions.Add((LanguageTag)lt.Clone());
            }
            newMe.Max = this.Max;
            newMe.Min = this.Min;
            newMe.Name = this.Name;
            newMe.Precision = this.Precision;
            newMe.Top = this.Top;
            newMe.UseCustomCaption = this.UseCustomCaption;
            newMe.UserDefined = this.UserDefined;

            foreach (XComboBoxItem xcbi in this.ValueList)
            {
                xcbi.Clone(newMe);
            }

            newMe.ValueListImageHeight = this.ValueListImageHeight;
            newMe.ValueListValuePath = this.ValueListValuePath;
            newMe.ViewerFilename = this.ViewerFilename;
            newMe.Visible = this.Visible;
            newMe.Width = this.Width;
            newMe.Value = this.Value;
        }

        public bool Validate(bool condition)
        {
            return Validate(condition, null);
        }
        public bool Validate(bool condition, string InvalidReason)
        {
            if (condition)
            {
                this.InvalidReason = null;
                Valid = true;
                return true;
            }
            else
            {
                this.InvalidReason = InvalidReason;
                Valid = false;
                return false;
            }
        }

        public XComboBoxItem GetValueListItem(object value)
        {
            return ValueList.GetItemWithPropertyValue("Item", value);
        }

        public void SetValueList(params T[] values)
        {
            ValueList.Clear();
            foreach (T val in values)
            {
                XComboBoxItem xItem = new XComboBoxItem(this, val);
            }
        }
        public void CreateNewValueList(params T[] list)
        {
            if (list.Count() <= 0)
            {
                return;
            }
            ValueList.Clear();

            for (int i = 0; i < list.Count(); i++)
            {
                XComboBoxItem xItem = new XComboBoxItem(this, list[i]);
            }
        }

        public int SelectedItemIndex
        {
            get
            {
                int rtrn = -1;
                if (ValueList.Count <= 0)
                {
                    return 0;
                }

                for (int i = 0; i < ValueList.Count; i++)
                {
                    if (ValueList[i].Item.ToString() == Value.ToString())
                    {
                        rtrn = i;
                        break;
                    }
                }
                return rtrn;
            }
            set
            {
                if (value >= 0 && value < ValueList.Count)
                {
                    Value = ValueList[value].Item;
                }
            }
        }

        private void SwitchControlColors()
        {
            #region only do this code if the configurator is initialized
            if ((ParentConfigurator != null) && ParentConfigurator.Initializing)
            {
                return;
            }
            #endregion

            string backColor;
            string foreColor;
            if (Enabled)
            {
                if (Valid)
                {
                    backColor = "ValidControlBackground";
                }
                else
                {
                    backColor = "InvalidControlBackground";
                }
                foreColor = "ControlForeground";
            }
            else
            {
                backColor = "DisabledControlBackground";
                foreColor = "DisabledControlForeground";
            }

            BindingOperations.ClearBinding(this, ControlBackgroundProperty);
            Binding bgBind = new Binding(backColor);
            bgBind.Mode = BindingMode.OneWay;
            bgBind.Source = ConfigureSettingsClass._me;
            bgBind.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(this, ControlBackgroundProperty, bgBind);

            BindingOperations.ClearBinding(this, ControlForegroundProperty);
            Binding fgBind = new Binding(foreColor);
            fgBind.Mode = BindingMode.OneWay;
            fgBind.Source = ConfigureSettingsClass._me;
            fgBind.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(this, ControlForegroundProperty, fgBind);
        }

        private void SwitchColorsBasedOnHasFocus()
        {
            #region only do this code if the configurator is initialized
            if ((ParentConfigurator != null) && ParentConfigurator.Initializing)
            {
                return;
            }
            #endregion

            string borderColor;
            if (HasFocus)
            {
                borderColor = "FocusBrush";
            }
            else
            {
                borderColor = "BorderBrush";
            }

            BindingOperations.ClearBinding(this, BorderBrushProperty);
            Binding bgBind = new Binding(borderColor);
            bgBind.Mode = BindingMode.OneWay;
            bgBind.Source = ConfigureSettingsClass._me;
            bgBind.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding(this, BorderBrushProperty, bgBind);
        }

        public void ReplaceField(IGenericInputField fieldToReplace)
        {
            int posToAdd = 0;
            string tmpName = fieldToReplace.Name;

            if (ParentGroup != null)
            {
                posToAdd = ParentGroup.Fields.IndexOf(fieldToReplace);
            }
            
            fieldToReplace.ParentGroup = null;
            fieldToReplace = null;
            if (ParentGroup != null)
            {
                ParentGroup.Fields.Move(ParentGroup.Fields.IndexOf(this), posToAdd);
            }
            // it won't set the name of the new object until it is added to a group so keep its name until you set it to the new object
            this.Name = tmpName;
        }

        private void SetFieldControlBindings(IGenericFieldControl theFieldControl)
        {
            // do the bottom binding
            Binding theBinding = new Binding("Top");
            theBinding.Mode = BindingMode.TwoWay;
            theBinding.Source = this;
            theBinding.ConverterParameter = this;
            theBinding.Converter = new FieldPositionConverter();
            theBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding((DependencyObject)theFieldControl, ResizingInkCanvas.TopProperty, theBinding);

            // do the left binding
            theBinding = new Binding("Left");
            theBinding.Mode = BindingMode.TwoWay;
            theBinding.Source = this;
            theBinding.ConverterParameter = this;
            theBinding.Converter = new FieldPositionConverter();
            theBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding((DependencyObject)theFieldControl, ResizingInkCanvas.LeftProperty, theBinding);

            // do the zIndex binding
            theBinding = new Binding("ZIndex");
            theBinding.Mode = BindingMode.OneWay;
            theBinding.Source = this;
            theBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding((DependencyObject)theFieldControl, Panel.ZIndexProperty, theBinding);

            // do the height binding
            theBinding = new Binding("Height");
            theBinding.Mode = BindingMode.TwoWay;
            theBinding.Source = this;
            theBinding.ConverterParameter = this;
            theBinding.Converter = new FieldHeightConverter();
            theBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding((DependencyObject)theFieldControl, FrameworkElement.HeightProperty, theBinding);

            // do the width binding
            theBinding = new Binding("Width");
            theBinding.Mode = BindingMode.TwoWay;
            theBinding.Source = this;
            theBinding.ConverterParameter = this;
            theBinding.Converter = new FieldWidthConverter();
            theBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding((DependencyObject)theFieldControl, FrameworkElement.WidthProperty, theBinding);

            NotifyPropertyChanged("Top");
            NotifyPropertyChanged("Left");
            NotifyPropertyChanged("Width");
            NotifyPropertyChanged("Height");

            // do the tooltip binding
            theBinding = new Binding("InvalidReason");
            theBinding.Mode = BindingMode.OneWay;
            theBinding.Source = this;
            theBinding.UpdateSourceTrigger = UpdateSourceTrigger.PropertyChanged;
            BindingOperations.SetBinding((DependencyObject)theFieldControl, Control.ToolTipProperty, theBinding);
        }
        private void RefreshSizeAndLocationBindings()
        {
            NotifyPropertyChanged("Height");
            NotifyPropertyChanged("Width");
            NotifyPropertyChanged("ZIndex");
            NotifyPropertyChanged("Left");
            NotifyPropertyChanged("Top");
        }

        public object GetDBColumnValue(string columnName)
        {
            if (IsDBReady)
            {
                return UtilityFunctions.FindColumnValueInDataTable(DBDataTable, DataSourceValuePath, Value, columnName);
            }
            return null;
        }

        private void ParentPage_Groups_ChildrenChanged(object sender, System.Collections.Specialized.NotifyCollectionChangedEventArgs e)
        {
            #region only do this code if the configurator is initialized
            if ((ParentConfigurator == null) || ParentConfigurator.Initializing)
            {
                return;
            }
            #endregion

            NotifyPropertyChanged("ZIndex");
        }

        public DataSourceInfo GetDataSourceInfoObject()
        {
            if (ParentConfigurator != null)
            {
                return ParentConfigurator.GetDataSourceByName(DataSourceName);
            }
            return null;
        }
        protected GenericInputField(ConfiguratorGroup parentGroup, FieldTypeEnum fieldType, string name)
        {
            Name = name;

            Debug.Assert(parentGroup != null);
            ParentGroup = parentGroup;

            base.FieldType = fieldType;

            Initialize();

            // hook up the code to this objects methods from the base class
            this.BaseValueChanged += new BaseValueChangedEventHandler(Me_BaseValueChanged);

            BeforeValueChangedEvent += new BeforeValueChangedEventHandler(BeforeValueChanged);
            AfterValueChangedEvent += new AfterValueChangedEventHandler(AfterValueChanged);
            CoerceValueRequest += new CoerceValueRequestEventHandler(GenericInputField_CoerceValueRequest);
        }

        private void Initialize()
        {
            // hook up the code to the items in the collections (to call events)
            LocalizedCaptions.CollectionChanged +=
                new System.Collections.Specialized.NotifyCollectionChangedEventHandler(LocalizedCaptions_CollectionChanged);
            LocalizedCaptions.ItemChanged += new ObservableCollectionItemEvents<LanguageTag>.ItemChangedDelagate(LocalizedCaptions_ItemChanged);

            // hook up the code to the items in the collections (to call events)
            LocalizedDescriptions.CollectionChanged +=
                new System.Collections.Specialized.NotifyCollectionChangedEventHandler(LocalizedDescriptions_CollectionChanged);
            LocalizedDescriptions.ItemChanged += new ObservableCollectionItemEvents<LanguageTag>.ItemChangedDelagate(LocalizedDescriptions_ItemChanged);

            // hook up the code to the items in the collections (to call events)
            ValueList.CollectionChanged +=
                new System.Collections.Specialized.NotifyCollectionChangedEventHandler(ValueList_CollectionChanged);
            ValueList.ItemChanged += new ObservableCollectionItemEvents<XComboBoxItem>.ItemChangedDelagate(ValueList_ItemChanged);

            // hook up the code to the items in the collections (to call events)
            EasySQLReferencedFields.CollectionChanged +=
                new System.Collections.Specialized.NotifyCollectionChangedEventHandler(EasySQLReferencedFields_CollectionChanged);
            EasySQLReferencedFields.ItemChanged += new ObservableCollectionItemEvents<ReferencedField>.ItemChangedDelagate(EasySQLReferencedFields_ItemChanged);

            SwitchColorsBasedOnHasFocus();
            SwitchControlColors();
        }

        public void OnConfiguratorDoneInitializing()
        {
            SwitchColorsBasedOnHasFocus();
            SwitchControlColors();
            this.CoerceValue(ValueProperty);
            
            if (IsDBReady)
            {
                UpdateDBDataTable();
            }

            NotifyPropertyChanged("ZIndex");
        }

        private void LocalizedDescriptions_CollectionChanged(object sender, System.Collections.Specialized.NotifyCollectionChangedEventArgs e)
        {
            RefreshLocalizedDescriptions();
        }
        private void LocalizedDescriptions_ItemChanged(LanguageTag item, string PropertyName)
        {
            RefreshLocalizedDescriptions();
        }
        private void RefreshLocalizedDescriptions()
        {
            NotifyPropertyChanged("ActiveFieldDescription");
            NotifyPropertyChanged("LocalizedDescriptions");
        }

        private void LocalizedCaptions_CollectionChanged(object sender, System.Collections.Specialized.NotifyCollectionChangedEventArgs e)
        {
            RefreshLocalizedCaptions();
        }
        private void LocalizedCaptions_ItemChanged(LanguageTag item, string PropertyName)
        {
            RefreshLocalizedCaptions();
        }
        private void RefreshLocalizedCaptions()
        {
            NotifyPropertyChanged("Caption");
            NotifyPropertyChanged("ActiveFieldCaption");
            NotifyPropertyChanged("LocalizedCaptions");
        }

        private void ValueList_CollectionChanged(object sender, System.Collections.Specialized.NotifyCollectionChangedEventArgs e)
        {
            CoerceValue(ValueProperty);
        }
        private void ValueList_ItemChanged(XComboBoxItem item, string PropertyName)
        {
            CoerceValue(ValueProperty);
        }

        private void EasySQLReferencedFields_CollectionChanged(object sender, System.Collections.Specialized.NotifyCollectionChangedEventArgs e)
        {
            RefreshEasySQLReferencedFields();
        }
        private void EasySQLReferencedFields_ItemChanged(ReferencedField item, string PropertyName)
        {
            RefreshEasySQLReferencedFields();
        }
        private void RefreshEasySQLReferencedFields()
        {
            NotifyPropertyChanged("EasySQLReferencedFields");
        }

        private void Me_BaseValueChanged(object oldValue, object newValue)
        {
            RaiseValueChangedEvent(oldValue, newValue, true);
        }

        bool WasRecording = false;
        
        private void BeforeValueChanged(object NewValue)
        {
            if (ParentConfigurator != null)
            {
                WasRecording = ParentConfigurator.RootConfigurator.RecordCommandQ;
                if (WasRecording)
                {
                    ParentConfigurator.RootConfigurator.UndoQ.Enqueue(
                        new CommandQItem(CommandQItem.TypeEnum.FieldValueChanged,
                            ParentConfigurator.Name,
                            ParentPage.Name,
                            Name, NewValue));
                }
                ParentConfigurator.RootConfigurator.RecordCommandQ = false;
            }
        }

        private void AfterValueChanged()
        {
            if (ParentConfigurator != null)
            {
                if (WasRecording)
                {
                    ParentConfigurator.RootConfigurator.RecordCommandQ = true;
                }
            }
        }

        object GenericInputField_CoerceValueRequest(object proposedValue)
        {
            object val = UtilityFunctions.PerformTypeCast(proposedValue, typeof(T), Precision);
            object rtrn = val;

            if (LimitToList == false)
            {
                if ((typeof(T).Equals(typeof(double)) || typeof(T).Equals(typeof(System.Int32))))
                {
                    rtrn = GenericField<T>.CoerceMinMax(Min, Max, val, typeof(T));
                }
            }
            else
            {
                if (ValueList.Count == 0)
                {
                    rtrn = DependencyProperty.UnsetValue;
                }
                else if ((typeof(T).Equals(typeof(double)) || typeof(T).Equals(typeof(System.Int32))))
                {
                    // if it is double value, coerce to whatever is closest in ValueList, then supersede it to whatever the max or min is allowed that if it is outside of that range
                    // do a select in ValueList for all items inside max and min, then order them by closest to val.
                    IOrderedEnumerable<XComboBoxItem> itemList = ValueList.Where(v => UtilityFunctions.ConvertToDouble(v.Item) <= Max && UtilityFunctions.ConvertToDouble(v.Item) >= Min).OrderBy(v => Math.Abs(UtilityFunctions.ConvertToDouble(val) - UtilityFunctions.ConvertToDouble(v.Item)));

                    if (itemList.Count() > 0)
                    {
                        rtrn = itemList.First().Item;
                    }
                    else
                    {
                        // if there isn't anything in the ValueList, just put do proper casting
                        rtrn = UtilityFunctions.PerformTypeCast(null, typeof(T), Precision);
                    }
                }
                else
                {
                    // if it is not a double value, do a direct search, if that fails than use the first item
                    if ((ValueList.Where(v => object.Equals(v.Item, val)).Count() > 0))
                    {
                        rtrn = val;
                    }
                    else
                    {
                        rtrn = ValueList[0].Item;
                    }
                }
            }
            if (!object.Equals(val, rtrn) && !object.Equals(rtrn, Value) && !object.Equals(rtrn, DependencyProperty.UnsetValue))
            {
                AnimateCoerceBackground();
            }

            // this replaces the proposedvalue with the new value
            if (object.Equals(proposedValue, rtrn))
            {
                return proposedValue;
            }
            else
            {
                return rtrn;
            }
        }

        private void AnimateCoerceBackground()
        {
            if ( (ParentConfigurator != null) && ParentConfigurator.Initializing)
            {
                return;
            }

            if (ControlBackground == null)
            {
                return;
            }

            ColorAnimation ca = new ColorAnimation();
            ca.Duration = new Duration(new TimeSpan(0, 0, 0, 0, 550));
            ca.AutoReverse = true;
            ca.RepeatBehavior = new RepeatBehavior(1);
            ca.To = ConfigureSettingsClass._me.PathBarTopBackcolor1;
            ControlBackground = ControlBackground.Clone();
            ControlBackground.BeginAnimation(SolidColorBrush.ColorProperty, ca);
        }

        public void AnimatePlayRecording()
        {
            if ((ParentConfigurator != null) && ParentConfigurator.Initializing)
            {
                return;
            }

            if (ControlBackground == null)
            {
                return;
            }

            ColorAnimation ca = new ColorAnimation();
            ca.Duration = new Duration(new TimeSpan(0, 0, 0, 0, 550));
            ca.AutoReverse = true;
            ca.RepeatBehavior = new RepeatBehavior(1);
            ca.To = ConfigureSettingsClass._me.PathBarBottomBackcolor2;
            ControlBackground = ControlBackground.Clone();
            ControlBackground.BeginAnimation(SolidColorBrush.ColorProperty, ca);
        }

    }
}
