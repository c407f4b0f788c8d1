/*
 * Rejects a BOM column name that is empty or already used by another column of ParentBOM. The rule
 * runs on a binding group, so it checks the proposed ColumnName of the group's first item.
 * ParentBOM must be set before validation runs.
 */
using System.Globalization;
using System.Windows.Controls;
using System.Windows.Data;
using System.Diagnostics;
using Engine.Properties;

namespace Engine
{
    public class BOMColumnNameIsUniqueValidationRule : ValidationRule
    {
        private OutputBOM m_parentBOM;
        public OutputBOM ParentBOM
        {
            get { return m_parentBOM; }
            set { m_parentBOM = value; }
        }

        public BOMColumnNameIsUniqueValidationRule()
        {
            // UpdatedValue makes the rule run after the group's values have been written to the
            // source, rather than on raw input.
            ValidationStep = ValidationStep.UpdatedValue;
        }

        public override ValidationResult Validate(object value, CultureInfo cultureInfo)
        {
            var binds = (BindingGroup)value;
            if (binds == null) return ValidationResult.ValidResult;
            if (binds.Items == null || binds.Items.Count == 0) return ValidationResult.ValidResult;

            var bomCol = (BOMColumn)binds.Items[0];
            Debug.Assert(bomCol != null);
            if (bomCol == null) return ValidationResult.ValidResult;

            object newName = null;
            // TryGetValue gives the name proposed for this column; a missing or blank value fails.
            binds.TryGetValue(bomCol, "ColumnName", out newName);
            if (newName == null || string.IsNullOrEmpty(newName.ToString()))
                return new ValidationResult(false, Resources.ErrorColumnNameCannotBeNull);

            //ignore the new item being added
            if (!ParentBOM.IsNameUnique(newName.ToString(), bomCol))
                return new ValidationResult(false, Resources.ErrorBOMColumnNameAlreadyExists);

            return ValidationResult.ValidResult;
        }
    }

}
