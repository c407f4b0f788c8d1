/*
 * Holds one drawing view produced as a boolean output of a parent output: its position, size, a
 * scale split into numerator and denominator, and flags for auto-size, auto-dimension,
 * auto-position, deletion and processing. Every setter reports through NotifyPropertyChanged, most
 * only when the stored value actually changes. The two scale parts are kept above zero. The
 * constructor sets the output's value to true with the rule code "True" and a binding taken from a
 * resource string, so a new view starts out on.
 */
using System;
using System.ComponentModel;

namespace Engine
{
    [KBObject(true, true, false, // In, out, resource
        new string[] { "ParentOutput", "Name" }, "", "", "")] // names of dependent properties
    public class CADDrawingView : GenericOutputField<bool>
    {
        #region Rule Facing Behavior

        // X, Y, Width and Height all start at zero and are hidden from property browsing, unlike
        // the scale and auto settings; their setters notify only on a real change.
        private double m_x = 0d;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [Browsable(false)]
        public double X
        {
            get { return m_x; }
            set
            {
                bool changed = !object.Equals(m_x, value);
                m_x = value;
                if (changed)
                    NotifyPropertyChanged("X");
            }
        }

        private double m_y = 0d;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [Browsable(false)]
        public double Y
        {
            get { return m_y; }
            set
            {
                bool changed = !object.Equals(m_y, value);
                m_y = value;
                if (changed)
                    NotifyPropertyChanged("Y");
            }
        }

        // Starts false and, like the position and size setters, notifies only on a real change.
        private bool m_useCustomScale = false;
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool UseCustomScale
        {
            get { return m_useCustomScale; }
            set
            {
                bool changed = !object.Equals(m_useCustomScale, value);
                m_useCustomScale = value;
                if (changed)
                    NotifyPropertyChanged("UseCustomScale");
            }
        }

        private double m_width = 0d;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [Browsable(false)]
        public double Width
        {
            get { return m_width; }
            set
            {
                bool changed = !object.Equals(m_width, value);
                m_width = value;
                if (changed)
                    NotifyPropertyChanged("Width");
            }
        }

        private double m_height = 0d;
        [DefaultValue(0.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [Browsable(false)]
        public double Height
        {
            get { return m_height; }
            set
            {
                bool changed = !object.Equals(m_height, value);
                m_height = value;
                if (changed)
                    NotifyPropertyChanged("Height");
            }
        }

        private double m_scaleNumerator = 1d;
        [DefaultValue(1.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double ScaleNumerator
        {
            get { return m_scaleNumerator; }
            set
            {
                // Any zero or negative value is replaced with 0.1 before the change check, so
                // setting -3 stores 0.1, and setting 0 while 0.1 is already stored raises no
                // notification.
                if (value <= 0d)
                    value = 0.1d; // minium scale
                bool changed = !object.Equals(m_scaleNumerator, value);
                m_scaleNumerator = value;
                if (changed)
                    NotifyPropertyChanged("ScaleNumerator");
                
            }
        }

        private double m_scaleDenominator = 1d;
        [DefaultValue(1.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public double ScaleDenominator
        {
            get { return m_scaleDenominator; }
            set
            {
                // Same clamp as the numerator, so neither part can hold zero or a negative number;
                // both start at 1.
                if (value <= 0d)
                    value = 0.1d; // minium scale
                bool changed = !object.Equals(m_scaleDenominator, value);
                m_scaleDenominator = value;
                if (changed)
                    NotifyPropertyChanged("ScaleDenominator");
            }
        }

        // Marked None for file inclusion, unlike most settings here, which are marked Both; it
        // starts false and notifies only on change.
        private bool m_processed = false;
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public bool Processed
        {
            get { return m_processed; }
            set
            {
                bool changed = !object.Equals(m_processed, value);
                m_processed = value;
                if (changed)
                    NotifyPropertyChanged("Processed");
            }
        }

        // Autosize and AutoDimension both default to false and notify only when the value changes.
        private bool m_Autosize = false;
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool Autosize
        {
            get { return m_Autosize; }
            set
            {
                bool changed = !object.Equals(m_Autosize, value);
                m_Autosize = value;
                if (changed)
                    NotifyPropertyChanged("Autosize");
            }
        }

        private bool m_autoDimension = false;
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        [DefaultValue(false)]
        public bool AutoDimension
        {
            get { return m_autoDimension; }
            set
            {
                bool changed = !object.Equals(m_autoDimension, value);
                m_autoDimension = value;
                if (changed)
                    NotifyPropertyChanged("AutoDimension");
            }
        }
                
        // Notifies on every assignment, even when the value is unchanged, unlike the
        // change-checked setters above; AutoPosition and OriginalScale below behave the same way.
        private bool m_isDeleted = false;
        [DefaultValue(false)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool IsDeleted
        {
            get { return m_isDeleted; }
            set { m_isDeleted = value; NotifyPropertyChanged("IsDeleted"); }
        }

        // The only flag in this class that defaults to true.
        private bool m_autoPosition = true;
        [DefaultValue(true)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.Both)]
        public bool AutoPosition
        {
            get { return m_autoPosition; }
            set { m_autoPosition = value; NotifyPropertyChanged("AutoPosition"); }
        }

        // Starts at 1 and has no lower bound, unlike ScaleNumerator and ScaleDenominator; like
        // Processed it is marked None for file inclusion.
        private double m_originalScale = 1d;
        [DefaultValue(1.0)]
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public double OriginalScale
        {
            get { return m_originalScale; }
            set { m_originalScale = value; NotifyPropertyChanged("OriginalScale"); }
        }


       #endregion

        #region Constructor
        // The output and name go to the base constructor together with the CADDrawingViewField
        // type and are assigned again here; BindToField comes from the CustomRule resource.
        public CADDrawingView(IOutput parentOutput, string name)
            : base(parentOutput, FieldTypeEnum.CADDrawingViewField, name)
        {
            this.ParentOutput = parentOutput;
            this.Name = name;
            this.Value = true;
            this.BindToField = Engine.Properties.Resources.CustomRule;
            this.ValueRuleCode = "True";
        }
        #endregion
        #region Overrides
        [IncludeInFile(IncludeInFileAttribute.FileTypeEnum.None)]
        public override System.Windows.Media.ImageSource TreeViewIconSource
        {
            // Loads the 16-pixel tree icon from the named image on every read, passing null as the
            // first argument.
            get
            {
                return UtilityFunctions.GetImageFromConfigurator(null, "SW_VIEW_16x16.png", 16);
            }
        }
        #endregion
    }
}
