/*
 * Describes a CAD library feature to place as an output. Its settings are the plane, an X, Y, Z
 * position or a 3D reference point, the library's own X, Y and Z planes, the target component, and
 * whether to edit an existing feature. It also holds up to three named dimension values and a part
 * family name. Every setting is a plain property saved to file, with a default matching its field
 * initializer. Only PartFamilyName raises PropertyChanged, so bound views see changes to it but
 * not to the other settings.
 */
using System;
using System.Windows.Media;
using System.ComponentModel;

namespace Engine
{
    public class CADLibFeatureField : GenericOutputField<Object>
    {   
        private string m_plane = "";
        private double m_X = 0;
        private double m_Y = 0;
        private double m_Z = 0;
        private string m_ref3Dpoint = "";
        private string m_planeLibX = "";
        private string m_planeLibY = "";
        private string m_planeLibZ = "";
        private string m_component = "";
        private bool m_editExisting = false;
        /// <summary>
        /// The three dimension slots are independent name and value pairs; an empty name with value
        /// 0 is the untouched default.
        /// </summary>
        private string m_dim1Name = "";
        private double m_dim1Value = 0;
        private string m_dim2Name = "";
        private double m_dim2Value = 0;
        private string m_dim3Name = "";
        private double m_dim3Value = 0;
        private string m_partFamilyName = "";

        /// <summary>
        /// Registers the field as type CADLibFeatureField under the given output and name.
        /// </summary>
        public CADLibFeatureField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.CADLibFeatureField, name)
        {           
        }

        /// <summary>
        /// Lets the field be created with no parent output, leaving every setting at its default.
        /// </summary>
        public CADLibFeatureField() { }

        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override ImageSource Icon
        {
            get
            {
                // Returns the feature icon only once the field belongs to a configurator; a
                // detached field has none.
                if (ParentConfigurator != null)
                    return UtilityFunctions.GetImageFromConfigurator(null, "FEATURE.gif", 0);
                else
                    return null;
            }
        }

        /// <summary>
        /// The DefaultValue attributes match the field initializers, so a new field starts at the
        /// declared defaults.
        /// </summary>
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string Plane
        {
            // Setters store values as given, with no checks and no change notification.
            get { return m_plane; }
            set { m_plane = value; }
        }

        [DefaultValue(0d)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double X
        {
            get { return m_X; }
            set { m_X = value; }
        }

        [DefaultValue(0d)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double Y
        {
            get { return m_Y; }
            set { m_Y = value; }
        }

        [DefaultValue(0d)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double Z
        {
            get { return m_Z; }
            set { m_Z = value; }
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string Ref3Dpoint
        {
            get { return m_ref3Dpoint; }
            set { m_ref3Dpoint = value; }
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string PlaneLibX
        {
            get { return m_planeLibX; }
            set { m_planeLibX = value; }
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string PlaneLibY
        {
            get { return m_planeLibY; }
            set { m_planeLibY = value; }
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string PlaneLibZ
        {
            get { return m_planeLibZ; }
            set { m_planeLibZ = value; }
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string Component
        {
            get { return m_component; }
            set { m_component = value; }
        }

        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool EditExisting
        {
            get { return m_editExisting; }
            set { m_editExisting = value; }
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string Dim1Name
        {
            get { return m_dim1Name; }
            set { m_dim1Name = value; }
        }

        /// <summary>
        /// Dimension values are stored as given; no range check is made here.
        /// </summary>
        [DefaultValue(0d)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double Dim1Value
        {
            get { return m_dim1Value; }
            set { m_dim1Value = value; }
        }

        [DefaultValue(0d)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string Dim2Name
        {
            get { return m_dim2Name; }
            set { m_dim2Name = value; }
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double Dim2Value
        {
            get { return m_dim2Value; }
            set { m_dim2Value = value; }
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public string Dim3Name
        {
            get { return m_dim3Name; }
            set { m_dim3Name = value; }
        }

        [DefaultValue(0d)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double Dim3Value
        {
            get { return m_dim3Value; }
            set { m_dim3Value = value; }
        }

        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [IncludeWhenNotUserDefined]
        public string PartFamilyName
        {
            get { return m_partFamilyName; }
            set 
            { 
                // The value is stored before notifying, so listeners reading PartFamilyName see
                // the new name; the notification fires even when the name is unchanged.
                m_partFamilyName = value;
                NotifyPropertyChanged("PartFamilyName");
            }
        }
    }
}
