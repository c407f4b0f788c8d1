/*
 * Represents one named action in an output whose user-written rule code runs when RaiseRunEvent
 * fires the Run event. The action belongs to a single IOutput: assigning ParentOutput moves it
 * between the outputs' Actions lists, and the owning configurator is reached only through that
 * parent, so naming, tree placement and the root lookup all need the parent set first. Rule code
 * lives in the RunCode dependency property but is saved only in its encoded form. Changes are
 * reported through a PropertyChanged event whose subscriptions are locked, so tree views and
 * editors can refresh.
 */
using System;
using System.ComponentModel;
using System.Windows;
using System.Xml.Serialization;
using System.Diagnostics;
using System.Collections.Generic;
using System.Windows.Media;

namespace Engine
{
    [KBObject(true, true, false, new string[] { "ParentOutput", "Name" }, "", "", "")]
    public class OutputAction : DependencyObject, ITreeviewInterop, IHierarchicalObject, ICodeOwner, IKBObject, INotifyPropertyChanged, INamedObject
    {
        #region Property Changed Handler

        // Backing delegate for PropertyChanged; the explicit add and remove accessors below guard
        // every change to it.
        private event PropertyChangedEventHandler m_PropertyChanged;

        public event PropertyChangedEventHandler PropertyChanged
        {
            // Combine and Remove run under a lock on this instance, so two threads subscribing at
            // once cannot drop each other's handler.
            add { lock (this) m_PropertyChanged = (PropertyChangedEventHandler)Delegate.Combine(m_PropertyChanged, value); }
            remove { lock (this) m_PropertyChanged = (PropertyChangedEventHandler)Delegate.Remove(m_PropertyChanged, value); }
        }

        // Raises PropertyChanged for the given name and does nothing when no handler is attached;
        // both the dependency property callbacks and the plain field setters report through here.
        public  void NotifyPropertyChanged(string propertyName)
        {
            if (m_PropertyChanged != null)
            {
                m_PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }

        #endregion

        #region RunCode Property

        // Defaults to the empty string; the change callback reports both RunCode and
        // EncodedRunCode because the encoded view is computed from this value.
        public static readonly DependencyProperty RunCodeProperty = DependencyProperty.Register("RunCode", typeof(string), typeof(OutputAction), new PropertyMetadata("", new PropertyChangedCallback(RunCodePropertyChanged), null));

        // Rule code is attached to this event; the attribute marks it as a rule event and includes
        // it in kbcfg files.
        [RuleEvent("", "RuleEventRunDesc", true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.kbcfg)]
        public event RunEventHandler Run;

        // Not written to file directly; EncodedRunCode carries this text on save and load.
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public string RunCode
        {
            get { return (string)GetValue(RunCodeProperty); }
            set { SetValue(RunCodeProperty, value); }
        }

        private static void RunCodePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputAction self = (OutputAction)obj;
            self.NotifyPropertyChanged("RunCode");
            // EncodedRunCode has no storage of its own, so its listeners have to be told here
            // whenever RunCode changes.
            self.NotifyPropertyChanged("EncodedRunCode");
        }

        // Invokes the rule code attached to Run, if any. Any exception the rule throws is caught
        // and shown as a formatted error naming this action and the "Run" event, so a failing rule
        // never reaches the caller.
        public void RaiseRunEvent()
        {
            try
            {
                if (null != Run)
                {
                    Run();
                }
            }
            catch (Exception ex)
            {
                string message = String.Format(Properties.Resources.RuleError, Name, "Run", ex.Message);
                KBMessage.ShowError(message, new string[] { Properties.Resources.OK }, ex);
            }
        }

        // Saved form of RunCode: the getter encodes the current code on every read, and the setter
        // decodes into RunCode, which fires that property's own change callback. Clone copies code
        // through this pair.
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public virtual string EncodedRunCode
        {
            get { return UtilityFunctions.EncodeString(RunCode); }
            // Notifies again even when the decoded text equals the current RunCode and the
            // dependency property callback therefore did not fire.
            set { RunCode = UtilityFunctions.DecodeString(value); NotifyPropertyChanged("EncodedRunCode"); }
        }

        #endregion

        #region Name Property

        // The coerce callback means every assigned name passes through the configurator before it
        // is stored.
        public static readonly DependencyProperty NameProperty = DependencyProperty.Register("Name", typeof(string), typeof(OutputAction), new FrameworkPropertyMetadata("", new PropertyChangedCallback(NamePropertyChanged), new CoerceValueCallback(NamePropertyCoerce)));

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public virtual string Name
        {
            get { return (string)GetValue(NameProperty); }
            set { SetValue(NameProperty, value); }
        }

