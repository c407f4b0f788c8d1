/*
 * The enums and delegates that the engine's classes share: the kinds of fields and outputs, the
 * three-state yes/no choice, where a dragged tree item may land, AutoCAD line weights, the modes
 * and callers of the add-component dialogs, the kinds of log messages, and the handler shapes of
 * the value, replace and children events.
 */
using System;
using System.Collections.Specialized;

namespace Engine
{
    #region Enums

    /// <summary>
    /// The kind of a field. Input fields, output fields and the types a field control accepts all
    /// draw on this one list; older names stay so that saved files still read.
    /// </summary>
    public enum FieldTypeEnum
    {
        // general
        ObjectField,
        InputField,
        OptionalInputField,
        RuleField,
        ReportField,
        RelationField,
        Expression,
        Equation,
        Table,
        SelectedList,
        // input fields
        StringField,
        TextField,
        simpleTextField,
        multilineTextField,
        HeadingField,
        BooleanField,
        BoolField,
        IntegerField,
        DoubleField,
        NumericField,
        ColorField,
        ImageField,
        OptionSetField,
        RectangleField,
        WizardResultField,
        TextBoxInputField,
        BigTextBoxInputField,
        CheckBoxInputField,
        ComboBoxInputField,
        TextBoxButtonInputField,
        TextBoxButtonOldInputField,
        AssemblyField,
        // value types
        String,
        StringType,
        BooleanType,
        True_False,
        Yes_No,
        Yes_No_Either,
        Checkbox,
        Float,
        Real,
        RealNumber,
        Number,
        NumberType,
        Angle,
        Date,
        DateType,
        ColorType,
        Image,
        File,
        Folder,
        Directory,
        Dropdown,
        NullableString,
        NullableInteger,
        NullableDouble,
        NullableDateTime,
        NullableColor,
        NullablePartSatelite,
        OBSOLETE_Measurement,
        OBSOLETE_Time,
        // CAD output fields: as with the Excel and Word fields below, a field's type (XField)
        // and the type the field factory asks for (X) are one value
        CADDimension,
        CADDimensionField = CADDimension,
        CADFeature,
        CADFeatureField = CADFeature,
        CADPlane,
        CADPlaneField = CADPlane,
        CADAxis,
        CADAxisField = CADAxis,
        CADCustomProperty,
        CADCustomPropertyField = CADCustomProperty,
        CADPartOrAssembly,
        CADPartOrAssemblyField = CADPartOrAssembly,
        CADDynamicComponent,
        CADDynamicComponentField = CADDynamicComponent,
        CADLib,
        CADLibFeatureField = CADLib,
        CADDrawingSheet,
        CADDrawingSheetField = CADDrawingSheet,
        CADDrawingView,
        CADDrawingViewField = CADDrawingView,
        CADBlockField,
        CADBlockArrayField,
        CADLayerField,
        CADTextField,
        CAD2DGeometry,
        // Excel and Word output fields: a field's type (XField) and the type the drivers and
        // the field factory ask for (X) are one value
        // Excel output fields
        ExcelCell,
        ExcelCellField = ExcelCell,
        ExcelSheet,
        ExcelSheetField = ExcelSheet,
        ExcelTable,
        ExcelTableField = ExcelTable,
        ExcelImage,
        ExcelImageField = ExcelImage,
        // Word output fields
        WordContent,
        WordContentField = WordContent,
        WordContentImage,
        WordContentImageField = WordContentImage,
        WordImage,
        WordImageField = WordImage,
        WordLine,
        WordLineField = WordLine,
        WordTable,
        WordTableField = WordTable,
        // a field's type (XField) and the type a field control accepts (X) are one value
        Text = TextField,
        Boolean = BooleanField,
        Integer = IntegerField,
        Double = DoubleField
    }

    /// <summary>
    /// The kind of an output, one for each driver that builds it.
    /// </summary>
    public enum OutputType
    {
        OutputSW,
        OutputInventor,
        OutputACAD,
        OutputExcel,
        OutputWord,
        OutputBOM,
        CADDrawing
    }

    /// <summary>
    /// A yes/no setting that may also be left open.
    /// </summary>
    public enum YesNoEither
    {
        Yes,
        No,
        Either
    }

    /// <summary>
    /// Where a dragged tree item may be dropped on a target: not at all, beside it or into it.
    /// </summary>
    public enum TreeviewDragTypeEnum
    {
        None,
        NextTo,
        Into
    }

    /// <summary>
    /// AutoCAD layer line weights, in hundredths of a millimetre; the negative values take the
    /// weight from the layer, the block or the drawing's default.
    /// </summary>
    public enum LayerLineWeight
    {
        lnWtByLwDefault = -3,
        lnWtByBlock = -2,
        lnWtByLayer = -1,
        lnWt000 = 0,
        lnWt005 = 5,
        lnWt009 = 9,
        lnWt013 = 13,
        lnWt015 = 15,
        lnWt018 = 18,
        lnWt020 = 20,
        lnWt025 = 25,
        lnWt030 = 30,
        lnWt035 = 35,
        lnWt040 = 40,
        lnWt050 = 50,
        lnWt053 = 53,
        lnWt060 = 60,
        lnWt070 = 70,
        lnWt080 = 80,
        lnWt090 = 90,
        lnWt100 = 100,
        lnWt106 = 106,
        lnWt120 = 120,
        lnWt140 = 140,
        lnWt158 = 158,
        lnWt200 = 200,
        lnWt211 = 211
    }

    /// <summary>
    /// Whether a component is added at the top of an output or nested in another component.
    /// </summary>
    public enum AddComponentMode
    {
        Standard,
        Nested
    }

    /// <summary>
    /// What the add-component dialog was opened for.
    /// </summary>
    public enum AddComponentCaller
    {
        AddConfigurator,
        AddSWxComponent
    }

    /// <summary>
    /// The kind of a line in a driver's log.
    /// </summary>
    public enum LogMessageType
    {
        Information,
        Warning,
        Error
    }

    #endregion

    #region Structs

    /// <summary>
    /// One message of a driver's log, with the configurator it is about and that configurator's
    /// parent.
    /// </summary>
    public struct LogItmSTRUCT
    {
        public string Description;
        public LogMessageType MessageType;
        public string ProjectName;
        public string ParentProjectName;
    }

    #endregion

    #region Delegates

    /// <summary>
    /// Raised after an input field's value changed.
    /// </summary>
    public delegate void ValueChangedEventHandler(object oldValue, object newValue);

    /// <summary>
    /// Raised when an input field has been replaced by a new one (e.g. of another type).
    /// </summary>
    public delegate void OnReplaceFieldEventHandler(IGenericInputField oldField, IGenericInputField newField);

    /// <summary>
    /// Raised when a collection or one of the collections below it changed.
    /// </summary>
    public delegate void ChildrenChangedEventHandler(object sender, NotifyCollectionChangedEventArgs e);

    /// <summary>
    /// Raised when an item of a collection, or below it, got a new name.
    /// </summary>
    public delegate void ChildNameChangedEventHandler(object sender, string newName);

    /// <summary>
    /// The generated rule function that gives a master list cell its value.
    /// </summary>
    public delegate object MasterListCellValueDelegate();

    #endregion
}
