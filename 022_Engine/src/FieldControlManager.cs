/*
 * Builds a fresh dictionary of field-control templates, keyed by display names taken from the
 * project's string resources. Each call creates new instances of every control type, so callers
 * can change a template without affecting other callers.
 */
using System.Collections.Generic;
using System.Windows;
using Engine.Properties;


namespace Engine
{
    // Providing the developer a singleton access to the templates for creating custom control types
    // Singletons were chosen because they simplify development.  There is only one class of this 
    // type per environmnet instance so you a consumer can always access it via a 'singleton' reference.  Any
    // changes persisted in the object will be there when it is accessed by a consumer.  No
    // need to worry about marsaling across appdomains (developers are the only producers of this class -- or a class
    // derived from this guy). Similar to StandardObjectManager
    public class FieldControlManager
    {
        #region Standard Property Definitions

        // retrieve a list of the standard field controls
        public static Dictionary<string, IGenericFieldControl> GetAllFieldControlTemplates(ConfiguratorProject configurator)
        {
            // A new dictionary is built on every call; nothing is cached between calls.
            Dictionary<string, IGenericFieldControl> fieldControlTemplates = new Dictionary<string, IGenericFieldControl>();

            //no use specifying any defaults properties here because they are not brought into the result of GetAllFieldControlTemplates
            fieldControlTemplates.Add(Resources.FieldControlTextBox, new XTextBox());
            // Dictionary.Add throws on a duplicate key, so every resource name used here must be a
            // distinct string.
            fieldControlTemplates.Add(Resources.FieldControlTextBoxWithButton, new XTextBoxButton());
            fieldControlTemplates.Add(Resources.FieldControlCheckBox, new XCheckBox());
            fieldControlTemplates.Add(Resources.FieldControlComboBox, new XComboBox());
            fieldControlTemplates.Add(Resources.FieldControlDatabaseComboBox, new XDBComboBox());
            fieldControlTemplates.Add(Resources.FieldControlCardBox, new XCardBox());
            fieldControlTemplates.Add(Resources.FieldControlColorPicker, new XColorPicker());
            // Every control is built with its parameterless constructor, so no template is linked
            // to a field until it is cloned or given a ParentField.
            fieldControlTemplates.Add(Resources.FieldControlImage, new XImage());
            fieldControlTemplates.Add(Resources.FieldControlMultilineTextbox, new XMultilineTextBox());
            fieldControlTemplates.Add(Resources.FieldControlButton, new XFieldButton());

            // Keys are the resource strings, so the entries appear under whatever names the
            // current resources supply.
            return fieldControlTemplates;

        }

        #endregion
    }
}