        private static void NamePropertyChanged(DependencyObject obj, DependencyPropertyChangedEventArgs e)
        {
            OutputAction self = (OutputAction)obj;
            self.NotifyPropertyChanged("Name");
        }

        // Passes the requested name to ParentConfigurator.GetUniqueName together with this action.
        // With no parent output there is no configurator and the value is kept as given, which is
        // why the constructor sets ParentOutput before Name.
        private static string NamePropertyCoerce(DependencyObject sender, object value)
        {
            OutputAction self = (OutputAction)sender;
            string strValue;

            if (self.ParentConfigurator != null)
            {
                strValue = self.ParentConfigurator.GetUniqueName((string)value, self);
            }
            else
            {
                strValue = (string)value;
            }

            return strValue;
        }

        #endregion

        #region ParentOutput Property

        private IOutput m_parentOutput;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public IOutput ParentOutput
        {
            get { return m_parentOutput; }
            // Keeps the parent's Actions list in step with this field. On a real change the action
            // is removed from the old parent's list (if it is there) and appended to the new one.
            // Assigning null only detaches it. The notification is raised even when the value did
            // not change.
            set 
            {
                bool changed = !Object.Equals(m_parentOutput, value);
                if (changed && (ParentOutput != null) && (ParentOutput.Actions.Contains(this)))
                {
                    ParentOutput.Actions.Remove(this);
                }

                m_parentOutput = value; 

                if (changed && (value != null))
                {
                    // Assigns the current name again so the coerce callback reruns against the new
                    // parent's configurator before the action joins the new list.
                    Name = Name;
                    value.Actions.Add(this);
                }

                NotifyPropertyChanged("ParentOutput");
            }
        }

        #endregion

        #region ParentConfigurator Property

        // Worked out from the parent output on each read, so it is null whenever the action is
        // detached.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ConfiguratorProject ParentConfigurator
        {
            get
            {
                ConfiguratorProject retValue;

                if (ParentOutput != null)
                {
                    retValue = ParentOutput.ParentConfigurator;
                }
                else
                {
                    retValue = null;
                }

                return retValue;
            }
        }

        #endregion

        #region LargeEditMode Property

        // Setting this also sets LargeEditMode on the tree parent, so the owning output mirrors
        // this action's edit mode.
        private bool m_largeEditMode;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool LargeEditMode
        {
            get { return m_largeEditMode; }
            set 
            { 
                m_largeEditMode = value;
                NotifyPropertyChanged("LargeEditMode");

                if (this.Parent != null)
                {
                    this.Parent.LargeEditMode = value;
                }
            }
        }

        #endregion
    
        #region Constructors

        // The parent must be assigned before the name, because NamePropertyCoerce can only reach a
        // configurator through ParentOutput. Assigning ParentOutput also appends this action to
        // the parent's Actions list.
        public OutputAction(IOutput parentOutput, string name)
        {
            Debug.Assert(parentOutput != null);
            ParentOutput = parentOutput;
            Name = name;
        }

        public OutputAction(IOutput parentOutput)
            :this(parentOutput, "")
        {

        }

        #endregion

        #region ICodeOwner Members

        // Start and end lines are -1 until assigned; their setters notify every time, even when
        // the value is the same.
        private int m_codeLineEnd = -1;

        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineEnd
        {
            get { return m_codeLineEnd; }
            set { m_codeLineEnd = value; NotifyPropertyChanged("CodeLineEnd"); }
        }

        private int m_codeLineStart = -1;

