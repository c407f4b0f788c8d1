/*
 * Defines output fields, which hold values sent out to a spreadsheet cell (text) or a CAD
 * dimension (double), and a comparer that orders reflected properties by name. A field joins its
 * output's OutputFields collection when ParentOutput is set, and that link is also how it reaches
 * the ConfiguratorProject. The project gives the field a unique name and lists the input fields it
 * can bind to. Picking a binding in BindToField writes ValueRuleCode text, and that code reaches
 * project files only in encoded form through EncodedValueRuleCode. The tree view members let a
 * field be dragged among sibling output fields.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Diagnostics;
using System.Xml.Serialization;
using System.ComponentModel;
using System.Collections.ObjectModel;
using System.Windows;
using System.Windows.Media;

namespace Engine
{
    /// <summary>
    /// Summary description for OutputField.
    /// </summary>
    public abstract class GenericOutputField<T> : GenericField<T>, IGenericOutputField
    {
        #region Static Fields

        /// <summary>
        /// Defaults to an empty string. The change callback raises notifications for both the raw
        /// and the encoded property, so bindings on either form refresh together.
        /// </summary>
        public static readonly DependencyProperty ValueRuleCodeProperty =
            DependencyProperty.Register("ValueRuleCode", typeof(string), typeof(GenericOutputField<T>),
            new PropertyMetadata("", ValueRuleCodePropertyChanged));

        /// <summary>
        /// Hides the base NameProperty with its own registration, so every assignment to Name runs
        /// NamePropertyCoerce. That coercion only changes a name once a configurator can be reached
        /// through ParentOutput.
        /// </summary>
        public new static readonly DependencyProperty NameProperty =
            DependencyProperty.Register("Name", typeof(string), typeof(GenericOutputField<T>),
             new FrameworkPropertyMetadata("", NamePropertyChanged, NamePropertyCoerce));

        #endregion

        #region Instance Fields

        /// <summary>
        /// Backs FullName; ExcelCellField exposes the same storage as Address.
        /// </summary>
        private string m_fullName = "";

        /// <summary>
        /// The parent Output
        /// </summary>
        private IOutput m_parentOutput;
        /// <summary>
        /// Starts at the None entry, so a new field is unbound and has no generated rule code.
        /// </summary>
        private string m_bindToField = Properties.Resources.None;
        /// <summary>
        /// Reused by InputFieldsICanBindTo, which clears it on every read.
        /// </summary>
        private ObservableCollection<string> m_inputFieldsICanBindTo;
        private bool m_largeEditMode;
        private bool m_isSelected = false;
        private bool m_isExpanded = true;
        /// <summary>
        /// Both line markers use -1 to mean no position is set; they are excluded from files.
        /// </summary>
        private int m_codeLineEnd = -1;
        private int m_codeLineStart = -1;

        #endregion // Instance Fields

        #region Constructors

        /// <summary>
        /// Name is set while no parent exists, so it is stored uncoerced. The ParentOutput setter
        /// then reassigns Name, and at that point it is made unique against the configurator. The
        /// field type is stored after the parent.
        /// </summary>
        public GenericOutputField(IOutput parentOutput, FieldTypeEnum fieldType, string name)
        {
            Name = name;
            Debug.Assert(parentOutput != null);
            ParentOutput = parentOutput;
            FieldType = fieldType;
            Intialize();
        }


        /// <summary>
        /// Leaves the parent, name and field type unset; it only hooks up value coercion.
        /// </summary>
        protected GenericOutputField()
        {
            Intialize();
        }

        #endregion // Constructors

        #region Public Instance Properties

        [XmlIgnore]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IOutput ParentOutput
        {
            get { return m_parentOutput; }
            set
            {
                // Compares against the old parent so that the field is detached from the old
                // OutputFields list and attached to the new one only on a real change. Assigning
                // the same parent again never adds a duplicate entry.
                bool changed = ! object.Equals(m_parentOutput, value);
                if (changed)
                {
                    if (ParentOutput != null)
                    {
                        if (ParentOutput.OutputFields.Contains(this))
                        {
                            ParentOutput.OutputFields.Remove(this);
                        }
                    }
                }
                m_parentOutput = value;
                // Setting null detaches the field and leaves it with no parent. The notification
                // below is raised even when nothing changed.
                if (changed && value != null)
                {
                    // Assigning Name to itself reruns NamePropertyCoerce, now against the new
                    // parent's configurator. A name that clashes there is replaced with a unique
                    // one before the field is added to the list.
                    Name = Name;
                    value.OutputFields.Add(this);
                }
                NotifyPropertyChanged("ParentOutput");
            }
        }


        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [IncludeWhenNotUserDefined]
        public string FullName
        {
            get { return m_fullName; }
            set
            {
                m_fullName = value;
                NotifyPropertyChanged("FullName");
            }
        }


        [XmlIgnore]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual ImageSource Icon
        {
            // The base field has no icon; ExcelCellField and CADDimensionField override this.
            get
            {
                return null;
            }
        }


        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [XmlIgnore]
        public virtual ImageSource LargeIcon
        {
            get
            {
                return null;
            }
        }


        [XmlIgnore]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfiguratorProject ParentConfigurator
        {
            get
            {
                ConfiguratorProject configurator;
                // Reached only through the parent output, so a detached field has no configurator.
                // In that case naming and binding lists fall back to their no-configurator paths.
                if (ParentOutput != null)
                {
                    configurator = ParentOutput.ParentConfigurator;
                }
                else
                {
                    configurator = null;
                }
                return configurator;
            }
        }


        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [XmlIgnore]
        public ObservableCollection<string> InputFieldsICanBindTo
        {
            // Builds the choices for BindToField. A string field can bind to any input field on
            // any page or group, because its rule reads the text form. Other fields accept only
            // inputs whose DataType equals their own. None and CustomRule are always appended
            // last. For example, with input fields Width (numeric) and Label (text), an
            // ExcelCellField lists Width, Label, None, CustomRule. A CADDimensionField whose
            // DataType matches Width lists Width, None, CustomRule.
            get
            {
                if (m_inputFieldsICanBindTo == null)
                {
                    m_inputFieldsICanBindTo = new ObservableCollection<string>();
                }
                m_inputFieldsICanBindTo.Clear();
                if (ParentConfigurator == null)
                {
                    // Without a configurator this returns the cleared cache: an empty list without
                    // even the None or CustomRule entries.
                    return m_inputFieldsICanBindTo;
                }
                IEnumerable<string> names = null;
                if (typeof(T) == typeof(System.String))
                {
                    names = from p in ParentConfigurator.Pages
                            from g in p.Groups
                            from f in g.Fields
                            select f.Name;
                }
                else
                {
                    names = from p in ParentConfigurator.Pages
                            from g in p.Groups
                            from f in g.Fields
                            where object.Equals(f.DataType, DataType)
                            select f.Name;

                }

                // The list returned here is a new collection each time, not the cached
                // m_inputFieldsICanBindTo.
                ObservableCollection<string> fieldNames = new ObservableCollection<string>();
                foreach (string name in names)
                {
                    fieldNames.Add(name);
                }
                fieldNames.Add(Properties.Resources.None);
                fieldNames.Add(Properties.Resources.CustomRule);
                return fieldNames;
            }
        }


        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbc)]
        public string BindToField
        {
            get { return m_bindToField; }
            set
            {
                // There are three outcomes. An empty value or None clears the rule code. Any field
                // name other than CustomRule generates a one-line rule. CustomRule itself leaves
                // the existing code untouched so it can be edited by hand.
                Boolean bindToFieldChanged = ! object.Equals(BindToField, value);
                if (bindToFieldChanged && string.IsNullOrEmpty(value))
                {
                    ValueRuleCode = "";
                }
                else if (bindToFieldChanged && value == Properties.Resources.None)
                {
                    ValueRuleCode = "";
                }
                else if (bindToFieldChanged && (value != Properties.Resources.CustomRule) &&
                  (value != Properties.Resources.None))
                {
                    // Leaving a non-empty custom rule for a field binding would overwrite that
                    // code. For the one owning application checked here, and outside project
                    // initialization, the user is asked to confirm. Cancel returns before
                    // m_bindToField changes, so both the binding and the custom code are kept.
                    if ((this.ParentConfigurator != null) &&
                        ParentConfigurator.OwningApp == FileExtensions.KBAppEnum.SWAddIn &&
                        (ParentConfigurator.Initializing == false) && (!String.IsNullOrEmpty(ValueRuleCode)) &&
                        (BindToField == Properties.Resources.CustomRule))
                    {
                        CustomMessageBox.CustomMessageBoxIconEnum iconEnum = CustomMessageBox.CustomMessageBoxIconEnum.Question;
                        CustomMessageBox box = new CustomMessageBox(Properties.Resources.DeleteCustomRule, Properties.Resources.AppName,
                            iconEnum, new string[] {Properties.Resources.OK, Properties.Resources.Cancel}, null);

                        string result = box.ShowDialog();
                        if (result == Properties.Resources.Cancel)
                        {
                            return;
                        }
                    }

                    object proposedValue = value;

                    if (typeof(T) == typeof(System.String))
                    {
                        // Binding a string field to Width yields the code "Return
                        // Width.ValueAsText". A numeric field bound to Width yields "Return
                        // Width.Value".
                        ValueRuleCode = "Return " + proposedValue + ".ValueAsText";
                    }
                    else
                    {
                        ValueRuleCode = "Return " + proposedValue + ".Value";
                    }
                }
                // Stored and notified even when the value is unchanged or is CustomRule.
                m_bindToField = value;
                NotifyPropertyChanged("BindToField");
            }
        }


        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [RuleFunction("ValueRule", "ValueRuleName", "", "DataType", "RuleFunctionOutputFieldValue", "OKtoAddValueRule", true)]
        public string ValueRuleCode
        {
            get
            {
                // Excluded from files directly; the text is saved and restored through
                // EncodedValueRuleCode.
                return (string)GetValue(ValueRuleCodeProperty);
            }
            set { SetValue(ValueRuleCodeProperty, value); }
        }

        static private void ValueRuleCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            GenericOutputField<T> parent = (GenericOutputField<T>)obj;

            parent.NotifyPropertyChanged("ValueRuleCode");
            parent.NotifyPropertyChanged("EncodedValueRuleCode");
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public virtual string EncodedValueRuleCode
        {
            get
            {
                // Files hold the encoded form. Reading encodes the current code, and writing
                // decodes the stored text back into ValueRuleCode. That assignment also fires
                // ValueRuleCodePropertyChanged, so both notifications are raised once from the
                // callback and once more below.
                return UtilityFunctions.EncodeString(ValueRuleCode);
            }
            set
            {
                ValueRuleCode = UtilityFunctions.DecodeString(value);
                NotifyPropertyChanged("EncodedValueRuleCode");
            }
        }


        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string ValueRuleName
        {
            get
            {
                // Follows the current, possibly coerced, Name. A field named Depth gives
                // Depth_ValueRule, and renaming the field renames its rule.
                return Name + "_ValueRule";
            }
        }


        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool OKtoAddValueRule
        {
            get
            {
                // True only when rule code exists, so a field with no binding and no custom code
                // reports nothing to add.
                return !string.IsNullOrEmpty(ValueRuleCode);
            }
        }

        #region ITreeviewInterop Members


        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [XmlIgnore]
        public ITreeviewInterop Parent
        {
            get
            {
                return ParentOutput;
            }
            set
            {
                // A rejected value asserts in debug builds and returns without touching the
                // parent. An accepted value is cast to IOutput and routed through ParentOutput,
                // so OutputFields membership moves with it; null detaches the field.
                bool notJustDoingAnAsssert = value == null || value is IOutput;
                if (!notJustDoingAnAsssert)
                {
                    Debug.Assert(false, "trying to set the treeview parent of an Output to something other than an Output");
                    return;
                }
                else
                {
                    ParentOutput = (IOutput)value;
                }
            }
        }

        [XmlIgnore]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public object Children
        {
            // Output fields are leaves in the tree view, so both child lists are null.
            get
            {
                return null;
            }
        }


        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [XmlIgnore]
        public object Children2
        {
            get
            {
                return null;
            }
        }

        [XmlIgnore]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual ImageSource TreeViewIconSource
        {
            get
            {
                return null;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [XmlIgnore]
        public bool IsSelected
        {
            get { return m_isSelected; }
            set
            {
                m_isSelected = value;
                NotifyPropertyChanged("IsSelected");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [XmlIgnore]
        public bool IsExpanded
        {
            get { return m_isExpanded; }
            set
            {
                m_isExpanded = value;
                NotifyPropertyChanged("IsExpanded");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        [XmlIgnore]
        public bool LargeEditMode
        {
            get { return m_largeEditMode; }
            set
            {
                m_largeEditMode = value;
                NotifyPropertyChanged("LargeEditMode");
                // The edit mode is pushed up to the tree parent as well, which may pass it further
                // up the hierarchy.
                if (Parent != null)
                {
                    Parent.LargeEditMode = value;
                }
            }
        }


        public bool BeforeDelete()
        {
            // Deletion is never vetoed by the field itself.
            return true;
        }

        /// <summary>
        /// Only another output field is a valid drop target, and the dragged field is placed next
        /// to it. Null or any other node refuses the drop.
        /// </summary>
        public TreeviewDragTypeEnum ValidateTarget(ITreeviewInterop Target)
        {
            TreeviewDragTypeEnum dragType;
            if (Target == null)
            {
                dragType = TreeviewDragTypeEnum.None;
            }
            else
            {
                if ((Target as IGenericOutputField) != null)
                {
                    dragType = TreeviewDragTypeEnum.NextTo;
                }
                else
                {
                    dragType = TreeviewDragTypeEnum.None;
                }
            }
            return dragType;
        }

        public void MoveAbove(ITreeviewInterop target)
        {
            // Nothing happens unless both this field and the target have parents. When the parents
            // differ, the field is first moved under the target's parent, which appends it to that
            // parent's list. The index math then works within that one list.
            if (Parent != null && target != null && target.Parent != null)
            {
                if (!(Parent.Equals(target.Parent)))
                {
                    Parent = target.Parent;
                }
                Debug.Assert(Parent.Equals(target.Parent), "parents should be the same");
                // Reached in release builds when the Parent setter refused the move; the method
                // then leaves the order as it is.
                if (!(Parent.Equals(target.Parent)))
                {
                    return;
                }
                int beginIndx = ParentOutput.OutputFields.IndexOf(this);
                int endIndx = ParentOutput.OutputFields.IndexOf((IGenericOutputField)target);
                int newIndex = 0;
                // Move removes the item first, so a target further down shifts up by one. In
                // [A,B,C,D], moving A above C gives begin 0, end 2, new index 1, and the result is
                // [B,A,C,D]. Moving D above B gives begin 3, end 1, new index 1, and the result is
                // [A,D,B,C].
                if (beginIndx < endIndx)
                {
                    newIndex = endIndx - 1;
                }
                else
                {
                    newIndex = endIndx;
                }
                // Equal indexes mean the field already sits directly above the target; for example
                // B above C gives new index 1, so nothing moves.
                if (newIndex != beginIndx)
                {
                    ParentOutput.OutputFields.Move(beginIndx, newIndex);
                }
            }
        }

        /// <summary>
        /// Sets what context menu items to appear in which lists (if any) for this object
        /// </summary>
        /// <returns>AllowMenu = false to prevent a context menu coming up, Text lines wil be context menu items in the matching list
        /// if the menu item is selected</returns>
        public virtual ContextMenuClass GetContextMenuInfo()
        {
            // Offers Delete but no copy, cut or paste.
            ContextMenuClass c = new ContextMenuClass();
            c.AllowMenu = true;
            c.IncludeCopyCut = false;
            c.IncludePaste = false;
            c.IncludeDelete = true;
            return c;

        }

        /// <summary>
        /// Sets what context menu items to appear in which lists (if any) for this object
        /// </summary>
        /// <returns>AllowMenu = false to prevent a context menu coming up, Text lines wil be context menu items in the matching list
        /// if the menu item is selected</returns>
        public virtual ContextMenuClass GetContextMenuInfo2()
        {
            // Reuses GetContextMenuInfo, so a subclass override of that method also shapes this
            // second menu.
            return GetContextMenuInfo();

        }

        public ITreeviewInterop Clone(ITreeviewInterop newParent)
        {
            // Cloning is refused: debug builds assert and callers always receive null.
            Debug.Assert(false, "Cannot clone OutputField");
            return null;
        }
        #endregion // ITreeviewInterop Members

        #region IHierarchicalObject Members

        [XmlIgnore]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IHierarchicalObject RootParent
        {
            get
            {
                // The root is the configurator, so a detached field has no root.
                return ParentConfigurator;
            }
        }


        [XmlIgnore]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public INotifyChildrenChanged HierarchicalChildren
        {
            get
            {
                // No hierarchical children are ever exposed.
                return null;
            }
        }

        [XmlIgnore]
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


        [XmlIgnore]
        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineStart
        {
            get { return m_codeLineStart; }
            set
            {
                m_codeLineStart = value;
                NotifyPropertyChanged("CodeLineStart");
            }
        }

        #endregion

        #region ICodeOwner Members

        [XmlIgnore]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ICodeOwner IncludeRuleEventsFrom
        {
            // No other code owner's rule events are included.
            get { return null; }
        }

        #endregion

        #endregion // Public Instance Members

        #region Protected Instance Members

        /// <summary>
        /// Both constructors call this, so every instance casts proposed values to T before they
        /// are stored.
        /// </summary>
        private void Intialize()
        {
            CoerceValueRequest += GenericOutputField_CoerceValueRequest;
        }

        private object GenericOutputField_CoerceValueRequest(object proposedValue)
        {
            // Casts with the InputField kind whatever this field's own FieldType is.
            return UtilityFunctions.PerformTypeCast(proposedValue, typeof(T), FieldTypeEnum.InputField);
        }
        #endregion // Protected Instance Members


        #region Properties

        #region Name

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [IncludeWhenNotUserDefined]
        public override string Name
        {
            get
            {
                return (string)GetValue(NameProperty);
            }
            set { SetValue(NameProperty, value); }
        }

        static private void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            GenericOutputField<T> parent = (GenericOutputField<T>)obj;

            parent.NotifyPropertyChanged("Name");
        }

        /// <summary>
        /// With a configurator, GetUniqueName decides the final name and is given the field itself.
        /// Without one, the value passes through unchanged. The result also decides ValueRuleName.
        /// </summary>
        static private string NamePropertyCoerce(DependencyObject sender, object value)
        {
            GenericOutputField<T> field = (GenericOutputField<T>)sender;
            string stringVal;
            if (field.ParentConfigurator != null)
            {
                stringVal = field.ParentConfigurator.GetUniqueName((string)value, field);
            }
            else
            {
                stringVal = (string)value;
            }
            return stringVal;
        }

        #endregion // Name

        #endregion // Properties
    }


    /// <summary>
    /// A string-valued output whose FullName holds the cell address, with the sheet stored
    /// separately.
    /// </summary>
    [Serializable]
    public class ExcelCellField : GenericOutputField<System.String>
    {
        #region instance fields

        private String m_sheetName;


        #endregion

        #region constructors

        public ExcelCellField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.ExcelCellField, name)
        {
        }
        public ExcelCellField()
            : base()
        {
        }
        #endregion // constructors

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource Icon
        {
            get
            {
                ImageSource icon;

                // The icon is only loaded once the field is attached to a configurator; before
                // that it is null.
                if (this.ParentConfigurator != null)
                {
                    icon = UtilityFunctions.GetImageFromConfigurator(null, "EXCEL_CELL.png");
                }
                else
                {
                    icon = null;
                }

                return icon;
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public String Address
        {
            // Shares storage with FullName, so setting either one changes the other. Setting
            // Address raises both notifications, but only FullName is written to files.
            get { return this.FullName; }
            set
            {
                this.FullName = value;
                NotifyPropertyChanged("Address");
            }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String SheetName
        {
            // Saved to files; no default is set, so it starts as null.
            get { return m_sheetName; }
            set
            {
                m_sheetName = value;
                NotifyPropertyChanged("SheetName");
            }
        }

        public bool IsNumber()
        {
            // Numeric when UtilityFunctions.IsItNumeric accepts the current Value.
            return UtilityFunctions.IsItNumeric(this.Value);
        }

        public bool IsFormula()
        {
            // Checks the first character of the typed value, so a value starting with "=" counts
            // as a formula. An empty value gives false because Left returns an empty string.
            return Microsoft.VisualBasic.Strings.Left(this.ValueAsType, 1) == "=";
        }
    }

    /// <summary>
    /// A double-valued output carrying a drawing mark and an expression, both saved to files.
    /// </summary>
    public class CADDimensionField : GenericOutputField<Double>
    {
        /// <summary>
        /// Used stays false until MarkedForDrawing is assigned. Assigning true over true still sets
        /// it, which separates an explicit choice from the default.
        /// </summary>
        private bool m_markedForDrawing = true;
        private bool m_markedForDrawingUsed = false;
        private string m_expression = "";

        public CADDimensionField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.CADDimensionField, name)
        {
        }
        public CADDimensionField()
        {
        }
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource Icon
        {
            get
            {
                ImageSource icon;

                if (this.ParentConfigurator != null)
                {
                    icon = UtilityFunctions.GetImageFromConfigurator(null, "XY.gif");
                }
                else
                {
                    icon = null;
                }

                return icon;
            }
        }

        #region Serialized Properties
        [DefaultValue(true)]
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public Boolean MarkedForDrawing
        {
            get { return this.m_markedForDrawing; }
            set
            {
                MarkedForDrawingUsed = true;
                this.m_markedForDrawing = value;
                NotifyPropertyChanged("MarkedForDrawing");
            }
        }

        [IncludeWhenNotUserDefined]
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool MarkedForDrawingUsed
        {
            get { return m_markedForDrawingUsed; }
            // Raises no property-changed notification, unlike the other setters.
            set
            {
                m_markedForDrawingUsed = value;
            }
        }
        [DefaultValue("")]
        [IncludeWhenNotUserDefined]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string Expression
        {
            get { return m_expression; }
            set
            {
                // Stored as given; this field does not parse or check it.
                m_expression = value;
                NotifyPropertyChanged("Expression");
            }
        }
        #endregion
    }

    /// <summary>
    /// Orders reflected properties by name, for example Address before Name. Each argument must be
    /// a PropertyInfo, or the cast throws InvalidCastException.
    /// </summary>
    public class NameComparer : System.Collections.IComparer
    {
        public int Compare(object x, object y)
        {
            System.Reflection.PropertyInfo px = (System.Reflection.PropertyInfo)x;
            System.Reflection.PropertyInfo py = (System.Reflection.PropertyInfo)y;
            int retVal;

            // TextCompare false selects binary comparison, so uppercase letters sort before
            // lowercase: Zeta comes before alpha.
            if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(px.Name, py.Name, false) > 0)
            {
                retVal = 1;
            }
            else if (Microsoft.VisualBasic.CompilerServices.Operators.CompareString(px.Name, py.Name, false) < 0)
            {
                retVal = -1;
            }
            else if (px.Name == py.Name)
            {
                retVal = 0;
            }

            else
            {
                retVal = 0;
            }

            return retVal;
        }
    }
}
