/*
 * Converts between the FieldTypeEnum values and their localized display names in the resource
 * strings, for use as a WPF binding converter. Convert turns an enum value into its name.
 * ConvertBack matches a name against those same resource strings, ignoring case, to get the enum
 * back. The two static methods build the name lists for pickers. Every name in those lists has a
 * ConvertBack branch, so any choice from a list converts back to the enum it came from.
 */
using System;

namespace Engine
{
    public class FieldTypeToStringConverter : System.Windows.Data.IValueConverter
    {
        /// <summary>
        /// Any value with no case, or a cast that fails, gives the Object name. Unboxing a null
        /// value throws NullReferenceException and a non-enum value throws InvalidCastException;
        /// the catch turns both into the Object name, so the binding always gets a string.
        /// </summary>
        public object Convert(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            try
            {
                FieldTypeEnum fieldType = (FieldTypeEnum)value;
                switch (fieldType)
                {
                    case FieldTypeEnum.ObjectField:
                        return Engine.Properties.Resources.FieldTypeObject;
                    case FieldTypeEnum.DoubleField:
                        return Engine.Properties.Resources.FieldTypeDouble;
                    case FieldTypeEnum.IntegerField:
                        return Engine.Properties.Resources.FieldTYpeInteger;
                    case FieldTypeEnum.TextField:
                        return Engine.Properties.Resources.FieldTypeText;
                    case FieldTypeEnum.BooleanField:
                        return Engine.Properties.Resources.FieldTypeBoolean;
                    case FieldTypeEnum.ColorField:
                        return Engine.Properties.Resources.FieldTypeColor;
                    case FieldTypeEnum.CADCustomPropertyField:
                        return Engine.Properties.Resources.FieldTypeCADCustomProperty;
                    case FieldTypeEnum.CADDimensionField:
                        return Engine.Properties.Resources.FieldTypeCADDimension;
                    case FieldTypeEnum.CADFeatureField:
                        return Engine.Properties.Resources.FieldTypeCADFeature;
                    case FieldTypeEnum.CADPartOrAssemblyField:
                        return Engine.Properties.Resources.FieldTypeCADPartOrAssembly;
                    case FieldTypeEnum.CADDrawingViewField:
                        return Engine.Properties.Resources.FieldTypeCADDrawingView;
                    case FieldTypeEnum.CADDrawingSheetField:
                        return Engine.Properties.Resources.FieldTypeCADDrawingSheet;
                    case FieldTypeEnum.CADPlaneField:
                        return Engine.Properties.Resources.FieldTypeCADPlane;
                    case FieldTypeEnum.CADAxisField:
                        return Engine.Properties.Resources.FieldTypeCADAxis;
                    default:
                        // Debug.Assert only fires in Debug builds, so a Release build returns the
                        // Object name without any signal.
                        System.Diagnostics.Debug.Assert(false);
                        return Engine.Properties.Resources.FieldTypeObject;
                }
            }
            catch (Exception)
            {
                System.Diagnostics.Debug.Assert(false);
                return Engine.Properties.Resources.FieldTypeObject;
            }
        }

