/*
 * The interfaces of the engine's tree and fields: an item of the skinnable tree views
 * (ITreeviewInterop), an input field and an output field seen without their value type
 * (IGenericInputField, IGenericOutputField), an output of a configurator (IOutput), the control that
 * shows an input field (IGenericFieldControl), the control that shows a page (IPageControl), a cell
 * of a master list (IMasterListCell) and the CAD helpers (I3DCADUtilities).
 */
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Windows.Controls;
using System.Windows.Media;

namespace Engine
{
    #region ITreeviewInterop
    /// <summary>
    /// An item of the tree views: its parent and children, its icon and state, the context menus it
    /// offers, and how it is moved, dropped, cloned and deleted.
    /// </summary>
    public interface ITreeviewInterop : INamedObject
    {
        ITreeviewInterop Parent { get; set; }
        object Children { get; }
        /// <summary>
        /// The children for TreeView.ItemsSource, which uses the tree item's Tag.
        /// </summary>
        object Children2 { get; }
        ImageSource TreeViewIconSource { get; }
        bool IsSelected { get; set; }
        bool IsExpanded { get; set; }
        bool LargeEditMode { get; set; }
        ContextMenuClass GetContextMenuInfo();
        ContextMenuClass GetContextMenuInfo2();
        ITreeviewInterop Clone(ITreeviewInterop newParent);
        void MoveAbove(ITreeviewInterop target);
        bool BeforeDelete();
        TreeviewDragTypeEnum ValidateTarget(ITreeviewInterop target);
    }
    #endregion

    #region IGenericInputField
    /// <summary>
    /// An input field of a configurator page, whatever the type of its value.
    /// </summary>
    public interface IGenericInputField : IGenericField, IKBObject, INamedObject, IHierarchicalObject, ITreeviewInterop, ICodeOwner
    {
        new string Name { get; set; }
        event ValueChangedEventHandler ValueChanged;
        event OnReplaceFieldEventHandler OnReplaceField;
        object Value { get; set; }
        Type DataType { get; }
        ConfiguratorGroup ParentGroup { get; set; }
        ConfiguratorPage ParentPage { get; }
        ConfiguratorProject ParentConfigurator { get; }
        IGenericFieldControl FieldControl { get; set; }
        ObservableCollection<BreakPoint> BreakPoints { get; }
        string Caption { get; }
        string DBConnectionString { get; }
        DataTable DBDataTable { get; }
        string DataSourceName { get; set; }
        string DataSourceValuePath { get; set; }
        string Description { get; }
        bool EasySQL { get; set; }
        ObservableCollectionItemEvents<ReferencedField> EasySQLReferencedFields { get; set; }
        bool EasySQLShowAllColumns { get; set; }
        String EasySQLTableName { get; set; }
        bool Enabled { get; set; }
        string EncodedValueChangedCode { get; set; }
        DataSourceInfo GetDataSourceInfoObject();
        bool HasFocus { get; set; }
        double Height { get; set; }
        String IconFilename { get; set; }
        string InvalidReason { get; set; }
        bool IsDBReady { get; }
        double Left { get; set; }
        ObservableCollectionItemEvents<LanguageTag> LocalizedCaptions { get; set; }
        ObservableCollectionItemEvents<LanguageTag> LocalizedDescriptions { get; set; }
        double Max { get; set; }
        double Min { get; set; }
        void OnConfiguratorDoneInitializing();
        int Precision { get; set; }
        void RaiseValueChangedEvent(object oldValue, object newValue, bool fireConfiguratorChildValueChanged);
        void ReplaceField(IGenericInputField fieldToReplace);
        string SQLQuery { get; set; }
        double Top { get; set; }
        bool UseCustomCaption { get; set; }
        bool Valid { get; set; }
        ObservableCollectionItemEvents<XComboBoxItem> ValueList { get; set; }
        int ValueListImageHeight { get; set; }
        string ValueListValuePath { get; set; }
        string ViewerFilename { get; set; }
        bool Visible { get; set; }
        double Width { get; set; }
    }
    #endregion

    #region IGenericOutputField
    /// <summary>
    /// A field of an output, whatever the type of its value.
    /// </summary>
    public interface IGenericOutputField : IGenericField, IKBObject, INamedObject, IHierarchicalObject, ITreeviewInterop, ICodeOwner
    {
        new string Name { get; set; }
        object Value { get; set; }
        Type DataType { get; }
        IOutput ParentOutput { get; set; }
        ConfiguratorProject ParentConfigurator { get; }
        string FullName { get; set; }
        string ValueRuleCode { get; set; }
        string ValueRuleName { get; }
    }
    #endregion

    #region IOutput
    /// <summary>
    /// An output of a configurator (a CAD model, a drawing, a workbook, a document, a bill of
    /// materials) with its fields and actions.
    /// </summary>
    public interface IOutput : IKBObject, INamedObject, IHierarchicalObject, ITreeviewInterop, ICodeOwner
    {
        ConfiguratorProject ParentConfigurator { get; set; }
        OutputType OutputType { get; set; }
        ObservableCollectionIHierarchicalObject<IGenericOutputField> OutputFields { get; set; }
        ObservableCollection<OutputAction> Actions { get; }
        string FilePath { get; set; }
        string NewFilePath { get; set; }
        string GUID { get; set; }
        bool Enabled { get; set; }
    }
    #endregion

    #region IGenericFieldControl
    /// <summary>
    /// The control that shows an input field on a page.
    /// </summary>
    public interface IGenericFieldControl
    {
        IGenericInputField ParentField { get; set; }
        bool IsWatched { get; set; }
        YesNoEither LimitToList { get; }
        IGenericFieldControl Clone(IGenericInputField parentField);
        IGenericFieldControl Clone();
        bool AllowType(FieldTypeEnum type);
    }
    #endregion

    #region IPageControl
    /// <summary>
    /// The control that shows a configurator page.
    /// </summary>
    public interface IPageControl : ICodeOwner
    {
        ConfiguratorPage ParentPage { get; set; }
        UIElementCollection Children { get; }
        IPageControl Clone(ConfiguratorPage newParentPage);
    }
    #endregion

    #region IMasterListCell
    /// <summary>
    /// A cell of a master list row, whatever the type of its value.
    /// </summary>
    public interface IMasterListCell : IKBObject, ICodeOwner
    {
        string ColumnName { get; set; }
        string MasterListCellRuleCode { get; set; }
        string FunctionName { get; }
        bool HasRule { get; }
        object ValueAsObject { get; }
        Type DataType { get; }
        MasterListRow ParentMasterListRow { get; set; }
        MasterListCellValueDelegate Callback { get; set; }
        IMasterListCell Clone(MasterListRow parentMasterListRow, Type newType);
    }
    #endregion

    #region I3DCADUtilities
    /// <summary>
    /// What the engine asks of a 3D CAD host: the name and type of the current selection, its
    /// process name and opening a document.
    /// </summary>
    public interface I3DCADUtilities
    {
        bool GetSelectedNameAndType(out string fullName, out string suggestedName, out FieldTypeEnum fieldType);
        string ProcessName { get; }
        bool OpenDoc(string path);
    }
    #endregion
}
