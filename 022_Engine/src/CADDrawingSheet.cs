/*
 * Models one CAD drawing sheet as a boolean output field. A new sheet starts with Value true and a
 * custom rule whose code is the literal True. It also carries a deletion flag that is saved to
 * file and reports its changes.
 */
using System.ComponentModel;
using System.Windows;
using System.Windows.Media;
using SolidWorks.Interop.sldworks;

namespace Engine
{
    #region CADDrawingSheet
    /// <summary>
    /// A class for representing a CAD drawing sheet.
    /// </summary>
    [KBObject(true, true, false, new string[] { "ParentOutput", "Name" })]
    public class CADDrawingSheet : GenericOutputField<bool>
    {
        #region Constructors
        /// <summary>
        /// Constructor. Only used for serialization.
        /// </summary>
        public CADDrawingSheet()
            : base()
        {
        }
        #endregion
        /// <summary>
        /// Constructor for CADDrawingSheet. Constructs a new CADDrawingSheet with its parent output and name.
        /// </summary>
        /// <param name="parentOutput">This CADDrawingSheet object's parent output.</param>
        /// <param name="name">The name of this CADDrawingSheet object.</param>
        public CADDrawingSheet(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.CADDrawingSheetField, name)
        {
            // ParentOutput and Name are passed to the base constructor and assigned again here
            // before the default value and rule are set.
            ParentOutput = parentOutput;
            Name = name;
            // Value and ValueRuleCode start in agreement: the stored value is true and the rule
            // code is True.
            Value = true;
            BindToField = Engine.Properties.Resources.CustomRule;
            ValueRuleCode = "True";
        }

        #region Properties
        #region IsDeleted
        /// <summary>
        /// Represents the IsDeleted property for this CADDrawingSheet object.
        /// </summary>
        [DefaultValue(false), IncludeWhenNotUserDefined, IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool IsDeleted
        {
            get { return m_isDeleted; }
            set
            {
                // The setter notifies even when the new value equals the old one.
                m_isDeleted = value;

                // Notify the client the property changed
                NotifyPropertyChanged("IsDeleted");
            }
        }
        // Starts false, matching the DefaultValue attribute on IsDeleted.
        private bool m_isDeleted = false;
        #endregion
        #region TreeViewIconSource

        /// <summary>
        /// Represents the TreeViewIconSource property that was overridden from the ParameterComponent class. This icon image determines the icon for this rule object in the tree.
        /// </summary>
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override System.Windows.Media.ImageSource TreeViewIconSource
        {
            get { return UtilityFunctions.GetImageFromConfigurator(null, "SW_SHEET_16x16.png", 16); }
        }
        #endregion
        #endregion
    }
    #endregion
}
