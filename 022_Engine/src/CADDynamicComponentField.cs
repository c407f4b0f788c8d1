/*
 * Holds the settings for placing a component in a CAD assembly: reference names, dimension names
 * and values, mate flags, distances, file and naming strings, and a position with rotation angles.
 * Nearly every value is a plain field saved to project files. Only ReferencedOutput, FilePath,
 * NewName and PartFamilyName raise change notifications. Two identifiers are created lazily on
 * first read, and Clone copies every saved setting from another field, including both identifiers.
 */
using System;
using System.ComponentModel;


namespace Engine
{
    public class CADDynamicComponentField: GenericOutputField<string>
    {
        /// <summary>
        /// Creates the field under an output with the CADDynamicComponentField type; the
        /// parameterless constructor leaves everything at the defaults below.
        /// </summary>
        public CADDynamicComponentField(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.CADDynamicComponentField, name)
        {

        }

        public CADDynamicComponentField()
        { }

        #region Properties for CADDynamicComponentFields

        /// <summary>
        /// The output this field points to. It is not marked for saving and not copied by Clone,
        /// and it notifies only on a real change.
        /// </summary>
        private IOutput m_referencedOutput;
        public IOutput ReferencedOutput
        {
            get { return m_referencedOutput; }
            set
            {
                bool changed = !Object.Equals(m_referencedOutput, value);
                m_referencedOutput = value;
                if (changed)
                {
                    NotifyPropertyChanged("ReferencedOutput");
                }
            }
        }

        /// <summary>
        /// The plane, point and axis reference names that follow are plain strings defaulting to
        /// empty; their setters notify no listener, so bound editors are not told when code changes
        /// them.
        /// </summary>
        private String m_planeCompRif = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String PlaneCompRif
        {
            get { return m_planeCompRif; }
            set { m_planeCompRif = value;}
        }

        private String m_planeRif = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String PlaneRif
        {
            get { return m_planeRif; }
            set { m_planeRif = value; }
        }

        private String m_planeCompX = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String PlaneCompX
        {
            get { return m_planeCompX; }
            set { m_planeCompX = value; }
        }

        private String m_planeCompY = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String PlaneCompY
        {
            get { return m_planeCompY; }
            set { m_planeCompY = value; }
        }

        private String m_planeX = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String PlaneX
        {
            get { return m_planeX; }
            set { m_planeX = value; }
        }

        private String m_planeY = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String PlaneY
        {
            get { return m_planeY; }
            set { m_planeY = value; }
        }

        private String m_planeCompZ = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String PlaneCompZ
        {
            get { return m_planeCompZ; }
            set { m_planeCompZ = value; }
        }

        private String m_planeZ = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String PlaneZ
        {
            get { return m_planeZ; }
            set { m_planeZ = value; }
        }


        private String m_pointCompRif1 = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String PointCompRif1
        {
            get { return m_pointCompRif1; }
            set { m_pointCompRif1 = value; }
        }

        private String m_pointRif1 = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String PointRif1
        {
            get { return m_pointRif1; }
            set { m_pointRif1 = value; }
        }

        private String m_pointCompRif2 = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String PointCompRif2
        {
            get { return m_pointCompRif2; }
            set { m_pointCompRif2 = value; }
        }

        private String m_pointRif2 = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String PointRif2
        {
            get { return m_pointRif2; }
            set { m_pointRif2 = value; }
        }


        private String m_axisConfRif = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String AxisConfRif
        {
            get { return m_axisConfRif; }
            set { m_axisConfRif = value; }
        }

        private String m_axisRif = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String AxisRif
        {
            get { return m_axisRif; }
            set { m_axisRif = value; }
        }


        private String m_addOrReplaceWithPath = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String AddOrReplaceWithPath
        {
            get { return m_addOrReplaceWithPath; }
            set { m_addOrReplaceWithPath = value; }
        }

        /// <summary>
        /// Three name and value pairs: each name is a string starting empty and each value a double
        /// starting at 0.0. Setting any of them raises no notification.
        /// </summary>
        private String m_dim1Name = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String Dim1Name
        {
            get { return m_dim1Name; }
            set { m_dim1Name = value; }
        }

        private double m_dim1Value = 0.0;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double Dim1Value
        {
            get { return m_dim1Value; }
            set { m_dim1Value = value; }
        }

        private String m_dim2Name = "";
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String Dim2Name
        {
            get { return m_dim2Name; }
            set { m_dim2Name = value; }
        }

        private double m_dim2Value = 0.0;
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double Dim2Value
        {
            get { return m_dim2Value; }
            set { m_dim2Value = value; }
        }

        private String m_dim3Name = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String Dim3Name
        {
            get { return m_dim3Name; }
            set { m_dim3Name = value; }
        }

        private double m_dim3Value = 0.0;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double Dim3Value
        {
            get { return m_dim3Value; }
            set { m_dim3Value = value; }
        }

