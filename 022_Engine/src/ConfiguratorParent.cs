/*
 * A fixed root node for a tree view of configurator projects. It holds a single project, added by
 * its constructor, and exposes it through both Children and Children2. It has no parent, icon,
 * context menu or drag target, cannot be cloned, and always allows delete. Selection, expansion
 * and large-edit state raise PropertyChanged so a bound tree view can follow them.
 */
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Xml.Serialization;
using System.Windows.Media;


namespace Engine
{
    public class ConfiguratorParent : ITreeviewInterop, INamedObject, INotifyPropertyChanged
    {
        //INotifyPropertyChanged Members
        public event PropertyChangedEventHandler PropertyChanged;
        public void NotifyPropertyChanged(string propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }
        }


        /// <summary>
        /// Only the constructor adds to it here; Children and Children2 hand out this same
        /// collection.
        /// </summary>
        private ObservableCollection<ConfiguratorProject> m_childConfigurators = new ObservableCollection<ConfiguratorProject>();
        private ObservableCollection<ConfiguratorProject> ChildConfigurators
        {
            get
            {
                return m_childConfigurators;
            }
        }

        //only one child added in the constructor
        public ConfiguratorParent(ConfiguratorProject myChildConfigurator)
        {
            ChildConfigurators.Add(myChildConfigurator);
        }

        #region-------- ITreeviewInterop -------------

        public object Children
        {
            get
            {
                return ChildConfigurators;
            }
        }
        //needed for TreeView.ItemsSource.  Uses 'Tag' property of TreeView item
        public object Children2
        {
            get
            {
                return ChildConfigurators;
            }
        }

        public ITreeviewInterop Clone(ITreeviewInterop newParent)
        {
            // Cloning is not supported: debug builds fail an assertion and the result is null.
            System.Diagnostics.Debug.Assert(false, "ConfiguratorParent does not clone");
            return null;
        }

        public ContextMenuClass GetContextMenuInfo()
        {
            // No context menu is offered for the root in either form.
            return null;
        }

        ContextMenuClass ITreeviewInterop.GetContextMenuInfo2()
        {
            return null;
        }

        public ITreeviewInterop Parent
        {
            //everyone else in the tree is a child of someone else in the tree
            //but since I don't know who 'someone else is I'll return null
            get
            {
                // The root has no parent, and setting one only fails an assertion in debug builds.
                return null;
            }
            set
            {
                System.Diagnostics.Debug.Assert(false, "no code should be setting the parent of the configurator project");
            }
        }
        //Properties that the skinnable TreeView control can bind to
        public ImageSource TreeViewIconSource
        {
            get
            {
                // No icon is shown for the root.
                return null;
            }
        }

        private bool m_isSelected = false;
        public bool IsSelected
        {
            get
            {
                return m_isSelected;
            }
            set
            {
                // Notifies on every set, even when the value is unchanged.
                m_isSelected = value;
                NotifyPropertyChanged("IsSelected");
            }
        }

        /// <summary>
        /// Starts true, so a bound tree shows the root expanded.
        /// </summary>
        private bool m_isExpanded = true;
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


        private bool m_largeEditMode = false;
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

                // Parent is always null on this node, so the value stops here.
                if (Parent != null)
                    Parent.LargeEditMode = value;
            }
        }

        public void MoveAbove(ITreeviewInterop Target)
        {
  
        }

        //unfortunately can't be the root's name, because it is not supposed to be written to the xml
        public string Name
        {
            get
            {
                // A fixed name; assigning Name has no effect.
                return "ConfiguratorParent";
            }
            set
            {
                //nothing
            }
        }

        public bool BeforeDelete()
        {
            // Deletion is never refused by this node.
            return true;
        }

        public TreeviewDragTypeEnum ValidateTarget(ITreeviewInterop Target)
        {
            // Reports no drag type for every target.
            return TreeviewDragTypeEnum.None;
        }
        #endregion
    }
}
