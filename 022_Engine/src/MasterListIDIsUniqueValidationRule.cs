/*
 * Checks a row being edited in an OutputBOM's master list: its ID must be non-empty and must not
 * match any other row's ID in ParentBOM.MasterList. WPF passes the row's BindingGroup, and the
 * first bound item is taken as the cell that leads back to the row. When there is nothing to check
 * yet, the result is valid.
 */
using System;
using System.Linq;
using System.Windows.Controls;
using System.Windows.Data;
using System.Diagnostics;
using System.Windows;
using Microsoft.Win32;


namespace Engine
{
    /// <summary>
    /// This is a validation rule that will prevent adding 2 rows to the master list
    /// that have the same ID.
    /// </summary>
    public class MasterListIDIsUniqueValidationRule : ValidationRule
    {
        private OutputBOM m_parentBOM;
        public OutputBOM ParentBOM
        {
            get { return m_parentBOM; }
            set { m_parentBOM = value; }
        }
        public override ValidationResult Validate(object value, System.Globalization.CultureInfo cultureInfo)
        {
            // A null value passes the cast and yields a valid result. A value that is not a
            // BindingGroup would throw here.
            BindingGroup bindingGroup = (BindingGroup)value;
            if (null == bindingGroup)
            {
                return ValidationResult.ValidResult;
            }
            if (null == bindingGroup.Items || 0 == bindingGroup.Items.Count)
            {
                return ValidationResult.ValidResult;
            }
            IMasterListCell masterListCell = (IMasterListCell)bindingGroup.Items[0];
            // The assertion only breaks in debug builds. In release builds the next check lets the
            // edit through.
            Debug.Assert(null != masterListCell);
            if (null == masterListCell)
            {
                return ValidationResult.ValidResult;
            }

            if (null == masterListCell.ParentMasterListRow)
            {
                //We're putting down the default promotion rule for the ID column. When it 
                //does this, it generates a call to the validation rule that asks for validation info
                //on an unpopulated cell.
                return ValidationResult.ValidResult;
            }
            Debug.Assert(null != masterListCell.ParentMasterListRow);

            MasterListRow checkRow = masterListCell.ParentMasterListRow;
            string checkRowID = (string)checkRow[Properties.Resources.BOMColNameID].ValueAsObject;
            if (string.IsNullOrEmpty(checkRowID))
            {
                return new ValidationResult(false, Properties.Resources.ErrorIDCannotBeNull);
            }

            //Check the ID for all other rows.
            foreach (MasterListRow row in ParentBOM.MasterList)
            {
                if (row != checkRow && 
                    (string)row[Properties.Resources.BOMColNameID].ValueAsObject == checkRowID)
                {
                    return new ValidationResult(false, Properties.Resources.ErrorIDAlreadyExists);
                }
            }

            return ValidationResult.ValidResult;

        }
        /// <summary>
        /// Running at UpdatedValue means checkRow already holds the newly entered ID when Validate
        /// reads it.
        /// </summary>
        public MasterListIDIsUniqueValidationRule()
            :base()
        {
            //We only want to perform the validation once all the rows' values are put down,
            //otherwise when changing IDs, the temporary empty ID will fail.
            this.ValidationStep = ValidationStep.UpdatedValue;
        }
    }
}
