/*
 * Lets the user take the item currently selected in a running CAD program and add it to an output
 * as a new field. The constructor stores the project, output and CAD helper, places the window
 * beside the CAD program's window and opens the output's file in CAD. "Get Selected" asks the CAD
 * helper for the selection's full name, suggested name and field type and stores them in bound
 * properties. "Add" checks those values, refuses a full name the output already maps, and has the
 * project create the field. The window is its own DataContext, so every setter raises
 * PropertyChanged to refresh the XAML bindings.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Engine
{
  public partial class CADFieldSelectWindow : Window, INotifyPropertyChanged
  {
    #region INotifyPropertyChanged Members

    public event PropertyChangedEventHandler PropertyChanged;

    /// <summary>
    /// Raises the event only when a handler is attached; the bindings set up once DataContext is
    /// assigned supply that handler.
    /// </summary>
    public void NotifyPropertyChanged(string propertyName)
    {
      if (PropertyChanged != null) {
        PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
      }
    }

    #endregion

    #region Properties

    private ConfiguratorProject m_configurator;
    public ConfiguratorProject Configurator
    {
      get { return m_configurator; }
      set { m_configurator = value; NotifyPropertyChanged("Configurator"); }
    }

    private IOutput m_output;
    public IOutput Output
    {
      get { return m_output; }
      set { m_output = value; NotifyPropertyChanged("Output"); }
    }

    private I3DCADUtilities m_cadUtilities;
    public I3DCADUtilities CADUtilities
    {
      get { return m_cadUtilities; }
      set { if (m_cadUtilities != value) { m_cadUtilities = value; NotifyPropertyChanged("CADUtilities"); } }
    }

    private string m_fieldName;
    public string FieldName
    {
      get { return m_fieldName; }
      set { m_fieldName = value; NotifyPropertyChanged("FieldName"); }
    }

    private string m_fullName;
    public string FullName
    {
      get { return m_fullName; }
      set { m_fullName = value; NotifyPropertyChanged("FullName"); }
    }

    /// <summary>
    /// Starts as a dimension field, and btnGetSelected_Click overwrites it with whatever type the
    /// CAD helper reports.
    /// </summary>
    private FieldTypeEnum m_fieldType = FieldTypeEnum.CADDimensionField;
    public FieldTypeEnum FieldType
    {
      get { return m_fieldType; }
      set { m_fieldType = value; NotifyPropertyChanged("FieldType"); }
    }

    private bool m_manualMode;
    public bool ManualMode
    {
      get { return m_manualMode; }
      set { if (m_manualMode != value) { m_manualMode = value; NotifyPropertyChanged("ManualMode"); } }
    }

    public ObservableCollection<string> FieldTypes
    {
      get { return FieldTypeToStringConverter.Get3DCADFieldTypeStrings(); }
    }
    #endregion

    #region Constructors

    public CADFieldSelectWindow(ConfiguratorProject myConfigurator, IOutput myOutput, I3DCADUtilities cadUtilities)
    {
      // The shared dictionary is merged before InitializeComponent so the XAML can resolve
      // resources from it while loading.
      this.Resources.MergedDictionaries.Add( SharedResourceDictionaryManager._me.SharedDictionary );
      // Using the window itself as DataContext lets the XAML bind FullName and FieldName straight
      // to these properties.
      this.DataContext = this;

      Debug.Assert(myOutput != null);
      Debug.Assert(myConfigurator != null);
      Debug.Assert(cadUtilities != null);

      Configurator = myConfigurator;
      Output = myOutput;
      CADUtilities = cadUtilities;

      InitializeComponent();
      UtilityFunctions.ShowAlreadyRunningWindow(CADUtilities.ProcessName);
      
      // Placement puts the window's right edge 25 units inside the right edge of the CAD window,
      // or of the primary screen if none is found. For example, with a CAD Right of 1920, Left =
      // 1920 - 600 - 25 = 1295, and Top is always 100.
      double myTop = 100;
      double topRelToInventorFormTop = 25;

      double thisWindowWidth = 600;
      double thisWindowHeight = 200;

      double RHS = SystemParameters.PrimaryScreenWidth; // Place us at the RHS by default, in case we can't find CAD
      double LHS = 0;

      UtilityFunctions.RECT myRect = UtilityFunctions.GetRunningWindowRectFromProcess(CADUtilities.ProcessName);
      // An all-zero rectangle means no CAD window was found, so the screen-width default stays.
      if (myRect.Left != 0 || myRect.Top != 0 || myRect.Right != 0 || myRect.Bottom != 0) {
        RHS = myRect.Right;
        LHS = myRect.Top;
      }

      // Manual start-up location is needed, or WPF overrides the Left and Top set below.
      WindowStartupLocation = WindowStartupLocation.Manual;

      // Reset width & height!
      Width = thisWindowWidth;
      Height = thisWindowHeight;
      Left = RHS - thisWindowWidth - topRelToInventorFormTop;
      Top = myTop;

      // Open the doc to use the CCW
      if (Output != null)
        CADUtilities.OpenDoc(Output.FilePath);
    }

    #endregion

    #region Window UI Event Handler Region

    private void btnGetSelected_Click(object sender, RoutedEventArgs e)
    {
      string fullName;
      string fieldName;
      FieldTypeEnum fieldType;

      // The CAD helper fills all three values from its current selection, and the setters push
      // them into the bound text boxes.
      CADUtilities.GetSelectedNameAndType(out fullName, out fieldName, out fieldType);
      FullName = fullName;
      FieldType = fieldType;
      FieldName = fieldName;
    }

    private void btnAdd_Click(object sender, RoutedEventArgs e)
    {
      Debug.Assert(Output != null);
      if (Output == null)
        return;

      Debug.Assert(Configurator != null);
      if (Configurator == null)
        return;

      // FullName is the mapping key and FieldName the new field's name, so both must be non-empty
      // before anything is created.
      if (string.IsNullOrEmpty(FullName)) {
        KBMessage.Show(Engine.Properties.Resources.PleaseSelectField);
        return;
      }

      if (string.IsNullOrEmpty(FieldName)) {
        KBMessage.Show(Engine.Properties.Resources.EnterAFieldName);
        return;
      }

      // See if another field with the same mapping is already in there.
      List<IGenericOutputField> fieldList = Output.OutputFields.Where(f => f.FullName == this.FullName).ToList();

      // The duplicate check compares FullName only, so one CAD item cannot be mapped twice under
      // different names. The message quotes the first matching field's name.
      if (fieldList.Count > 0) {
        KBMessage.Show(Engine.Properties.Resources.TheItem + " '" + FullName + "'" + Environment.NewLine + Engine.Properties.Resources.AlreadyExistsInTheOutputWithName
          + " '" + fieldList[0].Name + "'");
        return;
      }

      // The project builds a field of the chosen type and name for this output, and FullName is
      // assigned afterwards to tie it to the CAD item. The window stays open, so several fields
      // can be added in one session.
      IGenericOutputField newField = Configurator.GetOutputFieldOfType(FieldType, Output, FieldName);
      newField.FullName = FullName;
    }

    private void btnClose_Click(object sender, RoutedEventArgs e)
    {
      // Closing always reports DialogResult true, whether or not any field was added.
      DialogResult = true;
      this.Close();
    }

    private void Window_Closed(object sender, System.EventArgs e)
    {
      UtilityFunctions.ShowAlreadyRunningWindow("Create.vshost");
    }
    
    #endregion
  }
}
