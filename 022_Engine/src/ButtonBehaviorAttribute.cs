/*
 * Attribute carrying one XTextBoxButton.ButtonBehaviorEnum value, given at construction and
 * readable or replaceable through Type.
 */
using System;

namespace Engine
{
    public class ButtonBehaviorAttribute : System.Attribute
    {
        private XTextBoxButton.ButtonBehaviorEnum _type;
        public XTextBoxButton.ButtonBehaviorEnum Type
        {
            get { return _type; }
            set { _type = value; }
        }

        public ButtonBehaviorAttribute(XTextBoxButton.ButtonBehaviorEnum theTypeEnum)
        {
            _type = theTypeEnum;
        }
    }
}
