/*
 * Attribute placed on engine object classes to record how each class is generated into project
 * code. It records whether the object adds itself to its parent collection, whether it is declared
 * publicly, whether a class is defined, which properties feed its constructor, and the inheritance
 * and constructor-argument strings for a generated class. The constructor takes all seven values
 * positionally, and each property raises a change notification when set.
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
        /// All seven arguments are required and are assigned through the property setters. For
        /// example, XImageOld passes (true, true, false, {"ParentField"}, "", "", ""), which leaves
        /// ClassDefMyBaseNewArgumentString as an empty string rather than its null initializer.
        /// </summary>
        public KBObjectAttribute(bool doIAddMyselfToParentCollection, bool publicDeclaration, bool defineClass, string[] constructorArgumentProperties, string classDefInheritFrom, string classDefConstructorArgumentString, string classDefMyBaseNewArgumentString)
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
