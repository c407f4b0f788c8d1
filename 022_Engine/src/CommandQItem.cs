/*
 * A mutable record for one configurator command. It holds which project, page and field the
 * command concerns, the field's new value, and the kind of command from TypeEnum. The full
 * constructor fills every property at once. The empty constructor leaves the strings and the value
 * null and Type at FieldValueChanged, the enum's zero value.
 */
using System;
using Engine;


namespace Engine
{
    public class CommandQItem : ICloneable
    {
        private string m_configuratorProjectName;

        public string ConfiguratorProjectName
        {
            get { return m_configuratorProjectName; }
            set { m_configuratorProjectName = value; }
        }

        private string m_pagename;

        public string PageName
        {
            get { return m_pagename; }
            set { m_pagename = value; }
        }

        private string m_fieldName;

        public string FieldName
        {
            get { return m_fieldName; }
            set { m_fieldName = value; }
        }

        private object m_fieldValue;

        public object FieldValue
        {
            get { return m_fieldValue; }
            set { m_fieldValue = value; }
        }

        public enum TypeEnum
        {
            FieldValueChanged,
            NextPagePress,
            FieldControlButtonPress
        }

        private TypeEnum m_type;

        public TypeEnum Type
        {
            get { return m_type; }
            set { m_type = value; }
        }

        public CommandQItem(TypeEnum type, string configuratorName, string pageName, string fieldName, object fieldValue)
        {
            ConfiguratorProjectName = configuratorName;
            PageName = pageName;
            FieldName = fieldName;
            FieldValue = fieldValue;
            Type = type;
        }

        public CommandQItem()
        {
        }
        /// <summary>
        /// Clone is shallow: FieldValue is assigned across, so a reference-type value is shared by
        /// the original and the clone rather than duplicated, while the strings cannot change and
        /// sharing them has no effect.
        /// </summary>
        public object Clone()
        {
            CommandQItem clone = new CommandQItem();
            clone.Type = Type;
            clone.ConfiguratorProjectName = ConfiguratorProjectName;
            clone.FieldName = FieldName;
            clone.FieldValue = FieldValue;
            clone.PageName = PageName;
            return clone;
        }
    }
}
