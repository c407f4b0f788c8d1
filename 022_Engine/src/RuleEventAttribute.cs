/*
 * Marks a rule event with metadata: a localized description read from the assembly's resources, an
 * argument string, and a flag for whether it is a default rule. It also carries enabled and friend
 * flags, which start true and false.
 */
using System;
using System.Text;
using ActiproSoftware.SyntaxEditor.Addons.DotNet;

namespace Engine
{
    public class RuleEventAttribute : System.Attribute, IRuleAttribute, INamedObject
    {
        private string _description;
        public string Description { get { return _description; } set { _description = value; } }

        private string m_name;
        public string Name { get { return m_name; } set { m_name = value; } }

        private string m_argumentString;
        public string ArgumentString { get { return m_argumentString; } set { m_argumentString = value; } }

        private bool m_isEnabled = true;
        public bool IsEnabled { get { return m_isEnabled; } set { m_isEnabled = value; } }

        private bool m_isFromFriend = false;
        public bool IsFromFriend { get { return m_isFromFriend; } set { m_isFromFriend = value; } }

        private bool m_defaultRule;
        public bool DefaultRule { get { return m_defaultRule; } set { m_defaultRule = value; } }

        public RuleEventAttribute(string argumentString, string descriptionResourceName, bool defaultRule = false)
        {
            // ResourceManager.GetString returns null when no resource has this name, so an unknown
            // key leaves Description null rather than throwing.
            Description = Engine.Properties.Resources.ResourceManager.GetString(descriptionResourceName);
            ArgumentString = argumentString;
            DefaultRule = defaultRule;
        }
    }
}
