/*
 * Describes a rule function by its display name, a description looked up from string resources, an
 * argument string and three property-name strings. The values are stored as given. The constructor
 * fills all of them except IsEnabled, which starts true, and IsFromFriend, which starts false.
 * Both of these can be changed afterwards through their setters or as named attribute arguments.
 */
using System;
using System.Text;
using System.Windows.Controls;
using System.Xml.Serialization;

namespace Engine
{
    public class RuleFunctionAttribute : Attribute, IRuleAttribute, INamedObject
    {
        #region Private Vars

        private string _description;
        string m_name;
        bool m_isEnabled = true;
        string m_getFunctionNameFromProperty;
        string m_argumentString;
        bool m_isFromFriend = false;
        string m_getDataTypeFromPropertyName;
        string m_okToAddPropertyName;
        bool m_defaultRule;

        #endregion

        #region Attribute Properties

        public string Description
        {
            get { return _description; }
            set { _description = value; }
        }

        public string Name
        {
            get { return m_name; }
            set { m_name = value; }
        }

        public string GetFunctionNameFromProperty
        {
            get { return m_getFunctionNameFromProperty; }
            set { m_getFunctionNameFromProperty = value; }
        }

        public string ArgumentString
        {
            get { return m_argumentString; }
            set { m_argumentString = value; }
        }

        public bool IsEnabled
        {
            get { return m_isEnabled; }
            set { m_isEnabled = value; }
        }

        public string GetDataTypeFromPropertyName
        {
            get { return m_getDataTypeFromPropertyName; }
            set { m_getDataTypeFromPropertyName = value; }
        }

        public string OkToAddPropertyName
        {
            get { return m_okToAddPropertyName; }
            set { m_okToAddPropertyName = value; }
        }

        public bool IsFromFriend
        {
            get { return m_isFromFriend; }
            set { m_isFromFriend = value; }
        }

        public bool DefaultRule
        {
            get { return m_defaultRule; }
            set { m_defaultRule = value; }
        }

        #endregion

        /// <summary>
        /// The parameter order differs from the assignment order. Callers pass the data-type
        /// property name fourth, the description resource key fifth and the ok-to-add property name
        /// sixth.
        /// </summary>
        public RuleFunctionAttribute(string name, string getFunctionNameFromProperty, string argumentString, string getDataTypeFromPropertyName, string descriptionResourceName, string okToAddPropertyName, bool defaultRule)
        {
            Name = name;
            GetFunctionNameFromProperty = getFunctionNameFromProperty;
            GetDataTypeFromPropertyName = getDataTypeFromPropertyName;
            // The description is resolved once, at construction, for the current UI culture. An
            // unknown key gives a null description, while a null key throws ArgumentNullException.
            Description = Properties.Resources.ResourceManager.GetString(descriptionResourceName);
            ArgumentString = argumentString;
            OkToAddPropertyName = okToAddPropertyName;
            DefaultRule = defaultRule;
        }

    }

}