        /// <summary>
        /// The three mate flags start as true and store any value silently.
        /// </summary>
        private bool m_mate1Alligned = true;
        [DefaultValue(true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool Mate1Alligned
        {
            get { return m_mate1Alligned; }
            set { m_mate1Alligned = value; }
        }

        private bool m_mate2Alligned = true;
        [DefaultValue(true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool Mate2Alligned
        {
            get { return m_mate2Alligned; }
            set { m_mate2Alligned = value; }
        }

        private bool m_mate3Alligned = true;
        [DefaultValue(true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool Mate3Alligned
        {
            get { return m_mate3Alligned; }
            set { m_mate3Alligned = value; }
        }

        /// <summary>
        /// Created on first read while still empty, so any read, for example by Clone, fixes the
        /// value from then on. Assigning an empty string makes the next read produce a fresh one.
        /// AddOnGUID follows the same rule independently.
        /// </summary>
        private String m_GUID = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String GUID
        {
            get
            {
                // Only the empty string triggers generation; a null assigned through the setter is
                // returned as null.
                if (m_GUID == "")
                { m_GUID = Guid.NewGuid().ToString(); }

                return m_GUID;
            }
            set { m_GUID = value; }
        }

        private String m_addOnGUID = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public String AddOnGUID
        {
            get
            {
                if (m_addOnGUID == "")
                { m_addOnGUID = Guid.NewGuid().ToString(); }

                return m_addOnGUID;
            }
            set { m_addOnGUID = value; }
        }

        /// <summary>
        /// The three distances default to 0.0 and change without notification.
        /// </summary>
        private double m_distance1 = 0.0;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double Distance1
        {
            get { return m_distance1; }
            set { m_distance1 = value; }
        }

        private double m_distance2 = 0.0;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double Distance2
        {
            get { return m_distance2; }
            set { m_distance2 = value; }
        }

        private double m_distance3 = 0.0;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double Distance3
        {
            get { return m_distance3; }
            set { m_distance3 = value; }
        }

        /// <summary>
        /// FilePath, NewName and PartFamilyName are the only saved settings here that notify on
        /// change, and they also carry IncludeWhenNotUserDefined.
        /// </summary>
        private string m_filePath = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [IncludeWhenNotUserDefined]
        public string FilePath
        { 
            get 
            {
                return m_filePath; 
            }
            set 
            {
                m_filePath = value;
                NotifyPropertyChanged("FilePath");
            }
        }

        private string m_newName = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [IncludeWhenNotUserDefined]
        public string NewName
        {
            get
            {
                return m_newName;
            }
            set
            {
                m_newName = value;
                NotifyPropertyChanged("NewName");
            }
        }

        private string m_partFamilyName = "";
        [DefaultValue("")]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [IncludeWhenNotUserDefined]
        public string PartFamilyName
        {
            get
            {
                return m_partFamilyName;
            }
            set
            {
                m_partFamilyName = value;
                NotifyPropertyChanged("PartFamilyName");
            }
        }

        /// <summary>
        /// Position and rotation values all start at 0.0 and change silently.
        /// </summary>
        private double m_xPos = 0.0;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double XPos
        {
            get { return m_xPos; }
            set { m_xPos = value; }
        }

        private double m_yPos = 0.0;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double YPos
        {
            get { return m_yPos; }
            set { m_yPos = value; }
        }

        private double m_zPos = 0.0;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double ZPos
        {
            get { return m_zPos; }
            set { m_zPos = value; }
        }

        private double m_xAngle = 0.0;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double XAngle
        {
            get { return m_xAngle; }
            set { m_xAngle = value; }
        }

        private double m_yAngle = 0.0;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double YAngle
        {
            get { return m_yAngle; }
            set { m_yAngle = value; }
        }

        private double m_zAngle = 0.0;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double ZAngle
        {
            get { return m_zAngle; }
            set { m_zAngle = value; }
        }

        /// <summary>
        /// Defaults to false, unlike the mate flags.
        /// </summary>
        private bool m_noMates = false;
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool NoMates
        {
            get { return m_noMates; }
            set { m_noMates = value; }
        }

        #endregion

        #region Clone Object

        /// <summary>
        /// Copies every saved setting from field into this one. Reading field.GUID and
        /// field.AddOnGUID generates them on the source if they are still empty, and the copy then
        /// shares both identifiers with it. ReferencedOutput and the inherited members are not
        /// copied. Only FilePath, NewName and PartFamilyName raise notifications during the copy.
        /// </summary>
        public void Clone(CADDynamicComponentField field)
        {
            this.PlaneCompRif = field.PlaneCompRif;
            this.PlaneRif = field.PlaneRif;
            this.PlaneCompX = field.PlaneCompX;
            this.PlaneCompY = field.PlaneCompY;
            this.PlaneX = field.PlaneX;
            this.PlaneY = field.PlaneY;
            this.PlaneCompZ = field.PlaneCompZ;
            this.PlaneZ = field.PlaneZ;
            this.PointCompRif1 = field.PointCompRif1;
            this.PointRif1 = field.PointRif1;
            this.PointCompRif2 = field.PointCompRif2;
            this.PointRif2 = field.PointRif2;
            this.AxisConfRif = field.AxisConfRif;
            this.AxisRif = field.AxisRif;
            this.AddOrReplaceWithPath = field.AddOrReplaceWithPath;
            this.Dim1Name = field.Dim1Name;
            this.Dim1Value = field.Dim1Value;
            this.Dim2Name = field.Dim2Name;
            this.Dim2Value = field.Dim2Value;
            this.Dim3Name = field.Dim3Name;
            this.Dim3Value = field.Dim3Value;
            this.Mate1Alligned = field.Mate1Alligned;
            this.Mate2Alligned = field.Mate2Alligned;
            this.Mate3Alligned = field.Mate3Alligned;
            this.GUID = field.GUID;
            this.AddOnGUID = field.AddOnGUID;
            this.Distance1 = field.Distance1;
            this.Distance2 = field.Distance2;
            this.Distance3 = field.Distance3;
            this.FilePath = field.FilePath;
            this.NewName = field.NewName;
            this.PartFamilyName = field.PartFamilyName;
            this.XPos = field.XPos;
            this.YPos = field.YPos;
            this.ZPos = field.ZPos;
            this.XAngle = field.XAngle;
            this.YAngle = field.YAngle;
            this.ZAngle = field.ZAngle;
            this.NoMates = field.NoMates;
        }
        #endregion
    }
}
