/*
 * Attribute placed on engine object classes to record how each class is generated into project
 * code. It records whether the object adds itself to its parent collection, whether it is declared
 * publicly, whether a class is defined, which properties feed its constructor, and the inheritance
 * and constructor-argument strings for a generated class. The constructor takes the seven values
 * positionally (the later ones may be left out), and each property raises a change notification when set.
 */
using System;
using System.ComponentModel;

namespace Engine
{
    /// <summary>
    /// This attribute indicates that the class surrounding it is a standard (non-custom) 
    /// KBObject.  It provides information to permit the class surrounding it to be automatically
    /// included in the __automatic Module's project file. 
    /// </summary>
    public class KBObjectAttribute : Attribute, INotifyPropertyChanged
    {
        /// <summary>
        /// The arguments are assigned through the property setters; those left out take their
        /// defaults. For example, XImageOld passes (true, true, false, {"ParentField"}, "", "", ""),
        /// which leaves ClassDefMyBaseNewArgumentString as an empty string rather than null.
        /// </summary>
        public KBObjectAttribute(bool doIAddMyselfToParentCollection = false, bool publicDeclaration = false, bool defineClass = false, string[] constructorArgumentProperties = null, string classDefInheritFrom = "", string classDefConstructorArgumentString = null, string classDefMyBaseNewArgumentString = null)
        {
            // No handler can be attached during construction, so these notifications reach no one.
            DoIAddMyselfToParentCollection = doIAddMyselfToParentCollection;
            PublicDeclaration = publicDeclaration;
            DefineClass = defineClass;
            ConstructorArgumentProperties = constructorArgumentProperties;
            ClassDefInheritFrom = classDefInheritFrom;
            ClassDefConstructorArgumentString = classDefConstructorArgumentString;
            ClassDefMyBaseNewArgumentString = classDefMyBaseNewArgumentString;
        }

        #region Standard Fields


        /// <summary>
        /// Reflection builds a new attribute instance on each lookup, so handlers attached here
        /// only see changes made to that same instance.
        /// </summary>
        public event PropertyChangedEventHandler PropertyChanged;


        #endregion


        #region Custom Properties

        /// <summary>
        /// Set only from the constructor argument; the field has no initializer of its own.
        /// </summary>
        private bool m_doIAddMyselfToParentCollection;
        public bool DoIAddMyselfToParentCollection
        {
            get { return m_doIAddMyselfToParentCollection; }
            set
            {
                m_doIAddMyselfToParentCollection = value;
                NotifyPropertyChanged("DoIAddMyselfToParentCollection");
            }
        }

        //default to false (should be missing from the normal constructor 'call' statement)
        private bool m_publicDeclaration = false;
        /// <summary>
        /// The false initializer is always overwritten, because the constructor assigns this
        /// property.
        /// </summary>
        public bool PublicDeclaration
        {
            get { return m_publicDeclaration; }
            set
            {
                m_publicDeclaration = value;
                NotifyPropertyChanged("PublicDeclaration");
            }
        }

        //default to false (should be missing from the normal constructor 'call' statement)
        private bool m_defineClass = false;
        public bool DefineClass
        {
            get { return m_defineClass; }
            set
            {
                m_defineClass = value;
                NotifyPropertyChanged("DefineClass");
            }
        }

        /// <summary>
        /// format: 'myPropertyName1, myPropertyName2'
        /// </summary>
        private string[] m_constructorArgumentProperties = null;
        /// <summary>
        /// Holds property names as separate array entries, such as {"ParentField"}. The field's
        /// null initializer is replaced by whatever array is passed, and that may itself be null.
        /// </summary>
        public string[] ConstructorArgumentProperties
        {
            get { return m_constructorArgumentProperties; }
            set
            {
                m_constructorArgumentProperties = value;
                NotifyPropertyChanged("ConstructorArgumentProperties");
            }
        }

        //default to empty (should be missing from the normal constructor 'call' statement)
        private string m_classDefInheritFrom = "";
        /// <summary>
        /// Holds whatever string the constructor received; the empty-string initializer never
        /// survives construction.
        /// </summary>
        public string ClassDefInheritFrom
        {
            get { return m_classDefInheritFrom; }
            set
            {
                m_classDefInheritFrom = value;
                NotifyPropertyChanged("ClassDefInheritFrom");
            }
        }