        /// <summary>
        /// Each branch lowercases both the input and one resource string and compares them, so the
        /// first match in branch order wins. For example, input that differs from the Double
        /// resource only in letter case returns DoubleField. ToLower uses the current culture, not
        /// the culture parameter.
        /// </summary>
        public object ConvertBack(object value, Type targetType, object parameter, System.Globalization.CultureInfo culture)
        {
            // This cast is outside any try block, unlike the one in Convert. A non-string value
            // throws InvalidCastException to the caller, while null passes the cast and is handled
            // below.
            string stringValue = (string)value;
            // Null is treated as the Object type without an assert, so an empty binding source
            // does not trip the debugger.
            if (stringValue is null)
                return FieldTypeEnum.ObjectField;
            else if (stringValue.ToLower() == Engine.Properties.Resources.FieldTypeBoolean.ToLower())
                return FieldTypeEnum.BooleanField;
            else if (stringValue.ToLower() == Engine.Properties.Resources.FieldTypeDouble.ToLower())
                return FieldTypeEnum.DoubleField;
            else if (stringValue.ToLower() == Engine.Properties.Resources.FieldTYpeInteger.ToLower())
                return FieldTypeEnum.IntegerField;
            else if (stringValue.ToLower() == Engine.Properties.Resources.FieldTypeText.ToLower())
                return FieldTypeEnum.TextField;
            else if (stringValue.ToLower() == Engine.Properties.Resources.FieldTypeColor.ToLower())
                return FieldTypeEnum.ColorField;
            else if (stringValue.ToLower() == Engine.Properties.Resources.FieldTypeObject.ToLower())
                return FieldTypeEnum.ObjectField;
            else if (stringValue.ToLower() == Engine.Properties.Resources.FieldTypeCADAxis.ToLower())
                return FieldTypeEnum.CADAxisField;
            else if (stringValue.ToLower() == Engine.Properties.Resources.FieldTypeCADCustomProperty.ToLower())
                return FieldTypeEnum.CADCustomPropertyField;
            else if (stringValue.ToLower() == Engine.Properties.Resources.FieldTypeCADDimension.ToLower())
                return FieldTypeEnum.CADDimensionField;
            else if (stringValue.ToLower() == Engine.Properties.Resources.FieldTypeCADFeature.ToLower())
                return FieldTypeEnum.CADFeatureField;
            else if (stringValue.ToLower() == Engine.Properties.Resources.FieldTypeCADPartOrAssembly.ToLower())
                return FieldTypeEnum.CADPartOrAssemblyField;
            else if (stringValue.ToLower() == Engine.Properties.Resources.FieldTypeCADPlane.ToLower())
                return FieldTypeEnum.CADPlaneField;
            else if (stringValue.ToLower() == Engine.Properties.Resources.FieldTypeCADDrawingView.ToLower())
                return FieldTypeEnum.CADDrawingViewField;
            else if (stringValue.ToLower() == Engine.Properties.Resources.FieldTypeCADDrawingSheet.ToLower())
                return FieldTypeEnum.CADDrawingSheetField;
            else
            {
                // Text that matches none of the names asserts in Debug builds and falls back to
                // ObjectField. The caller never gets an unconverted value.
                System.Diagnostics.Debug.Assert(false);
                return FieldTypeEnum.ObjectField;
            }
        }

        /// <summary>
        /// Builds a new collection on every call, so a caller that changes its copy does not affect
        /// other callers. The order Boolean, Double, Integer, Text, Color, Object is the order
        /// shown in the picker.
        /// </summary>
        public static System.Collections.ObjectModel.ObservableCollection<string> GetInputFieldTypeStrings()
        {
            var types = new System.Collections.ObjectModel.ObservableCollection<string>();
            types.Add(Properties.Resources.FieldTypeBoolean);
            types.Add(Engine.Properties.Resources.FieldTypeDouble);
            types.Add(Engine.Properties.Resources.FieldTYpeInteger);
            types.Add(Engine.Properties.Resources.FieldTypeText);
            types.Add(Engine.Properties.Resources.FieldTypeColor);
            types.Add(Engine.Properties.Resources.FieldTypeObject);
            return types;
        }

        /// <summary>
        /// Lists the six 3D CAD kinds, with Axis first; the drawing view and sheet are left out. Like
        /// the input list, it is a fresh collection on each call.
        /// </summary>
        public static System.Collections.ObjectModel.ObservableCollection<string> Get3DCADFieldTypeStrings()
        {
            var types = new System.Collections.ObjectModel.ObservableCollection<string>();
            types.Add(Engine.Properties.Resources.FieldTypeCADAxis);
            types.Add(Engine.Properties.Resources.FieldTypeCADCustomProperty);
            types.Add(Engine.Properties.Resources.FieldTypeCADDimension);
            types.Add(Engine.Properties.Resources.FieldTypeCADFeature);
            types.Add(Engine.Properties.Resources.FieldTypeCADPartOrAssembly);
            types.Add(Engine.Properties.Resources.FieldTypeCADPlane); 
            return types;
        }


    }
}