        [DefaultValue(-1)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public virtual int CodeLineStart
        {
            get { return m_codeLineStart; }
            set { m_codeLineStart = value; NotifyPropertyChanged("CodeLineStart"); }
        }

        // Always null. UserDefined below always reports true and ignores writes.
        public ICodeOwner IncludeRuleEventsFrom
        {
            get { return null; }
        }

        public bool UserDefined
        {
            get { return true; }
            set { }
        }

        // Starts as true and notifies only when the value actually changes.
        private bool m_isWatched = true;

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool IsWatched
        {
            get
            {
                return m_isWatched;
            }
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

        public delegate void RunEventHandler();
        #endregion

        #region ITreeviewInterop Members

        // The tree parent is the same object as ParentOutput. Only null or an IOutput is accepted;
        // anything else trips a debug assertion and otherwise leaves the parent unchanged.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ITreeviewInterop Parent
        {
            get { return ParentOutput; }
            set
            {
                bool valid = ((value == null) || (value as IOutput != null));
                if (!valid)
                {
                    Debug.Assert(false, "trying to set the treeview parent of an output action to something other than an output");
                }
                else
                {
                    ParentOutput = (IOutput)value;
                }
            }
        }

        // Actions are leaves in the tree, so both child collections are null.
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public object Children
        {
            get { return null; }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public object Children2
        {
            get { return null; }
        }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public ImageSource TreeViewIconSource
        {
            get
            {
                return UtilityFunctions.GetImageFromConfigurator(null, "ACTION.png", 16);
            }
        }

        bool m_isSelected = false;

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

        // Defaults to true; the setter notifies on every write.
        bool m_isExpanded = true;
    
            [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
            public bool IsExpanded
    	{
    		get { return m_isExpanded; }
    		set { m_isExpanded = value; NotifyPropertyChanged("IsExpanded"); }
    	}
    

        // Always allows deletion.
        public bool BeforeDelete()
        {
            return true;
        }

        // Drag-and-drop reorder that places this action directly before target. If the target sits
        // under another output, the action is first moved there through Parent, which also appends
        // it to that output's Actions. The destination is adjusted for the removal that Move
        // performs. With source 1 and target 4, removing index 1 shifts the target to 3, so the
        // action moves to 3. With source 4 and target 1 it moves to 1. The target is cast to
        // OutputAction to find its index.
        public void MoveAbove(ITreeviewInterop target)
        {
            if ((Parent != null) && (target != null) && (target.Parent != null))
            {
                if (!Parent.Equals(target.Parent))
                {
                    Parent = target.Parent;
                }

                Debug.Assert(Parent.Equals(target.Parent), "parents should be the same");

                if (Parent.Equals(target.Parent))
                {
                    int sourceIndex = ParentOutput.Actions.IndexOf(this);

                    int targetIndex = ParentOutput.Actions.IndexOf((OutputAction)target);

                    int destinationIndex = 0;

                    if (sourceIndex < targetIndex)
                    {
                        destinationIndex = targetIndex - 1;
                    }
                    else
                    {
                        destinationIndex = targetIndex;
                    }

                    // When the action already sits just above the target, destination equals
                    // source and nothing moves. For example, source 2 and target 3 give
                    // destination 2.
                    if (destinationIndex != sourceIndex)
                    {
                        ParentOutput.Actions.Move(sourceIndex, destinationIndex);
                    }
                }
            }
        }

        // Creates a copy under newParent with the same requested name, which the constructor's
        // coercion may change, and copies the rule code through its encoded form. Only the name
        // and code are copied; selection, watch and line-range state start at their defaults.
        public ITreeviewInterop Clone(ITreeviewInterop newParent)
        {
            OutputAction retValue = new OutputAction((IOutput)newParent, Name);
            retValue.EncodedRunCode = EncodedRunCode;
            return retValue;
        }

        // Drop rules: dropping onto another action (exact OutputAction type only, not subclasses)
        // places this one beside it. Dropping onto an output places it inside that output.
        // Anything else, including null, is rejected.
        public TreeviewDragTypeEnum ValidateTarget(ITreeviewInterop Target)
        {
            TreeviewDragTypeEnum retValue;
            if (Target == null)
            {
                retValue = TreeviewDragTypeEnum.None;
            }
            else if (Target.GetType().Equals(typeof(OutputAction)))
            {
                retValue = TreeviewDragTypeEnum.NextTo;
            }
            else if (Target as IOutput != null)
            {
                retValue = TreeviewDragTypeEnum.Into;
            }
            else
            {
                retValue = TreeviewDragTypeEnum.None;
            }

            return retValue;
        }

        // Both menu variants return the same settings, with copy, cut, paste and delete all
        // enabled.
        public ContextMenuClass GetContextMenuInfo()
        {
            ContextMenuClass retValue = new ContextMenuClass();
            retValue.AllowMenu = true;
            retValue.IncludeCopyCut = true;
            retValue.IncludePaste = true;
            retValue.IncludeDelete = true;

            return retValue;
        }

        ContextMenuClass ITreeviewInterop.GetContextMenuInfo2()
        {
            return GetContextMenuInfo();
        }

        #endregion

        #region IHierarchicalObject Members

        // The hierarchy root is the configurator found through the parent output, so it is null
        // for a detached action; actions expose no hierarchical children.
        public IHierarchicalObject RootParent
        {
            get { return ParentConfigurator; }
        }

        public INotifyChildrenChanged HierarchicalChildren
        {
            get { return null; }
        }

        #endregion
    }
}