        private string m_classDefConstructorArgumentString;
        /// <summary>
        /// Has no initializer, so its value is exactly the constructor argument.
        /// </summary>
        public string ClassDefConstructorArgumentString
        {
            get { return m_classDefConstructorArgumentString; }
            set
            {
                m_classDefConstructorArgumentString = value;
                NotifyPropertyChanged("ClassDefConstructorArgumentString");
            }
        }

        //default to null (should be missing from the normal constructor 'call' statement)
        private string m_classDefMyBaseNewArgumentString = null;
        /// <summary>
        /// Assigned in the constructor like the others, so it is null only when null is passed.
        /// </summary>
        public string ClassDefMyBaseNewArgumentString
        {
            get { return m_classDefMyBaseNewArgumentString; }
            set
            {
                m_classDefMyBaseNewArgumentString = value;
                NotifyPropertyChanged("ClassDefMyBaseNewArgumentString");
            }
        }

        #endregion


        #region Named Properties

        /// <summary>
        /// The names some classes give the first four constructor values when they set them by
        /// name: Saveable is DoIAddMyselfToParentCollection, Loadable is PublicDeclaration,
        /// PassByValue is DefineClass and DefaultLoadProperties is ConstructorArgumentProperties.
        /// </summary>
        public bool Saveable
        {
            get { return DoIAddMyselfToParentCollection; }
            set { DoIAddMyselfToParentCollection = value; }
        }

        public bool Loadable
        {
            get { return PublicDeclaration; }
            set { PublicDeclaration = value; }
        }

        public bool PassByValue
        {
            get { return DefineClass; }
            set { DefineClass = value; }
        }

        public string[] DefaultLoadProperties
        {
            get { return ConstructorArgumentProperties; }
            set { ConstructorArgumentProperties = value; }
        }

        /// <summary>
        /// Describe the class for tools and help: its icons, help page and toolbox folder, the
        /// helper attributes it takes, and whether its type information and a file header are
        /// written with it.
        /// </summary>
        private string m_iconModule = "";
        public string IconModule { get { return m_iconModule; } set { m_iconModule = value; NotifyPropertyChanged("IconModule"); } }

        private string m_classImage16 = "";
        public string ClassImage16 { get { return m_classImage16; } set { m_classImage16 = value; NotifyPropertyChanged("ClassImage16"); } }

        private string m_classImage24 = "";
        public string ClassImage24 { get { return m_classImage24; } set { m_classImage24 = value; NotifyPropertyChanged("ClassImage24"); } }

        private string m_iconUri = "";
        public string IconUri { get { return m_iconUri; } set { m_iconUri = value; NotifyPropertyChanged("IconUri"); } }

        private string m_helpURL = "";
        public string HelpURL { get { return m_helpURL; } set { m_helpURL = value; NotifyPropertyChanged("HelpURL"); } }

        private string m_toolboxFolderName = "";
        public string ToolboxFolderName { get { return m_toolboxFolderName; } set { m_toolboxFolderName = value; NotifyPropertyChanged("ToolboxFolderName"); } }

        private string[] m_attributeHelpers = null;
        public string[] AttributeHelpers { get { return m_attributeHelpers; } set { m_attributeHelpers = value; NotifyPropertyChanged("AttributeHelpers"); } }

        private bool m_writeTypeInfoToFile = true;
        public bool WriteTypeInfoToFile { get { return m_writeTypeInfoToFile; } set { m_writeTypeInfoToFile = value; NotifyPropertyChanged("WriteTypeInfoToFile"); } }

        private bool m_writeTypeInfoToString = true;
        public bool WriteTypeInfoToString { get { return m_writeTypeInfoToString; } set { m_writeTypeInfoToString = value; NotifyPropertyChanged("WriteTypeInfoToString"); } }

        private bool m_writeFileHeaderForObject = true;
        public bool WriteFileHeaderForObject { get { return m_writeFileHeaderForObject; } set { m_writeFileHeaderForObject = value; NotifyPropertyChanged("WriteFileHeaderForObject"); } }

        #endregion


        #region INotifyPropertyChanged Members

        /// <summary>
        /// With no subscribers the call does nothing. Otherwise it passes the given property name
        /// unchanged.
        /// </summary>
        public void NotifyPropertyChanged(String propertyName)
        {
            if (PropertyChanged != null)
            {
                PropertyChanged(this, new PropertyChangedEventArgs(propertyName));
            }

        }
        #endregion
    }
}
