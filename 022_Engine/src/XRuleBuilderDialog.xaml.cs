/*
 * Shows an XRuleBuilder in a dialog with OK and Cancel. Each time the builder's RuleEvents
 * collection changes, the dialog records the current value of every "<Name>Code" property on the
 * ParentObject, read through reflection. OK keeps the user's edits. Cancel writes the recorded
 * values back before closing, so RuleEvents and ParentObject must be set before any edit is made.
 */
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Reflection;
using System.Collections.Specialized;
namespace Engine
{
    public partial class XRuleBuilderDialog : Window
    {
        /// <summary>
        /// The keys are property names. For example, a rule named "OnSave" is stored under
        /// "OnSaveCode".
        /// </summary>
        private readonly Dictionary<string, object> OriginalRuleValues;

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
            Close();
        }

        private void btnCancel_Click(object sender, RoutedEventArgs e)
        {
            SetRuleValuesBack();

            DialogResult = false;
            Close();
        }

        public XRuleBuilder RuleBuilder
        {
            get { return RB; }
        }

        /// <summary>
        /// Constructor
        /// </summary>
        public XRuleBuilderDialog()
        {
            OriginalRuleValues = new Dictionary<string, object>();

            //register shared resource dictionary
            this.Resources.MergedDictionaries.Add(SharedResourceDictionaryManager._me.SharedDictionary);
            this.DataContext = this;

            Owner = UtilityFunctions.GetActiveWindow();
            InitializeComponent();

            // Subscribing must come after InitializeComponent, because RB is only created there.
            RuleBuilder.RuleEvents.CollectionChanged += new NotifyCollectionChangedEventHandler(RuleBuilder_RuleEvents_CollectionChanged);

            RuleBuilder.btnPopout.Visibility = Visibility.Collapsed;
        }

        private void RuleBuilder_RuleEvents_CollectionChanged(object sender, NotifyCollectionChangedEventArgs e)
        {
            // Every change throws away the old snapshot and records the values as they are now.
            // Edits made before the last collection change therefore count as original.
            OriginalRuleValues.Clear();

            if (RuleBuilder.ParentObject == null)
                return;

            // Two rule attributes with the same Name would make Add throw an ArgumentException for
            // the repeated key.
            foreach (IRuleAttribute rev in RuleBuilder.RuleEvents)
            {
                // Check for a Code property.
                string codeName = rev.Name + "Code";
                // A rule whose object has no public property of the matching name is skipped, so
                // it cannot be restored.
                PropertyInfo codeProperty = RuleBuilder.ParentObject.GetType().GetProperty(codeName);
                if (codeProperty == null)
                    continue;

                // Remember the original code value.
                OriginalRuleValues.Add(codeName, codeProperty.GetValue(RuleBuilder.ParentObject, null));
            }
        }

        private void SetRuleValuesBack()
        {
            // When there is no ParentObject, nothing is restored and Cancel simply closes.
            if (RuleBuilder.ParentObject == null)
                return;

            foreach (var rule in OriginalRuleValues)
            {
                // The property is looked up on the type of the current ParentObject, and each
                // recorded value is written to that object.
                PropertyInfo codeProperty = RuleBuilder.ParentObject.GetType().GetProperty(rule.Key);
                if (codeProperty == null)
                    continue;

                // Set the code value to the original value.
                codeProperty.SetValue(RuleBuilder.ParentObject, rule.Value, null);
            }
        }
    }
}
