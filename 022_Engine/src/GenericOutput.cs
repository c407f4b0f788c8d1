/*
 * Models one output document of a configurator project as a WPF dependency object. It keeps its
 * name unique within the parent project, holds its fields and follow-up actions, and raises
 * PropertyChanged so tree and editor bindings refresh. Setting ParentConfigurator moves the output
 * between projects' Outputs lists and re-coerces the name against the new parent, so the
 * constructor sets the name before the parent and hooks collection events last. The tree-view
 * members show actions as children, accept drops next to other outputs or into a project, and
 * reorder the parent's Outputs on a drop. Two launch methods start the spreadsheet application or
 * SolidWorks with the project path and the output name.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Collections.Specialized;
using System.Collections.ObjectModel;
using System.Windows.Media;

namespace Engine
{
  public class GenericOutput : DependencyObject, IOutput, IKBObject, IHierarchicalObject, ICodeOwner, INotifyPropertyChanged, ITreeviewInterop, INamedObject

  {
    #region Fields

    #region Generic
    public event PropertyChangedEventHandler PropertyChanged;
    /// <summary>
    /// Every setter and collection handler in the class raises change notifications through here;
    /// nothing is raised when no handler is attached.
    /// </summary>
    public void NotifyPropertyChanged(string propertyName)
    {
      if (PropertyChanged != null)
        PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
    }

    #endregion

    /// <summary>
    /// Fields are the hierarchical children of this output, while the actions below are what the
    /// tree view shows as its children.
    /// </summary>
    private ObservableCollectionIHierarchicalObject<IGenericOutputField> m_outputFields = new ObservableCollectionIHierarchicalObject<IGenericOutputField>();
    private OutputType m_outputType;
    private string m_filePath = "";
    private string m_newFilePath = "";
    private bool m_enabled = true;
    private ObservableCollection<OutputAction> m_Actions = new ObservableCollection<OutputAction>();
    private ConfiguratorProject m_parentConfigurator;
    /// <summary>
    /// Stays empty until the GUID getter is first read, which fills it with a new GUID.
    /// </summary>
    private String m_GUID = "";

    #endregion

    #region Properties

    #region Generic

    /// <summary>
    /// The default is an empty string; every SetValue runs NamePropertyCoerce before the value is
    /// stored, and a change then calls NamePropertyChanged.
    /// </summary>
    public static readonly DependencyProperty NameProperty =
        DependencyProperty.Register("Name", typeof(string), typeof(GenericOutput), new FrameworkPropertyMetadata("", NamePropertyChanged, NamePropertyCoerce));

    /// <summary>
    /// A unique configurator name.
    /// </summary>
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
    [DefaultValue("")]
    public virtual string Name
    {
      get { return (string)GetValue(NameProperty); }
      set { SetValue(NameProperty, value); }
    }

    static void NamePropertyChanged(DependencyObject obj,
            DependencyPropertyChangedEventArgs e)
    {
      GenericOutput thisRule = (GenericOutput)obj;
      // Bridges the dependency property change to INotifyPropertyChanged, so listeners that only
      // watch PropertyChanged see renames too.
      thisRule.NotifyPropertyChanged("Name");
    }

    /// <summary>
    /// With a parent, the parent's GetUniqueName decides the stored name. Without one, as during
    /// the constructor before ParentConfigurator is set, the value passes through unchanged, which
    /// is why the ParentConfigurator setter assigns Name again.
    /// </summary>
    static string NamePropertyCoerce(DependencyObject sender, Object value)
    {
      GenericOutput thisOutput = (GenericOutput)sender;
      if (thisOutput.ParentConfigurator != null)
        return thisOutput.ParentConfigurator.GetUniqueName((string)value, thisOutput);
      else
        return (string)value;
    }
    #endregion

    /// <summary>
    /// The type of output, ie, Excel, Word, Xml
    /// </summary>
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    public virtual OutputType OutputType
    {
      get { return m_outputType; }
      set
      {
        // Notifies only on a real change, unlike FilePath, which notifies on every assignment even
        // when the value is the same.
        bool typeChanged = !Object.Equals(m_outputType, value);
        m_outputType = value;
        if (typeChanged)
        {
          NotifyPropertyChanged("OutputType");
        }
      }
    }

    /// <summary>
    /// The predefined file path
    /// </summary>
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
    [DefaultValue("")]
    public virtual string FilePath
    {
      get { return m_filePath; }
      set
      {
        m_filePath = value;
        NotifyPropertyChanged("FilePath");
      }
    }

    /// <summary>
    /// The new file path
    /// </summary>
    public string NewFilePath
    {
      get { return m_newFilePath; }
      set
      {
        bool typeChanged = !Object.Equals(m_newFilePath, value);
        m_newFilePath = value;
        if (typeChanged)
        {
          NotifyPropertyChanged("NewFilePath");
        }
      }
    }

    /// <summary>
    /// Whether or not the file is enabled and will be ouput
    /// </summary>
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
    [DefaultValue(true)]
    public bool Enabled
    {
      get { return m_enabled; }
      set
      {
        bool enableChanged = !Object.Equals(m_enabled, value);
        m_enabled = value;
        if (enableChanged)
          NotifyPropertyChanged("Enabled");
      }
    }

    /// <summary>
    /// A collection of <see cref="GenericOutputField"/> objects
    /// </summary>
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
    [IncludeWhenNotUserDefined]
    public virtual ObservableCollectionIHierarchicalObject<IGenericOutputField> OutputFields
    {
      get { return m_outputFields; }
      set
      {
        m_outputFields = value;
        NotifyPropertyChanged("OutputFields");
      }
    }

    /// <summary>
    /// A collection of <see cref="OutputAction"/> objects
    /// </summary>
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
    public virtual ObservableCollection<OutputAction> Actions
    {
      // Read-only, so the collection instance hooked in the constructor is the one used for the
      // object's whole life.
      get { return m_Actions; }
    }

    /// <summary>
    /// A link to the parent <see cref="ConfiguratorProject"/> object.
    /// </summary>
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    public virtual ConfiguratorProject ParentConfigurator
    {
      get
      {
        return m_parentConfigurator;
      }
      set
      {
        // Assigning the same project again skips the remove and add steps and only raises the
        // notification.
        bool parentChanged = !Object.Equals(m_parentConfigurator, value);
        if (parentChanged)
        {
          if (ParentConfigurator != null)
          {
            // The Contains check keeps the removal from failing when the old project no longer
            // lists this output.
            if (ParentConfigurator.Outputs.Contains(this))
              ParentConfigurator.Outputs.Remove(this);
          }
        }
        m_parentConfigurator = value;
        if (parentChanged && value != null)
        {
          // Reassigning Name runs coercion again, now against the new parent, so a name that
          // clashes there is made unique before the output joins its list.
          Name = Name;
          // Adds only when the new parent is non-null, so setting null detaches the output from
          // its old project and leaves it in no list.
          value.Outputs.Add(this);
        }
        NotifyPropertyChanged("ParentConfigurator");
      }
    }

    /// <summary>
    /// A unique GUID for this object
    /// </summary>
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
    [DefaultValue("")]
    public String GUID
    {
      get
      {
        // Null or empty both count as unset, so assigning an empty GUID makes the next read
        // generate a fresh one.
        if (String.IsNullOrEmpty(m_GUID))
          m_GUID = Guid.NewGuid().ToString();
        return m_GUID;
      }
      set
      {
        m_GUID = value;
      }
    }

    #endregion

    #region Constructors / Destructor

    /// <summary>
    /// Creates a new Output object.
    /// </summary>
    public GenericOutput(ConfiguratorProject parentConfigurator, string name, OutputType type)
    {
      // Name is set while no parent exists, so coercion passes it through; the parent assignment
      // that follows re-coerces it and adds this output to the project's Outputs.
      Name = name;
      OutputType = type;
      // The assertion only fires in debug builds; elsewhere a null parent leaves the output in no
      // project.
      Debug.Assert(parentConfigurator != null);
      ParentConfigurator = parentConfigurator;
      // Handlers are attached after the parent is set, so building the object raises no Actions or
      // OutputFields notifications.
      OutputFields.CollectionChanged += new NotifyCollectionChangedEventHandler(OutputFields_CollectionChanged);
      Actions.CollectionChanged += new NotifyCollectionChangedEventHandler(Actions_CollectionChanged);
    }

    #endregion

    #region Methods

    #region Treeview Interop Members

    /// <summary>
    /// The last line of code for this data object that belongs in a file.
    /// </summary>
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    [DefaultValue(-1)]
    public virtual int CodeLineEnd
    {
      get
      {
        return m_codeLineEnd;
      }
      set
      {
        m_codeLineEnd = value;
        NotifyPropertyChanged("CodeLineEnd");
      }
    }
    /// <summary>
    /// Both code-line markers start at -1 and are never written to a file.
    /// </summary>
    int m_codeLineEnd = -1;

    /// <summary>
    /// The first line of code for this data object that belongs in a file.
    /// </summary>
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    [DefaultValue(-1)]
    public virtual int CodeLineStart
    {
      get
      {
        return m_codeLineStart;
      }
      set
      {
        m_codeLineStart = value;
        NotifyPropertyChanged("CodeLineStart");
      }
    }
    int m_codeLineStart = -1;

    #endregion

    #region ICodeOwner Members

    public ICodeOwner IncludeRuleEventsFrom
    {
      // Returns null, so this output takes rule events from no other code owner.
      get { return null; }
    }

    #endregion

    #region IHierarchicalObject Members

    public IHierarchicalObject RootParent
    {
      get { return ParentConfigurator; }
    }

    /// <summary>
    /// The hierarchy walks the fields, while the tree view's Children and Children2 both show the
    /// actions.
    /// </summary>
    public virtual INotifyChildrenChanged HierarchicalChildren
    {
      get
      {
        return OutputFields;
      }
    }
    #endregion

    #region ITreeviewInterop Members

    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    public ITreeviewInterop Parent
    {
      get
      {
        return ParentConfigurator;
      }
      set
      {
        // A null value reaches the else branch and detaches the output through the
        // ParentConfigurator setter.
        if (value != null && value.GetType().BaseType != null && !value.GetType().BaseType.Equals(typeof(ConfiguratorProject)))
          Debug.Assert(false, "trying to set the treeview parent of an output to something other than a configurator");
        else
          ParentConfigurator = (ConfiguratorProject)value;
      }
    }

    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    public virtual object Children
    {
      get { return Actions; }
    }

    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    public virtual object Children2
    {
      get { return Actions; }
    }

    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    public virtual ImageSource TreeViewIconSource
    {
      get
      {
        return null;
      }
    }

    bool m_isSelected = false;
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    public bool IsSelected
    {
      get { return m_isSelected; }
      set
      {
        m_isSelected = value;
        NotifyPropertyChanged("IsSelected");
      }
    }

    bool m_isExpanded = true;
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    public bool IsExpanded
    {
      get { return m_isExpanded; }
      set
      {
        m_isExpanded = value;
        NotifyPropertyChanged("IsExpanded");
      }
    }

    bool m_largeEditMode = false;
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    public bool LargeEditMode
    {
      get
      {
        return m_largeEditMode;
      }
      set
      {
        m_largeEditMode = value;
        NotifyPropertyChanged("LargeEditMode");
        // Passes the edit mode up to the owning project so the parent node matches this one.
        if (Parent != null)
          Parent.LargeEditMode = value;
      }
    }

    public bool BeforeDelete()
    {
      //we're using another app for input, can't really prevent user from deleting something...
      return true;
    }

    /// <summary>
    /// A drop onto another output places this one beside it, a drop onto a project moves it into
    /// that project, and a null or any other target is refused.
    /// </summary>
    public TreeviewDragTypeEnum ValidateTarget(ITreeviewInterop Target)
    {
      if (Target == null)
        return TreeviewDragTypeEnum.None;
      if ((Target as IOutput) != null)
        return TreeviewDragTypeEnum.NextTo;
      else if ((Target as ConfiguratorProject) != null)
        return TreeviewDragTypeEnum.Into;
      else
        return TreeviewDragTypeEnum.None;
    }

    public void MoveAbove(ITreeviewInterop target)
    {
      // Does nothing unless this output, the target and the target's parent all exist.
      if (!(Parent == null || target == null || target.Parent == null))
      {
        // A drop on an output in another project first reparents this one, and the
        // ParentConfigurator setter appends it to the end of that project's Outputs before the
        // index math runs.
        if (!Parent.Equals(target.Parent))
          Parent = target.Parent;

        Debug.Assert(Parent.Equals(target.Parent), "parents should be the same");

        if (Parent.Equals(target.Parent))
        {
          int thisIndex = ParentConfigurator.Outputs.IndexOf(this);
          int droppedOnIndex = ParentConfigurator.Outputs.IndexOf((IOutput)target);
          int newIndex = 0;
          // Example with Outputs [A,B,C,D]: dropping A (0) on C (2) gives newIndex 1, and
          // Move(0,1) yields [B,A,C,D] with A just above C. Dropping D (3) on B (1) gives newIndex
          // 1 and yields [A,D,B,C].
          if (thisIndex < droppedOnIndex)
            newIndex = droppedOnIndex - 1;
          else
            newIndex = droppedOnIndex;
          // Equal indexes mean the item is already in place, so no Move is issued.
          if (newIndex != thisIndex)
            ParentConfigurator.Outputs.Move(thisIndex, newIndex);
        }
      }
    }

    public virtual ContextMenuClass GetContextMenuInfo()
    {
      ContextMenuClass menu = new ContextMenuClass();
      // Outputs cannot be copied or cut, since Clone does not support them, but paste and delete
      // are offered along with an item that adds an action.
      menu.AllowMenu = true;
      menu.IncludeCopyCut = false;
      menu.IncludePaste = true;
      menu.IncludeDelete = true;
          
      MenuItem addAction = new MenuItem();
      addAction.Header = Properties.Resources.AddAction;
      addAction.Click += new RoutedEventHandler(AddActionMenuItemClicked);
      menu.ExtraContextItems.Add(addAction);

      return menu;
    }

    public virtual ContextMenuClass GetContextMenuInfo2()
    {
      // The second tree view gets the same menu as the first.
      return GetContextMenuInfo();
    }

    void AddActionMenuItemClicked(object sender, RoutedEventArgs e)
    {
      AddAction("");
    }

    public void AddAction(string name)
    {
      // The new action gets this output as its owner; this method keeps no reference to it.
      OutputAction newAction = new OutputAction(this, name);
    }
    #endregion

    public ITreeviewInterop Clone(ITreeviewInterop newParent)
    {
      // Cloning is refused: debug builds assert, and every build returns null.
      Debug.Assert(false, "Cannot clone outputs");
      return null;
    }

    public bool UserDefined
    {
      get
      {
        // Always reports true, and the setter ignores what is assigned.
        return true;
      }
      set
      {
        // a bit of a hack, so that the item stays user defined when you save as a user defined
      }
    }

    bool m_isWatched = true;
    [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
    public bool IsWatched
    {
      get { return m_isWatched; }
      set
      {
        bool isChanged = !Object.Equals(m_isWatched, value);
        m_isWatched = value;
        if (isChanged)
          NotifyPropertyChanged("IsWatched");
      }
    }

    /// <summary>
    /// Open Microsoft excel
    /// </summary>
    public void OpenExcelAddIn()
    {
      try
      {
        // The App Paths registry key for the spreadsheet executable is read from the local machine
        // hive; its default value holds the executable's full path.
        Microsoft.Win32.RegistryKey key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(@"Software\Microsoft\Windows\CurrentVersion\App Paths\excel.exe");
        if (key == null)
        {
          CustomMessageBox dlg = new CustomMessageBox(Engine.Properties.Resources.CouldNotFindExcelExe, Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Error, new string[] { Engine.Properties.Resources.OK }, null);
          dlg.ShowDialog();
          return;
        }
        string excelPath = Convert.ToString(key.GetValue(""));
        // Every space in the project path becomes '*', so the argument stays one token. For
        // example, path "C:\My Projects\a.cfg" and name "Quote" give
        // "/eltalia|C:\My*Projects\a.cfg|Quote".
        string startupParams = "/eltalia|" + Microsoft.VisualBasic.Strings.Replace(ParentConfigurator.ConfiguratorPath, " ", "*", 1, -1, Microsoft.VisualBasic.CompareMethod.Text) + "|" + Name;
        System.Diagnostics.Process.Start(excelPath, startupParams);
        // Brings the running spreadsheet window to the front after the process is started.
        UtilityFunctions.ShowAlreadyRunningWindow("excel");
      }
      catch (Exception ex)
      {
        // Any failure, including a start failure, shows the same message, with the exception
        // attached.
        CustomMessageBox dlg = new CustomMessageBox(Engine.Properties.Resources.CouldNotFindExcelExe, Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Error, new string[] { Engine.Properties.Resources.OK }, ex);
        dlg.ShowDialog();
      }
    }

    /// <summary>
    /// Opens Solidworks
    /// </summary>
    void OpenSWAddIn()
    {
      SolidWorks.Interop.sldworks.SldWorks swObj = null;
      try
      {
        // Creates a new SolidWorks instance through COM and makes it visible before the add-in is
        // loaded.
        swObj = new SolidWorks.Interop.sldworks.SldWorksClass();
        swObj.Visible = true;
        string addinPath = null;
        // A missing registry key or value makes the chained calls throw, and that error is
        // replaced with the add-in path message.
        try
        {
          Microsoft.Win32.RegistryKey key;
          key = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Aldevel\ELTALIA");
          addinPath = key.GetValue("SWAddInPath").ToString();
        }
        catch (Exception)
        {
          throw new Exception(Engine.Properties.Resources.CouldNotFindSWAddInPath);
        }

        if (String.IsNullOrEmpty(addinPath))
          throw new Exception(Engine.Properties.Resources.CouldNotFindSWAddInPath);

        // The add-in DLL is expected directly inside the registered folder, and its presence is
        // checked before SolidWorks is asked to load it.
        addinPath = addinPath + "\\ELTALIASolidworksAddIn.dll";

        if (!System.IO.File.Exists(addinPath))
          throw new Exception(Engine.Properties.Resources.CouldNotFindAddInAtPath + "'\r\n" + addinPath + "'");

        swObj.LoadAddIn(addinPath);
        // The add-in object is called late-bound, passing the project path and this output's name
        // to its SetConfiguratorData method.
        Microsoft.VisualBasic.CompilerServices.NewLateBinding.LateCall(swObj.GetAddInObject("ELTALIASolidworksAddIn.SwAddin"), null, "SetConfiguratorData", new object[] { ParentConfigurator.ConfiguratorPath, Name }, null, null, null, true);
        UtilityFunctions.ShowAlreadyRunningWindow("sldworks");
      }
      catch (Exception ex)
      {
          // Every failure above, including the registry and file checks, ends here with the
          // exception's own message.
          CustomMessageBox dlg = new CustomMessageBox(ex.Message, Engine.Properties.Resources.AppName, CustomMessageBox.CustomMessageBoxIconEnum.Max, new string[] { Engine.Properties.Resources.OK }, ex);
          dlg.ShowDialog();
      }
      finally
      {
        try
        {
          // Runs even after a failure; when creating the instance failed, swObj is null, and the
          // release exception is swallowed.
          System.Runtime.InteropServices.Marshal.ReleaseComObject(swObj);
        }
        catch (Exception) { }
        finally
        {
          swObj = null;
        }
        // Forcing a collection and waiting for finalizers lets any remaining COM wrappers let go
        // of SolidWorks.
        System.GC.Collect();
        System.GC.WaitForPendingFinalizers();
      }
    }

    #endregion

    /// <summary>
    /// Returns the output fields that are of a certain type.
    /// </summary>
    /// <param name="filter"></param>
    public IEnumerable<IGenericOutputField> GetFields(FieldTypeEnum filter)
    {
      // The query is deferred, so each enumeration reads OutputFields as it is at that moment.
      return from outFld in OutputFields where outFld.FieldType == filter select outFld;
    }

    public List<IGenericOutputField> GetFieldsOfType(Type type)
    {
      // Only fields whose exact runtime type equals the given type are returned, not subclasses,
      // and the list is a snapshot.
      List<IGenericOutputField> fields = (from of in OutputFields where of.GetType().Equals(type) select of).ToList();
      return fields;
    }

    void Actions_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
    {
      // Adding, removing or moving an action is reported as a change of the Actions property so
      // bindings refresh.
      NotifyPropertyChanged("Actions");
    }

    void OutputFields_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
    {
      // Changes inside the original fields collection are reported as a change of the OutputFields
      // property.
      NotifyPropertyChanged("OutputFields");
    }

    #region IDisposable Members

    protected virtual void Dispose(bool disposing)
    {
      if (disposing)
      {
      }
    }

    ~GenericOutput()
    {
      Dispose(false);
    }
    #endregion

  }
}
