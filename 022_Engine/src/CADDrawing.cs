/*
 * A drawing output that belongs to a 3D CAD output. It holds its output fields, actions and export
 * formats, and presents itself as a tree node with drag targets and a context menu. Its link to
 * its parent runs both ways: setting ParentOutput removes the drawing from the old parent's
 * CADDrawings list and adds it to the new one. The tree Parent, the configurator and name coercion
 * are all reached through that link. Name is a dependency property: its coercion asks the parent
 * configurator for a unique name, and its change callback re-raises PropertyChanged. Export
 * formats are held both as PDF/DWG/DXF flags and as a list of SaveAsExtension entries, and only
 * the first constructor sets both.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.Serialization;

using System.ComponentModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using System.Collections.ObjectModel;
using System.Diagnostics;

namespace Engine
{
    [KBObject(true, true, false, new string[] { "ParentOutput", "Name" })]
    public class CADDrawing : DependencyObject, IOutput, IKBObject, IHierarchicalObject, ICodeOwner, INotifyPropertyChanged, ITreeviewInterop, INamedObject
    {
        #region Member Variables
        // Exposed as the drawing's children both to the hierarchy and to the tree view.
        private ObservableCollectionIHierarchicalObject<IGenericOutputField> m_outputFields = new ObservableCollectionIHierarchicalObject<IGenericOutputField>();
        private string m_filePath = "";
        private string m_newFilePath = "";
        private bool m_enabled = true;
        private System.Collections.ObjectModel.ObservableCollection<OutputAction> m_Actions = new ObservableCollection<OutputAction>();
        private string m_GUID = "";
        private bool m_isSelected = false;
        private bool m_isExpanded = true;
        // A value of -1 marks both code-line bounds as not yet assigned.
        private int m_codeLineEnd = -1;

        private int m_codeLineStart = -1;

        // OptionalField lets data written without these fields still load. The fields are then
        // left at their type defaults, which is why the SaveAsExtensions getter rebuilds a null
        // collection.
        [OptionalField]
        ObservableCollection<SaveAsExtension> m_saveAsExtensions = new ObservableCollection<SaveAsExtension>();
        [OptionalField, DefaultValue(false)]
        bool m_pdf = false;
        [OptionalField, DefaultValue(false)]
        bool m_dwg = false;
        [OptionalField, DefaultValue(false)]
        bool m_dxf = false;
        #endregion
        #region Constructors
        // Sets the flags, then fills the extension list, then switches on the matching entries.
        // The order matters because SetSaveAsExtension only changes entries that already exist.
        // With no parent yet, ParentConfigurator is null, so coercion keeps the default name
        // unchanged.
        public CADDrawing(string sourcePath, string targetPath, bool savePDF, bool saveDWG, bool saveDXF)
        {
            this.PDF = savePDF;
            this.DWG = saveDWG;
            this.DXF = saveDXF;
            this.Name = Properties.Resources.DefaultCADDrawingName;
            FilePath = sourcePath;
            AddSaveAsExtensions();
            SetSaveAsExtension("pdf", savePDF);
            SetSaveAsExtension("dwg", saveDWG);
            SetSaveAsExtension("dxf", saveDXF);
        }

        // Setting ParentOutput first registers the drawing in the parent's list and makes
        // ParentConfigurator reachable. The Name assigned next is therefore coerced to a name
        // unique within that configurator.
        public CADDrawing(OutputCAD3D parentOutput, string name)
        {
            ParentOutput = parentOutput;
            Name = name;
        }
        #endregion
        #region INotifyPropertyChanged Members
        public event PropertyChangedEventHandler PropertyChanged;
        // Raises PropertyChanged for the given name when at least one handler is attached.
        public void NotifyPropertyChanged(string propertyName)
        {
            if (this.PropertyChanged != null)
            {
                this.PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }
        // Lets dependency-property callbacks report a change under the property's registered name.
        public void NotifyPropertyChanged(DependencyProperty property)
        {
            NotifyPropertyChanged(property.Name);
        }
        #endregion
        #region Public Properties

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [IncludeWhenNotUserDefined]
        public virtual ObservableCollectionIHierarchicalObject<IGenericOutputField> OutputFields
        {
            get
            {
                return m_outputFields;
            }
            set
            {
                m_outputFields = value;
                NotifyPropertyChanged("OutputFields");
            }
        }
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public virtual string FilePath
        {
            get
            {
                return m_filePath;
            }
            set
            {
                m_filePath = value;
                NotifyPropertyChanged("FilePath");
            }
        }
        // NewFilePath, Enabled and IsWatched raise PropertyChanged only when the value actually
        // changes; the other setters raise it on every assignment.
        public string NewFilePath
        {
            get
            {
                return m_newFilePath;
            }
            set
            {
                bool changed = !Object.Equals(m_newFilePath, value);
                m_newFilePath = value;
                if (changed)
                {
                    NotifyPropertyChanged("NewFilePath");
                }
            }
        }
        [DefaultValue(true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool Enabled
        {
            get
            {
                return m_enabled;
            }
            set
            {
                bool changed = !Object.Equals(m_enabled, value);
                m_enabled = value;
                if (changed)
                {
                    NotifyPropertyChanged("Enabled");
                }
            }
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public virtual ObservableCollection<OutputAction> Actions
        {
            get
            {
                return m_Actions;
            }
        }
        // Created on demand: the first read of a null or empty value generates and keeps a new
        // GUID, which then stays stable. The setter restores a stored value; assigning an empty
        // one produces a fresh GUID on the next read.
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string GUID
        {
            get
            {
                if (String.IsNullOrEmpty(m_GUID))
                {
                    m_GUID = Guid.NewGuid().ToString();
                }
                return m_GUID;
            }
            set
            {
                m_GUID = value;
            }
        }
        #endregion

        #region IOutput Members
        // Always reports CADDrawing, and assignments are ignored.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual OutputType OutputType
        {
            get
            {
                return OutputType.CADDrawing;
            }
            set { }
        }
        #endregion
        #region IHierarchicalObject Members
        // Resolves through ParentOutput, so it is null while the drawing has no parent.
        public IHierarchicalObject RootParent
        {
            get { return this.ParentConfigurator; }
        }
        public INotifyChildrenChanged HierarchicalChildren
        {
            get { return this.OutputFields; }
        }
        #endregion
        #region ITreeviewInterop Members
        // Both getter and setter go through ParentOutput. The setter accepts null, an object whose
        // direct base type is OutputCAD3D, or a type with no base type. Anything else fails a
        // debug assertion and leaves the parent unchanged.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ITreeviewInterop Parent
        {
            get
            {
                return ParentOutput;
            }
            set
            {
                if (!(value == null || value.GetType().BaseType == null || value.GetType().BaseType.Equals(typeof(OutputCAD3D))))
                {
                    Debug.Assert(false, "trying to set the treeview parent of an output to something other than an OutputCAD3D");
                    return;
                }
                ParentOutput = (OutputCAD3D)value;
            }
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public object Children
        {
            get { return this.OutputFields; }
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public object Children2
        {
            get { return this.OutputFields; }
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual System.Windows.Media.ImageSource TreeViewIconSource
        {
            get { return UtilityFunctions.GetImageFromConfigurator(null, "SWDRG.gif", 16); }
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

        private bool m_largeEditMode;

        // After notifying, passes the new value on to the tree parent when there is one.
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

        /// <summary>
        /// this method is called when the user attempts to delete this object in the tree
        /// </summary>
        /// <returns>return false to cancel the deletion</returns>
        public bool BeforeDelete()
        {
            return true;
        }
        // Another drawing is a sibling drop target (NextTo), and a 3D CAD output takes the drawing
        // as a child (Into). Null or any other node rejects the drop.
        public TreeviewDragTypeEnum ValidateTarget(ITreeviewInterop Target)
        {
            if (Target == null)
            {
                return TreeviewDragTypeEnum.None;
            }
            if (Target as CADDrawing != null)
            {
                return TreeviewDragTypeEnum.NextTo;
            }
            if (Target as OutputCAD3D != null)
            {
                return TreeviewDragTypeEnum.Into;
            }
            return TreeviewDragTypeEnum.None;
        }
        // Moves this drawing to the target's parent if they differ, then reorders the parent's
        // CADDrawings so it lands just before the target, which must be a drawing in that list.
        // Moving down needs one less index because removing this drawing shifts the target up. At
        // index 1 with the target at 3, the new index is 2; at index 4 with the target at 2, it is
        // 2. Already at 1 before a target at 2, nothing moves.
        public void MoveAbove(ITreeviewInterop target)
        {
            if (this.Parent != null && target != null && target.Parent != null)
            {
                if (!this.Parent.Equals(target.Parent))
                {
                    this.Parent = target.Parent;
                }
                System.Diagnostics.Debug.Assert(this.Parent.Equals(target.Parent), "parents should be the same");
                if (this.Parent.Equals(target.Parent))
                {
                    int myIndex = this.ParentOutput.CADDrawings.IndexOf(this);
                    int targetIndex = this.ParentOutput.CADDrawings.IndexOf((CADDrawing)target);
                    int newIndex = 0;
                    if (myIndex < targetIndex)
                    {
                        newIndex = targetIndex - 1;
                    }
                    else
                    {
                        newIndex = targetIndex;
                    }
                    if (newIndex != myIndex)
                    {
                        this.ParentOutput.CADDrawings.Move(myIndex, newIndex);
                    }
                }
            }
        }

        // Builds a fresh menu on every call, allowing delete and leaving out copy, cut and paste.
        // It adds two extra items: one that opens the field-capture window, and an add submenu
        // with a view entry and a sheet entry.
        public virtual ContextMenuClass GetContextMenuInfo()
        {
            ContextMenuClass myClass = new ContextMenuClass();
            myClass.AllowMenu = true;
            myClass.IncludeCopyCut = false;
            myClass.IncludePaste = false;
            myClass.IncludeDelete = true;
            MenuItem captureMI = new MenuItem();
            captureMI.Header = Properties.Resources.CaptureDrawingFields;
            captureMI.Click += new RoutedEventHandler(CaptureDrawingFieldsMenuItemClicked);
            MenuItem addFieldMI = new MenuItem();
            addFieldMI.Header = Properties.Resources.AddOutputField;
            MenuItem addViewMI = new MenuItem();
            addViewMI.Header = Properties.Resources.CADDrawingView;
            addViewMI.Click += new RoutedEventHandler(addCADDrawingViewMenuItem_Click);
            addFieldMI.Items.Add(addViewMI);
            MenuItem addSheetMI = new MenuItem();
            addSheetMI.Header = Properties.Resources.CADDrawingSheet;
            addSheetMI.Click += new RoutedEventHandler(addCADDrawingSheetMenuItem_Click);
            addFieldMI.Items.Add(addSheetMI);
            myClass.ExtraContextItems.Add(captureMI);
            myClass.ExtraContextItems.Add(addFieldMI);
            return myClass;
        }
        // Returns the same menu as GetContextMenuInfo.
        public virtual ContextMenuClass GetContextMenuInfo2()
        {
            return GetContextMenuInfo();
        }
        // Creates a sheet with this drawing as its owner and an empty name.
        void addCADDrawingSheetMenuItem_Click(object sender, RoutedEventArgs e)
        {
            CADDrawingSheet view = new CADDrawingSheet((IOutput)this, "");
        }
        void addCADDrawingViewMenuItem_Click(object sender, RoutedEventArgs e)
        {
            CADDrawingView view = new CADDrawingView(this, "");
        }
        // Picks the CAD utilities from the concrete parent type: SolidWorks for OutputSW, Inventor
        // for OutputInventor. A missing parent or any other parent type fails a debug assertion
        // and returns without opening anything. The selection window is shown modally and kept on
        // top.
        void CaptureDrawingFieldsMenuItemClicked(object sender, RoutedEventArgs e)
        {
            System.Diagnostics.Debug.Assert(ParentOutput != null);
            if (ParentOutput == null)
            {
                return;
            }
            I3DCADUtilities utilities = null;
            if (ParentOutput is OutputSW)
            {
                utilities = new SWUtilities();
            }
            else if (ParentOutput is OutputInventor)
            {
                utilities = new InventorUtilities();
            }
            else
            {
                System.Diagnostics.Debug.Assert(false);
                return;
            }
            CADFieldSelectWindow selectWin = new CADFieldSelectWindow(this.ParentConfigurator, this, utilities);
            selectWin.Topmost = true;
            selectWin.ShowDialog();
        }
        // Always fails a debug assertion and returns null, so callers never receive a copy.
        public ITreeviewInterop Clone(ITreeviewInterop newParent)
        {
            System.Diagnostics.Debug.Assert(false, "Cannot clone CADDrawings");
            return null;

        }

        #endregion



        #region ICodeOwner Members

        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set { m_codeLineEnd = value; NotifyPropertyChanged("CodeLineEnd"); }
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(-1)]
        public virtual int CodeLineStart
        {
            get { return m_codeLineStart; }
            set { m_codeLineStart = value; NotifyPropertyChanged("CodeLineStart"); }
        }
        // Always null: no other owner supplies rule events for a drawing.
        public ICodeOwner IncludeRuleEventsFrom
        {
            get
            {
                return null;
            }
        }
        #endregion

        #region SaveAs Extension Members

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public ObservableCollection<SaveAsExtension> SaveAsExtensions
        {
            // Rebuilds the collection when loading left it null, so callers never see null.
            get
            {
                if (m_saveAsExtensions == null)
                {
                    m_saveAsExtensions = new ObservableCollection<SaveAsExtension>();
                }
                return m_saveAsExtensions;
            }
            set
            {
                m_saveAsExtensions = value;
                NotifyPropertyChanged("SaveAsExtensions");
            }
        }

        // Appends the standard drawing save-as entries without clearing first, so each call adds
        // another full set.
        public void AddSaveAsExtensions()
        {
            foreach (SaveAsExtension extension in FileExtensions.GetSWDWGSaveAsExtensions())
            {
                this.SaveAsExtensions.Add(extension);
            }
        }
        // Accepts the extension with or without a leading dot and matches it ignoring case, so
        // "pdf" becomes ".pdf" and matches an entry ".PDF". Every matching entry is updated, an
        // extension with no entry changes nothing, and a null extension throws at StartsWith.
        public void SetSaveAsExtension(string extension, bool save)
        {
            if (!extension.StartsWith("."))
            {
                extension = "." + extension;
            }
            foreach (SaveAsExtension saveas in SaveAsExtensions)
            {
                if (saveas.Extension.ToLower() == extension.ToLower())
                {
                    saveas.Save = save;
                }
            }
        }
        #endregion

        #region Private Properties

        // Derived from ParentOutput and null without a parent; assignments are ignored.
        public ConfiguratorProject ParentConfigurator
        {
            get
            {
                if (this.ParentOutput != null)
                {
                    return this.ParentOutput.ParentConfigurator;
                }
                return null;
            }
            set
            { }
        }
        // On a real change, the drawing leaves the old parent's CADDrawings and joins the new
        // parent's list if it is not already there. Assigning the same parent changes no list but
        // still raises PropertyChanged.
        public OutputCAD3D ParentOutput
        {
            get
            {
                return m_parentOutput;
            }
            set
            {
                bool changed = !Object.Equals(m_parentOutput, value);
                if (changed)
                {
                    if (this.ParentOutput != null)
                    {
                        if (this.ParentOutput.CADDrawings.Contains(this))
                        {
                            this.ParentOutput.CADDrawings.Remove(this);
                        }
                    }
                }
                m_parentOutput = value;
                if (changed && value != null && (!value.CADDrawings.Contains(this)))
                {
                    value.CADDrawings.Add(this);
                }
                NotifyPropertyChanged("ParentOutput");
            } 
        }
        private OutputCAD3D m_parentOutput;

        // These flags only record the choice; setting one later does not switch the matching
        // SaveAsExtensions entry.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(false)]
        [System.ComponentModel.Browsable(false)]
        public bool PDF
        {
            get
            {
                return m_pdf;
            }
            set
            {
                m_pdf = value;
                NotifyPropertyChanged("PDF");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [DefaultValue(false)]
        [System.ComponentModel.Browsable(false)]
        public bool DWG
        {
            get
            {
                return m_dwg;
            }
            set
            {
                m_dwg = value;
                NotifyPropertyChanged("DWG");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(false)]
        [System.ComponentModel.Browsable(false)]
        public bool DXF
        {
            get
            {
                return m_dxf;
            }
            set
            {
                m_dxf = value;
                NotifyPropertyChanged("DXF");
            }
        }

        #endregion

        #region INamedObject Members

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue("")]
        public virtual string Name
        {
            get { return (string)GetValue(NameProperty); }
            set { SetValue(NameProperty, value); }
        }
        // Forwards the dependency-property change as a PropertyChanged for "Name".
        private static void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            CADDrawing newObject = (CADDrawing)obj;
            newObject.NotifyPropertyChanged(NameProperty);
        }
        // When a parent configurator exists, the requested name goes to GetUniqueName together
        // with this drawing; otherwise it is kept as given.
        private static string NamePropertyCoerce(DependencyObject sender, object value)
        {
            CADDrawing child = (CADDrawing)sender;
            if (child.ParentConfigurator != null)
            {
                return child.ParentConfigurator.GetUniqueName((string)value, child);
            }
            return (string)value;
        }
        // The default is an empty name. Every assignment is coerced first and then reported
        // through the change callback.
        public static readonly DependencyProperty NameProperty = DependencyProperty.Register(
           "Name", typeof(string), typeof(CADDrawing),
           new FrameworkPropertyMetadata("", new PropertyChangedCallback(NamePropertyChanged), new CoerceValueCallback(NamePropertyCoerce)));

        #endregion

        // Always true, and assignments are ignored.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool UserDefined
        {
            get
            {
                return true;
            }
            set
            {
            }
        }
        // A new drawing starts out watched.
        private bool m_isWatched = true;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get { return m_isWatched; }
            set
            {
                bool changed = !Object.Equals(m_isWatched, value);
                m_isWatched = value;
                if (changed)
                {
                    NotifyPropertyChanged("IsWatched");
                }
            }
        }
    }
}
