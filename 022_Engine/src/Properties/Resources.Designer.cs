namespace Engine.Properties
{
    using System;

    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), System.Diagnostics.DebuggerNonUserCodeAttribute()]
    public class Resources
    {
        private static System.Resources.ResourceManager resourceMan;
        private static System.Globalization.CultureInfo resourceCulture;

        internal Resources()
        {
        }

        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        public static System.Resources.ResourceManager ResourceManager
        {
            get
            {
                if (object.ReferenceEquals(resourceMan, null))
                {
                    System.Resources.ResourceManager temp = new System.Resources.ResourceManager("Engine.Properties.Resources", typeof(Resources).Assembly);
                    resourceMan = temp;
                }
                return resourceMan;
            }
        }

        [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
        public static System.Globalization.CultureInfo Culture
        {
            get
            {
                return resourceCulture;
            }
            set
            {
                resourceCulture = value;
            }
        }

        public static string ACADInstanceCreationFailed
        {
            get
            {
                return ResourceManager.GetString("ACADInstanceCreationFailed", resourceCulture);
            }
        }

        public static string ACADResultsLog
        {
            get
            {
                return ResourceManager.GetString("ACADResultsLog", resourceCulture);
            }
        }

        public static string Add
        {
            get
            {
                return ResourceManager.GetString("Add", resourceCulture);
            }
        }

        public static string AddAction
        {
            get
            {
                return ResourceManager.GetString("AddAction", resourceCulture);
            }
        }

        public static string AddComponent
        {
            get
            {
                return ResourceManager.GetString("AddComponent", resourceCulture);
            }
        }

        public static string AddDataSource
        {
            get
            {
                return ResourceManager.GetString("AddDataSource", resourceCulture);
            }
        }

        public static string AddDrawing
        {
            get
            {
                return ResourceManager.GetString("AddDrawing", resourceCulture);
            }
        }

        public static string AddDrawingView
        {
            get
            {
                return ResourceManager.GetString("AddDrawingView", resourceCulture);
            }
        }

        public static string AddField
        {
            get
            {
                return ResourceManager.GetString("AddField", resourceCulture);
            }
        }

        public static string AddGroup
        {
            get
            {
                return ResourceManager.GetString("AddGroup", resourceCulture);
            }
        }

        public static string AddingResourceFailed
        {
            get
            {
                return ResourceManager.GetString("AddingResourceFailed", resourceCulture);
            }
        }

        public static string AddOutput
        {
            get
            {
                return ResourceManager.GetString("AddOutput", resourceCulture);
            }
        }

        public static string AddOutputField
        {
            get
            {
                return ResourceManager.GetString("AddOutputField", resourceCulture);
            }
        }

        public static string AddPage
        {
            get
            {
                return ResourceManager.GetString("AddPage", resourceCulture);
            }
        }

        public static string AddResource
        {
            get
            {
                return ResourceManager.GetString("AddResource", resourceCulture);
            }
        }

        public static string Address
        {
            get
            {
                return ResourceManager.GetString("Address", resourceCulture);
            }
        }

        public static string AddRow
        {
            get
            {
                return ResourceManager.GetString("AddRow", resourceCulture);
            }
        }

        public static string AddToConfigurator
        {
            get
            {
                return ResourceManager.GetString("AddToConfigurator", resourceCulture);
            }
        }

        public static string AddToELTALIA
        {
            get
            {
                return ResourceManager.GetString("AddToELTALIA", resourceCulture);
            }
        }

        public static string AdvancedCodeOptions
        {
            get
            {
                return ResourceManager.GetString("AdvancedCodeOptions", resourceCulture);
            }
        }

        public static string AdvancedCodePropertiesDesc
        {
            get
            {
                return ResourceManager.GetString("AdvancedCodePropertiesDesc", resourceCulture);
            }
        }

        public static string AdvancedCodePropertiesName
        {
            get
            {
                return ResourceManager.GetString("AdvancedCodePropertiesName", resourceCulture);
            }
        }

        public static string AlignedAntiAligned
        {
            get
            {
                return ResourceManager.GetString("AlignedAntiAligned", resourceCulture);
            }
        }

        public static string AlreadyExistsInTheOutputWithName
        {
            get
            {
                return ResourceManager.GetString("AlreadyExistsInTheOutputWithName", resourceCulture);
            }
        }

        public static string AppName
        {
            get
            {
                return ResourceManager.GetString("AppName", resourceCulture);
            }
        }

        public static string AskToClearFolderFORMAT
        {
            get
            {
                return ResourceManager.GetString("AskToClearFolderFORMAT", resourceCulture);
            }
        }

        public static string AskToSaveChangesFORMAT
        {
            get
            {
                return ResourceManager.GetString("AskToSaveChangesFORMAT", resourceCulture);
            }
        }

        public static string AutoCADDrawing
        {
            get
            {
                return ResourceManager.GetString("AutoCADDrawing", resourceCulture);
            }
        }

        public static string AutoDimension
        {
            get
            {
                return ResourceManager.GetString("AutoDimension", resourceCulture);
            }
        }

        public static string AutoDimensionDesc
        {
            get
            {
                return ResourceManager.GetString("AutoDimensionDesc", resourceCulture);
            }
        }

        public static string AutoIncrementBuildNumberDesc
        {
            get
            {
                return ResourceManager.GetString("AutoIncrementBuildNumberDesc", resourceCulture);
            }
        }

        public static string AutoIncrementBuildNumberName
        {
            get
            {
                return ResourceManager.GetString("AutoIncrementBuildNumberName", resourceCulture);
            }
        }

        public static string AutoPosition
        {
            get
            {
                return ResourceManager.GetString("AutoPosition", resourceCulture);
            }
        }

        public static string AutoPositionDesc
        {
            get
            {
                return ResourceManager.GetString("AutoPositionDesc", resourceCulture);
            }
        }

        public static string Autosize
        {
            get
            {
                return ResourceManager.GetString("Autosize", resourceCulture);
            }
        }

        public static string AutosizeDesc
        {
            get
            {
                return ResourceManager.GetString("AutosizeDesc", resourceCulture);
            }
        }

        public static string BackWithDictionaryIsFalse
        {
            get
            {
                return ResourceManager.GetString("BackWithDictionaryIsFalse", resourceCulture);
            }
        }

        public static string BatchSaveAsAssembly
        {
            get
            {
                return ResourceManager.GetString("BatchSaveAsAssembly", resourceCulture);
            }
        }

        public static string BindToField
        {
            get
            {
                return ResourceManager.GetString("BindToField", resourceCulture);
            }
        }

        public static string BOM
        {
            get
            {
                return ResourceManager.GetString("BOM", resourceCulture);
            }
        }

        public static string BOMColDescDescription
        {
            get
            {
                return ResourceManager.GetString("BOMColDescDescription", resourceCulture);
            }
        }

        public static string BOMColDescID
        {
            get
            {
                return ResourceManager.GetString("BOMColDescID", resourceCulture);
            }
        }

        public static string BOMColDescMPN
        {
            get
            {
                return ResourceManager.GetString("BOMColDescMPN", resourceCulture);
            }
        }

        public static string BOMColDescPN
        {
            get
            {
                return ResourceManager.GetString("BOMColDescPN", resourceCulture);
            }
        }

        public static string BOMColDescTotalCost
        {
            get
            {
                return ResourceManager.GetString("BOMColDescTotalCost", resourceCulture);
            }
        }

        public static string BOMColDescUnitCost
        {
            get
            {
                return ResourceManager.GetString("BOMColDescUnitCost", resourceCulture);
            }
        }

        public static string BOMColDescUnitOfMeasure
        {
            get
            {
                return ResourceManager.GetString("BOMColDescUnitOfMeasure", resourceCulture);
            }
        }

        public static string BOMColDescUnitQty
        {
            get
            {
                return ResourceManager.GetString("BOMColDescUnitQty", resourceCulture);
            }
        }

        public static string BOMColNameDescription
        {
            get
            {
                return ResourceManager.GetString("BOMColNameDescription", resourceCulture);
            }
        }

        public static string BOMColNameID
        {
            get
            {
                return ResourceManager.GetString("BOMColNameID", resourceCulture);
            }
        }

        public static string BOMColNameMPN
        {
            get
            {
                return ResourceManager.GetString("BOMColNameMPN", resourceCulture);
            }
        }

        public static string BOMColNamePN
        {
            get
            {
                return ResourceManager.GetString("BOMColNamePN", resourceCulture);
            }
        }

        public static string BOMColNameTotalCost
        {
            get
            {
                return ResourceManager.GetString("BOMColNameTotalCost", resourceCulture);
            }
        }

        public static string BOMColNameUnitCost
        {
            get
            {
                return ResourceManager.GetString("BOMColNameUnitCost", resourceCulture);
            }
        }

        public static string BOMColNameUnitOfMeasure
        {
            get
            {
                return ResourceManager.GetString("BOMColNameUnitOfMeasure", resourceCulture);
            }
        }

        public static string BOMColNameUnitQty
        {
            get
            {
                return ResourceManager.GetString("BOMColNameUnitQty", resourceCulture);
            }
        }

        public static string BOMDataTypeBoolean
        {
            get
            {
                return ResourceManager.GetString("BOMDataTypeBoolean", resourceCulture);
            }
        }

        public static string BOMDataTypeDecimal
        {
            get
            {
                return ResourceManager.GetString("BOMDataTypeDecimal", resourceCulture);
            }
        }

        public static string BOMDataTypeDouble
        {
            get
            {
                return ResourceManager.GetString("BOMDataTypeDouble", resourceCulture);
            }
        }

        public static string BOMDataTypeInteger
        {
            get
            {
                return ResourceManager.GetString("BOMDataTypeInteger", resourceCulture);
            }
        }

        public static string BOMDataTypeString
        {
            get
            {
                return ResourceManager.GetString("BOMDataTypeString", resourceCulture);
            }
        }

        public static string BtnBack
        {
            get
            {
                return ResourceManager.GetString("BtnBack", resourceCulture);
            }
        }

        public static string BtnBackRecording
        {
            get
            {
                return ResourceManager.GetString("BtnBackRecording", resourceCulture);
            }
        }

        public static string BtnBackRecordingDesc
        {
            get
            {
                return ResourceManager.GetString("BtnBackRecordingDesc", resourceCulture);
            }
        }

        public static string BtnBackRecordingToEnd
        {
            get
            {
                return ResourceManager.GetString("BtnBackRecordingToEnd", resourceCulture);
            }
        }

        public static string BtnBackRecordingToEndDesc
        {
            get
            {
                return ResourceManager.GetString("BtnBackRecordingToEndDesc", resourceCulture);
            }
        }

        public static string BtnBuild
        {
            get
            {
                return ResourceManager.GetString("BtnBuild", resourceCulture);
            }
        }

        public static string BtnClose
        {
            get
            {
                return ResourceManager.GetString("BtnClose", resourceCulture);
            }
        }

        public static string BtnCloseConfigurator
        {
            get
            {
                return ResourceManager.GetString("BtnCloseConfigurator", resourceCulture);
            }
        }

        public static string BtnNewConf
        {
            get
            {
                return ResourceManager.GetString("BtnNewConf", resourceCulture);
            }
        }

        public static string BtnNext
        {
            get
            {
                return ResourceManager.GetString("BtnNext", resourceCulture);
            }
        }

        public static string BtnOpen
        {
            get
            {
                return ResourceManager.GetString("BtnOpen", resourceCulture);
            }
        }

        public static string BtnPauseRecording
        {
            get
            {
                return ResourceManager.GetString("BtnPauseRecording", resourceCulture);
            }
        }

        public static string BtnPauseRecordingDesc
        {
            get
            {
                return ResourceManager.GetString("BtnPauseRecordingDesc", resourceCulture);
            }
        }

        public static string BtnPlayRecording
        {
            get
            {
                return ResourceManager.GetString("BtnPlayRecording", resourceCulture);
            }
        }

        public static string BtnPlayRecordingDesc
        {
            get
            {
                return ResourceManager.GetString("BtnPlayRecordingDesc", resourceCulture);
            }
        }

        public static string BtnPlayRecordingToEnd
        {
            get
            {
                return ResourceManager.GetString("BtnPlayRecordingToEnd", resourceCulture);
            }
        }

        public static string BtnPlayRecordingToEndDesc
        {
            get
            {
                return ResourceManager.GetString("BtnPlayRecordingToEndDesc", resourceCulture);
            }
        }

        public static string BtnRestart
        {
            get
            {
                return ResourceManager.GetString("BtnRestart", resourceCulture);
            }
        }

        public static string BtnRestoreDefaults
        {
            get
            {
                return ResourceManager.GetString("BtnRestoreDefaults", resourceCulture);
            }
        }

        public static string BtnSaveAs
        {
            get
            {
                return ResourceManager.GetString("BtnSaveAs", resourceCulture);
            }
        }

        public static string BtnSaveConfiguration
        {
            get
            {
                return ResourceManager.GetString("BtnSaveConfiguration", resourceCulture);
            }
        }

        public static string BuildNumberName
        {
            get
            {
                return ResourceManager.GetString("BuildNumberName", resourceCulture);
            }
        }

        public static string CAD
        {
            get
            {
                return ResourceManager.GetString("CAD", resourceCulture);
            }
        }

        public static string CADDrawingPropertiesDesc
        {
            get
            {
                return ResourceManager.GetString("CADDrawingPropertiesDesc", resourceCulture);
            }
        }

        public static string CADDrawingPropertiesName
        {
            get
            {
                return ResourceManager.GetString("CADDrawingPropertiesName", resourceCulture);
            }
        }

        public static string CADDrawingsDesc
        {
            get
            {
                return ResourceManager.GetString("CADDrawingsDesc", resourceCulture);
            }
        }

        public static string CADDrawingSheet
        {
            get
            {
                return ResourceManager.GetString("CADDrawingSheet", resourceCulture);
            }
        }

        public static string CADDrawingsName
        {
            get
            {
                return ResourceManager.GetString("CADDrawingsName", resourceCulture);
            }
        }

        public static string CADDrawingView
        {
            get
            {
                return ResourceManager.GetString("CADDrawingView", resourceCulture);
            }
        }

        public static string CADFieldSelectWindowTitle
        {
            get
            {
                return ResourceManager.GetString("CADFieldSelectWindowTitle", resourceCulture);
            }
        }

        public static string CADName
        {
            get
            {
                return ResourceManager.GetString("CADName", resourceCulture);
            }
        }

        public static string CADRootFieldName
        {
            get
            {
                return ResourceManager.GetString("CADRootFieldName", resourceCulture);
            }
        }

        public static string Cancel
        {
            get
            {
                return ResourceManager.GetString("Cancel", resourceCulture);
            }
        }

        public static string CannotFindOriginalConfigurator
        {
            get
            {
                return ResourceManager.GetString("CannotFindOriginalConfigurator", resourceCulture);
            }
        }

        public static string CannotGetCurrentFromSW
        {
            get
            {
                return ResourceManager.GetString("CannotGetCurrentFromSW", resourceCulture);
            }
        }

        public static string Caption
        {
            get
            {
                return ResourceManager.GetString("Caption", resourceCulture);
            }
        }

        public static string Capture
        {
            get
            {
                return ResourceManager.GetString("Capture", resourceCulture);
            }
        }

        public static string CaptureDrawingFields
        {
            get
            {
                return ResourceManager.GetString("CaptureDrawingFields", resourceCulture);
            }
        }

        public static string CaptureFieldsDesc
        {
            get
            {
                return ResourceManager.GetString("CaptureFieldsDesc", resourceCulture);
            }
        }

        public static string CaptureFieldsName
        {
            get
            {
                return ResourceManager.GetString("CaptureFieldsName", resourceCulture);
            }
        }

        public static string Cell
        {
            get
            {
                return ResourceManager.GetString("Cell", resourceCulture);
            }
        }

        public static string ChangePageEventError
        {
            get
            {
                return ResourceManager.GetString("ChangePageEventError", resourceCulture);
            }
        }

        public static string CheckFieldsToCapture
        {
            get
            {
                return ResourceManager.GetString("CheckFieldsToCapture", resourceCulture);
            }
        }

        public static string CheckToCapture
        {
            get
            {
                return ResourceManager.GetString("CheckToCapture", resourceCulture);
            }
        }

        public static string AldevelAddress
        {
            get
            {
                return ResourceManager.GetString("AldevelAddress", resourceCulture);
            }
        }

        public static string AldevelURL
        {
            get
            {
                return ResourceManager.GetString("AldevelURL", resourceCulture);
            }
        }

        public static string CleanContentControls
        {
            get
            {
                return ResourceManager.GetString("CleanContentControls", resourceCulture);
            }
        }

        public static string Close
        {
            get
            {
                return ResourceManager.GetString("Close", resourceCulture);
            }
        }

        public static string CloseAllDocsDesc
        {
            get
            {
                return ResourceManager.GetString("CloseAllDocsDesc", resourceCulture);
            }
        }

        public static string CloseAllDocsName
        {
            get
            {
                return ResourceManager.GetString("CloseAllDocsName", resourceCulture);
            }
        }

        public static string CloseOutputBook
        {
            get
            {
                return ResourceManager.GetString("CloseOutputBook", resourceCulture);
            }
        }

        public static string CloseOutputDoc
        {
            get
            {
                return ResourceManager.GetString("CloseOutputDoc", resourceCulture);
            }
        }

        public static string Column
        {
            get
            {
                return ResourceManager.GetString("Column", resourceCulture);
            }
        }

        public static string ColumnName
        {
            get
            {
                return ResourceManager.GetString("ColumnName", resourceCulture);
            }
        }

        public static string CommandLineArgsNotProperlyFormed
        {
            get
            {
                return ResourceManager.GetString("CommandLineArgsNotProperlyFormed", resourceCulture);
            }
        }

        public static string ConfFileDoesntMatch2Import
        {
            get
            {
                return ResourceManager.GetString("ConfFileDoesntMatch2Import", resourceCulture);
            }
        }

        public static string ConfFileError
        {
            get
            {
                return ResourceManager.GetString("ConfFileError", resourceCulture);
            }
        }

        public static string ConfFileNotFound
        {
            get
            {
                return ResourceManager.GetString("ConfFileNotFound", resourceCulture);
            }
        }

        public static string ConfFilePathNotFound
        {
            get
            {
                return ResourceManager.GetString("ConfFilePathNotFound", resourceCulture);
            }
        }

        public static string ConfigProjectCreateInstanceError
        {
            get
            {
                return ResourceManager.GetString("ConfigProjectCreateInstanceError", resourceCulture);
            }
        }

        public static string ConfigurationCodeCannotBeEmpty
        {
            get
            {
                return ResourceManager.GetString("ConfigurationCodeCannotBeEmpty", resourceCulture);
            }
        }

        public static string ConfigurationNotCreatedByThisConfigurator
        {
            get
            {
                return ResourceManager.GetString("ConfigurationNotCreatedByThisConfigurator", resourceCulture);
            }
        }

        public static string ConfiguratorAlreadyExists
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorAlreadyExists", resourceCulture);
            }
        }

        public static string ConfiguratorDataSourcesTitle
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorDataSourcesTitle", resourceCulture);
            }
        }

        public static string ConfiguratorDirectoryCannotBeEmpty
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorDirectoryCannotBeEmpty", resourceCulture);
            }
        }

        public static string ConfiguratorFileChangedAskUpdate
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorFileChangedAskUpdate", resourceCulture);
            }
        }

        public static string ConfiguratorFileCompileError
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorFileCompileError", resourceCulture);
            }
        }

        public static string ConfiguratorFileCompileErrorShowCode
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorFileCompileErrorShowCode", resourceCulture);
            }
        }

        public static string ConfiguratorFileNotFound
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorFileNotFound", resourceCulture);
            }
        }

        public static string ConfiguratorHasErrorsContinueSave
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorHasErrorsContinueSave", resourceCulture);
            }
        }

        public static string ConfiguratorHasErrorsCorrectBeforeContinuing
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorHasErrorsCorrectBeforeContinuing", resourceCulture);
            }
        }

        public static string ConfiguratorName
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorName", resourceCulture);
            }
        }

        public static string ConfiguratorNameAlreadyExistsError
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorNameAlreadyExistsError", resourceCulture);
            }
        }

        public static string ConfiguratorNameCannotBeEmpty
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorNameCannotBeEmpty", resourceCulture);
            }
        }

        public static string ConfiguratorNameDesc
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorNameDesc", resourceCulture);
            }
        }

        public static string ConfiguratorNameNotFoundError
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorNameNotFoundError", resourceCulture);
            }
        }

        public static string ConfiguratorNotValidStillSaveMsg
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorNotValidStillSaveMsg", resourceCulture);
            }
        }

        public static string ConfiguratorPropertiesDesc
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorPropertiesDesc", resourceCulture);
            }
        }

        public static string ConfiguratorPropertiesName
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorPropertiesName", resourceCulture);
            }
        }

        public static string ConfiguratorResourcesTitle
        {
            get
            {
                return ResourceManager.GetString("ConfiguratorResourcesTitle", resourceCulture);
            }
        }

        public static string ConfigureExecutableName
        {
            get
            {
                return ResourceManager.GetString("ConfigureExecutableName", resourceCulture);
            }
        }

        public static string ConfigureFileCompileError
        {
            get
            {
                return ResourceManager.GetString("ConfigureFileCompileError", resourceCulture);
            }
        }

        public static string ConfigureFinishGroupName
        {
            get
            {
                return ResourceManager.GetString("ConfigureFinishGroupName", resourceCulture);
            }
        }

        public static string ConfigureFinishPageCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigureFinishPageCaption", resourceCulture);
            }
        }

        public static string ConfigureFinishPageDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureFinishPageDescription", resourceCulture);
            }
        }

        public static string ConfigureFinishPageName
        {
            get
            {
                return ResourceManager.GetString("ConfigureFinishPageName", resourceCulture);
            }
        }

        public static string ConfigurePropertiesAuthorDesc
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesAuthorDesc", resourceCulture);
            }
        }

        public static string ConfigurePropertiesAuthorName
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesAuthorName", resourceCulture);
            }
        }

        public static string ConfigurePropertiesConfigurationCodeCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesConfigurationCodeCaption", resourceCulture);
            }
        }

        public static string ConfigurePropertiesConfigurationCodeDesc
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesConfigurationCodeDesc", resourceCulture);
            }
        }

        public static string ConfigurePropertiesConfigurationCodeName
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesConfigurationCodeName", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCreateConfigurationFolderCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCreateConfigurationFolderCaption", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCreateConfigurationFolderDesc
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCreateConfigurationFolderDesc", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCreateConfigurationFolderName
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCreateConfigurationFolderName", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCustomerAddressCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCustomerAddressCaption", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCustomerAddressDesc
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCustomerAddressDesc", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCustomerAddressName
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCustomerAddressName", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCustomerDesc
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCustomerDesc", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCustomerIDCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCustomerIDCaption", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCustomerIDDesc
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCustomerIDDesc", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCustomerIDName
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCustomerIDName", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCustomerName
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCustomerName", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCustomerPhoneNumberCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCustomerPhoneNumberCaption", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCustomerPhoneNumberDesc
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCustomerPhoneNumberDesc", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCustomerPhoneNumberName
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCustomerPhoneNumberName", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCustomerSelectionCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCustomerSelectionCaption", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCustomerSelectionDesc
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCustomerSelectionDesc", resourceCulture);
            }
        }

        public static string ConfigurePropertiesCustomerSelectionName
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesCustomerSelectionName", resourceCulture);
            }
        }

        public static string ConfigurePropertiesDescDesc
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesDescDesc", resourceCulture);
            }
        }

        public static string ConfigurePropertiesDescName
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesDescName", resourceCulture);
            }
        }

        public static string ConfigurePropertiesFinishGroupCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesFinishGroupCaption", resourceCulture);
            }
        }

        public static string ConfigurePropertiesGroupCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesGroupCaption", resourceCulture);
            }
        }

        public static string ConfigurePropertiesGroupName
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesGroupName", resourceCulture);
            }
        }

        public static string ConfigurePropertiesNoteDesc
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesNoteDesc", resourceCulture);
            }
        }

        public static string ConfigurePropertiesNoteName
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesNoteName", resourceCulture);
            }
        }

        public static string ConfigurePropertiesPageCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesPageCaption", resourceCulture);
            }
        }

        public static string ConfigurePropertiesPageDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesPageDescription", resourceCulture);
            }
        }

        public static string ConfigurePropertiesPageName
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesPageName", resourceCulture);
            }
        }

        public static string ConfigurePropertiesPathToResultsCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesPathToResultsCaption", resourceCulture);
            }
        }

        public static string ConfigurePropertiesPathToResultsDesc
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesPathToResultsDesc", resourceCulture);
            }
        }

        public static string ConfigurePropertiesPathToResultsName
        {
            get
            {
                return ResourceManager.GetString("ConfigurePropertiesPathToResultsName", resourceCulture);
            }
        }

        public static string ConfigureResultsGroupBOMCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigureResultsGroupBOMCaption", resourceCulture);
            }
        }

        public static string ConfigureResultsGroupCADModelsCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigureResultsGroupCADModelsCaption", resourceCulture);
            }
        }

        public static string ConfigureResultsGroupDocumentsCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigureResultsGroupDocumentsCaption", resourceCulture);
            }
        }

        public static string ConfigureResultsPageCaption
        {
            get
            {
                return ResourceManager.GetString("ConfigureResultsPageCaption", resourceCulture);
            }
        }

        public static string ConfigureResultsPageDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureResultsPageDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsBorderColorDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsBorderColorDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsBorderColorName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsBorderColorName", resourceCulture);
            }
        }

        public static string ConfigureSettingsControlForecolorDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsControlForecolorDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsControlForecolorName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsControlForecolorName", resourceCulture);
            }
        }

        public static string ConfigureSettingsControlHeightDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsControlHeightDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsControlHeightName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsControlHeightName", resourceCulture);
            }
        }

        public static string ConfigureSettingsControlMarginDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsControlMarginDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsControlMarginName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsControlMarginName", resourceCulture);
            }
        }

        public static string ConfigureSettingsCornerRadiusDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsCornerRadiusDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsCornerRadiusName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsCornerRadiusName", resourceCulture);
            }
        }

        public static string ConfigureSettingsFileNotFound
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsFileNotFound", resourceCulture);
            }
        }

        public static string ConfigureSettingsFormBackcolorDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsFormBackcolorDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsFormBackcolorName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsFormBackcolorName", resourceCulture);
            }
        }

        public static string ConfigureSettingsGroupBackcolorDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsGroupBackcolorDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsGroupBackcolorName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsGroupBackcolorName", resourceCulture);
            }
        }

        public static string ConfigureSettingsHighlightedForecolorDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsHighlightedForecolorDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsHighlightedForecolorName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsHighlightedForecolorName", resourceCulture);
            }
        }

        public static string ConfigureSettingsInvalidControlBackcolorDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsInvalidControlBackcolorDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsInvalidControlBackcolorName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsInvalidControlBackcolorName", resourceCulture);
            }
        }

        public static string ConfigureSettingsLabelForecolorDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsLabelForecolorDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsLabelForecolorName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsLabelForecolorName", resourceCulture);
            }
        }

        public static string ConfigureSettingsMenuBackcolorDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsMenuBackcolorDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsMenuBackcolorName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsMenuBackcolorName", resourceCulture);
            }
        }

        public static string ConfigureSettingsName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsName", resourceCulture);
            }
        }

        public static string ConfigureSettingsOptionsName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsOptionsName", resourceCulture);
            }
        }

        public static string ConfigureSettingsPageBackcolorDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsPageBackcolorDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsPageBackcolorName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsPageBackcolorName", resourceCulture);
            }
        }

        public static string ConfigureSettingsPageDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsPageDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsPageForecolorDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsPageForecolorDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsPageForecolorName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsPageForecolorName", resourceCulture);
            }
        }

        public static string ConfigureSettingsUserInterfaceGroupName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsUserInterfaceGroupName", resourceCulture);
            }
        }

        public static string ConfigureSettingsUserInterfaceName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsUserInterfaceName", resourceCulture);
            }
        }

        public static string ConfigureSettingsValidControlBackcolorDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsValidControlBackcolorDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsValidControlBackcolorName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsValidControlBackcolorName", resourceCulture);
            }
        }

        public static string ConfigureSettingsWizardWindowHeightDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsWizardWindowHeightDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsWizardWindowHeightName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsWizardWindowHeightName", resourceCulture);
            }
        }

        public static string ConfigureSettingsWizardWindowWidthDescription
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsWizardWindowWidthDescription", resourceCulture);
            }
        }

        public static string ConfigureSettingsWizardWindowWidthName
        {
            get
            {
                return ResourceManager.GetString("ConfigureSettingsWizardWindowWidthName", resourceCulture);
            }
        }

        public static string ConfigureTitle
        {
            get
            {
                return ResourceManager.GetString("ConfigureTitle", resourceCulture);
            }
        }

        public static string ConnectionStringNotDefined
        {
            get
            {
                return ResourceManager.GetString("ConnectionStringNotDefined", resourceCulture);
            }
        }

        public static string ContentControlledBy
        {
            get
            {
                return ResourceManager.GetString("ContentControlledBy", resourceCulture);
            }
        }

        public static string ContentControlsNotMapped
        {
            get
            {
                return ResourceManager.GetString("ContentControlsNotMapped", resourceCulture);
            }
        }

        public static string ContentField
        {
            get
            {
                return ResourceManager.GetString("ContentField", resourceCulture);
            }
        }

        public static string Control
        {
            get
            {
                return ResourceManager.GetString("Control", resourceCulture);
            }
        }

        public static string Copy
        {
            get
            {
                return ResourceManager.GetString("Copy", resourceCulture);
            }
        }

        public static string CopyAllComponentsDesc
        {
            get
            {
                return ResourceManager.GetString("CopyAllComponentsDesc", resourceCulture);
            }
        }

        public static string CopyAllComponentsName
        {
            get
            {
                return ResourceManager.GetString("CopyAllComponentsName", resourceCulture);
            }
        }

        public static string CouldNotCreatePath
        {
            get
            {
                return ResourceManager.GetString("CouldNotCreatePath", resourceCulture);
            }
        }

        public static string CouldNotFindAddInAtPath
        {
            get
            {
                return ResourceManager.GetString("CouldNotFindAddInAtPath", resourceCulture);
            }
        }

        public static string CouldNotFindCustomXMLPart
        {
            get
            {
                return ResourceManager.GetString("CouldNotFindCustomXMLPart", resourceCulture);
            }
        }

        public static string CouldNotFindExcelExe
        {
            get
            {
                return ResourceManager.GetString("CouldNotFindExcelExe", resourceCulture);
            }
        }

        public static string CouldNotFindField
        {
            get
            {
                return ResourceManager.GetString("CouldNotFindField", resourceCulture);
            }
        }

        public static string CouldNotFindFieldProperty
        {
            get
            {
                return ResourceManager.GetString("CouldNotFindFieldProperty", resourceCulture);
            }
        }

        public static string CouldNotFindInstallationPathInRegistry
        {
            get
            {
                return ResourceManager.GetString("CouldNotFindInstallationPathInRegistry", resourceCulture);
            }
        }

        public static string CouldNotFindOfficeAddIn
        {
            get
            {
                return ResourceManager.GetString("CouldNotFindOfficeAddIn", resourceCulture);
            }
        }

        public static string CouldNotFindSWAddInPath
        {
            get
            {
                return ResourceManager.GetString("CouldNotFindSWAddInPath", resourceCulture);
            }
        }

        public static string CouldNotFindWizardEXE
        {
            get
            {
                return ResourceManager.GetString("CouldNotFindWizardEXE", resourceCulture);
            }
        }

        public static string CouldNotFindWordExe
        {
            get
            {
                return ResourceManager.GetString("CouldNotFindWordExe", resourceCulture);
            }
        }

        public static string CouldNotGetAddInObject
        {
            get
            {
                return ResourceManager.GetString("CouldNotGetAddInObject", resourceCulture);
            }
        }

        public static string CouldNotStartWizardProcess
        {
            get
            {
                return ResourceManager.GetString("CouldNotStartWizardProcess", resourceCulture);
            }
        }

        public static string CreateProjectFolder
        {
            get
            {
                return ResourceManager.GetString("CreateProjectFolder", resourceCulture);
            }
        }

        public static string CreateTitle
        {
            get
            {
                return ResourceManager.GetString("CreateTitle", resourceCulture);
            }
        }

        public static string CustomCustomer
        {
            get
            {
                return ResourceManager.GetString("CustomCustomer", resourceCulture);
            }
        }

        public static string CustomPageBackColorDesc
        {
            get
            {
                return ResourceManager.GetString("CustomPageBackColorDesc", resourceCulture);
            }
        }

        public static string CustomPageBackColorName
        {
            get
            {
                return ResourceManager.GetString("CustomPageBackColorName", resourceCulture);
            }
        }

        public static string CustomRule
        {
            get
            {
                return ResourceManager.GetString("CustomRule", resourceCulture);
            }
        }

        public static string CustomSQLQuery
        {
            get
            {
                return ResourceManager.GetString("CustomSQLQuery", resourceCulture);
            }
        }

        public static string CustomSQLQueryDesc
        {
            get
            {
                return ResourceManager.GetString("CustomSQLQueryDesc", resourceCulture);
            }
        }

        public static string Cut
        {
            get
            {
                return ResourceManager.GetString("Cut", resourceCulture);
            }
        }

        public static string DatabaseColumn
        {
            get
            {
                return ResourceManager.GetString("DatabaseColumn", resourceCulture);
            }
        }

        public static string DataSource
        {
            get
            {
                return ResourceManager.GetString("DataSource", resourceCulture);
            }
        }

        public static string DataSourceDesc
        {
            get
            {
                return ResourceManager.GetString("DataSourceDesc", resourceCulture);
            }
        }

        public static string DataSourceDoesNotExistFORMAT
        {
            get
            {
                return ResourceManager.GetString("DataSourceDoesNotExistFORMAT", resourceCulture);
            }
        }

        public static string DataSourcePropertiesConnectionStringDesc
        {
            get
            {
                return ResourceManager.GetString("DataSourcePropertiesConnectionStringDesc", resourceCulture);
            }
        }

        public static string DataSourcePropertiesConnectionStringName
        {
            get
            {
                return ResourceManager.GetString("DataSourcePropertiesConnectionStringName", resourceCulture);
            }
        }

        public static string DataSourcePropertiesDesc
        {
            get
            {
                return ResourceManager.GetString("DataSourcePropertiesDesc", resourceCulture);
            }
        }

        public static string DataSourcePropertiesName
        {
            get
            {
                return ResourceManager.GetString("DataSourcePropertiesName", resourceCulture);
            }
        }

        public static string DataSourcePropertiesNameDesc
        {
            get
            {
                return ResourceManager.GetString("DataSourcePropertiesNameDesc", resourceCulture);
            }
        }

        public static string DataSourcePropertiesUseODBCDesc
        {
            get
            {
                return ResourceManager.GetString("DataSourcePropertiesUseODBCDesc", resourceCulture);
            }
        }

        public static string DataSourcePropertiesUseODBCName
        {
            get
            {
                return ResourceManager.GetString("DataSourcePropertiesUseODBCName", resourceCulture);
            }
        }

        public static string DataSources
        {
            get
            {
                return ResourceManager.GetString("DataSources", resourceCulture);
            }
        }

        public static string DataSourceValuePath
        {
            get
            {
                return ResourceManager.GetString("DataSourceValuePath", resourceCulture);
            }
        }

        public static string DataSourceValuePathDesc
        {
            get
            {
                return ResourceManager.GetString("DataSourceValuePathDesc", resourceCulture);
            }
        }

        public static string DataType
        {
            get
            {
                return ResourceManager.GetString("DataType", resourceCulture);
            }
        }

        public static string DBConnectionStringEmpty
        {
            get
            {
                return ResourceManager.GetString("DBConnectionStringEmpty", resourceCulture);
            }
        }

        public static string DBErrorConnection
        {
            get
            {
                return ResourceManager.GetString("DBErrorConnection", resourceCulture);
            }
        }

        public static string DBQueryNotSpecified
        {
            get
            {
                return ResourceManager.GetString("DBQueryNotSpecified", resourceCulture);
            }
        }

        public static string DBWnotInstalled
        {
            get
            {
                return ResourceManager.GetString("DBWnotInstalled", resourceCulture);
            }
        }

        public static string DBWorksIntegrationDesc
        {
            get
            {
                return ResourceManager.GetString("DBWorksIntegrationDesc", resourceCulture);
            }
        }

        public static string DBWorksIntegrationName
        {
            get
            {
                return ResourceManager.GetString("DBWorksIntegrationName", resourceCulture);
            }
        }

        public static string DeactivateLicense
        {
            get
            {
                return ResourceManager.GetString("DeactivateLicense", resourceCulture);
            }
        }

        public static string DefaultActionName
        {
            get
            {
                return ResourceManager.GetString("DefaultActionName", resourceCulture);
            }
        }

        public static string DefaultBOMColumnName
        {
            get
            {
                return ResourceManager.GetString("DefaultBOMColumnName", resourceCulture);
            }
        }

        public static string DefaultCADDrawingName
        {
            get
            {
                return ResourceManager.GetString("DefaultCADDrawingName", resourceCulture);
            }
        }

        public static string DefaultCADDrawingSheetName
        {
            get
            {
                return ResourceManager.GetString("DefaultCADDrawingSheetName", resourceCulture);
            }
        }

        public static string DefaultCADDrawingViewName
        {
            get
            {
                return ResourceManager.GetString("DefaultCADDrawingViewName", resourceCulture);
            }
        }

        public static string DefaultCellName
        {
            get
            {
                return ResourceManager.GetString("DefaultCellName", resourceCulture);
            }
        }

        public static string DefaultConfiguratorName
        {
            get
            {
                return ResourceManager.GetString("DefaultConfiguratorName", resourceCulture);
            }
        }

        public static string DefaultContentFieldName
        {
            get
            {
                return ResourceManager.GetString("DefaultContentFieldName", resourceCulture);
            }
        }

        public static string DefaultContentImageFieldName
        {
            get
            {
                return ResourceManager.GetString("DefaultContentImageFieldName", resourceCulture);
            }
        }

        public static string DefaultDataSourceInfoName
        {
            get
            {
                return ResourceManager.GetString("DefaultDataSourceInfoName", resourceCulture);
            }
        }

        public static string DefaultFieldName
        {
            get
            {
                return ResourceManager.GetString("DefaultFieldName", resourceCulture);
            }
        }

        public static string DefaultGroupName
        {
            get
            {
                return ResourceManager.GetString("DefaultGroupName", resourceCulture);
            }
        }

        public static string DefaultImageFieldName
        {
            get
            {
                return ResourceManager.GetString("DefaultImageFieldName", resourceCulture);
            }
        }

        public static string DefaultItemName
        {
            get
            {
                return ResourceManager.GetString("DefaultItemName", resourceCulture);
            }
        }

        public static string DefaultLineFieldName
        {
            get
            {
                return ResourceManager.GetString("DefaultLineFieldName", resourceCulture);
            }
        }

        public static string DefaultOutputName
        {
            get
            {
                return ResourceManager.GetString("DefaultOutputName", resourceCulture);
            }
        }

        public static string DefaultPageName
        {
            get
            {
                return ResourceManager.GetString("DefaultPageName", resourceCulture);
            }
        }

        public static string DefaultTableFieldName
        {
            get
            {
                return ResourceManager.GetString("DefaultTableFieldName", resourceCulture);
            }
        }

        public static string Delete
        {
            get
            {
                return ResourceManager.GetString("Delete", resourceCulture);
            }
        }

        public static string DeleteCustomRule
        {
            get
            {
                return ResourceManager.GetString("DeleteCustomRule", resourceCulture);
            }
        }

        public static string DeleteDataSource
        {
            get
            {
                return ResourceManager.GetString("DeleteDataSource", resourceCulture);
            }
        }

        public static string DeleteResource
        {
            get
            {
                return ResourceManager.GetString("DeleteResource", resourceCulture);
            }
        }

        public static string DeleteRows
        {
            get
            {
                return ResourceManager.GetString("DeleteRows", resourceCulture);
            }
        }

        public static string DeletingResourceFailed
        {
            get
            {
                return ResourceManager.GetString("DeletingResourceFailed", resourceCulture);
            }
        }

        public static string Description
        {
            get
            {
                return ResourceManager.GetString("Description", resourceCulture);
            }
        }

        public static string DestFileSameSource
        {
            get
            {
                return ResourceManager.GetString("DestFileSameSource", resourceCulture);
            }
        }

        public static string DestinationNameForOutputNotSpecifiedFORMAT
        {
            get
            {
                return ResourceManager.GetString("DestinationNameForOutputNotSpecifiedFORMAT", resourceCulture);
            }
        }

        public static string DestinationPathForOutputNotSpecifiedFORMAT
        {
            get
            {
                return ResourceManager.GetString("DestinationPathForOutputNotSpecifiedFORMAT", resourceCulture);
            }
        }

        public static string DirectoryDoesNotExist
        {
            get
            {
                return ResourceManager.GetString("DirectoryDoesNotExist", resourceCulture);
            }
        }

        public static string DirectoryDoesNotExistCreate
        {
            get
            {
                return ResourceManager.GetString("DirectoryDoesNotExistCreate", resourceCulture);
            }
        }

        public static string DistanceAlignment
        {
            get
            {
                return ResourceManager.GetString("DistanceAlignment", resourceCulture);
            }
        }

        public static string DLLDirectory
        {
            get
            {
                return ResourceManager.GetString("DLLDirectory", resourceCulture);
            }
        }

        public static string DrageItemToMove
        {
            get
            {
                return ResourceManager.GetString("DrageItemToMove", resourceCulture);
            }
        }

        public static string DrawingPath
        {
            get
            {
                return ResourceManager.GetString("DrawingPath", resourceCulture);
            }
        }

        public static string DrawingViewValueDesc
        {
            get
            {
                return ResourceManager.GetString("DrawingViewValueDesc", resourceCulture);
            }
        }

        public static string DrawingViewValueName
        {
            get
            {
                return ResourceManager.GetString("DrawingViewValueName", resourceCulture);
            }
        }

        public static string DWG
        {
            get
            {
                return ResourceManager.GetString("DWG", resourceCulture);
            }
        }

        public static string DXF
        {
            get
            {
                return ResourceManager.GetString("DXF", resourceCulture);
            }
        }

        public static string DynamicComponentPlanes
        {
            get
            {
                return ResourceManager.GetString("DynamicComponentPlanes", resourceCulture);
            }
        }

        public static string DynCompPathDesc
        {
            get
            {
                return ResourceManager.GetString("DynCompPathDesc", resourceCulture);
            }
        }

        public static string DynCompPathName
        {
            get
            {
                return ResourceManager.GetString("DynCompPathName", resourceCulture);
            }
        }

        public static string EasySQL
        {
            get
            {
                return ResourceManager.GetString("EasySQL", resourceCulture);
            }
        }

        public static string EasySQLReferencedFields
        {
            get
            {
                return ResourceManager.GetString("EasySQLReferencedFields", resourceCulture);
            }
        }

        public static string EasySQLReferencedFieldsDesc
        {
            get
            {
                return ResourceManager.GetString("EasySQLReferencedFieldsDesc", resourceCulture);
            }
        }

        public static string EasySQLShowAllColumns
        {
            get
            {
                return ResourceManager.GetString("EasySQLShowAllColumns", resourceCulture);
            }
        }

        public static string EasySQLShowAllColumnsDesc
        {
            get
            {
                return ResourceManager.GetString("EasySQLShowAllColumnsDesc", resourceCulture);
            }
        }

        public static string EasySQLTableName
        {
            get
            {
                return ResourceManager.GetString("EasySQLTableName", resourceCulture);
            }
        }

        public static string EasySQLTableNameDesc
        {
            get
            {
                return ResourceManager.GetString("EasySQLTableNameDesc", resourceCulture);
            }
        }

        public static string Edit
        {
            get
            {
                return ResourceManager.GetString("Edit", resourceCulture);
            }
        }

        public static string EnabledDesc
        {
            get
            {
                return ResourceManager.GetString("EnabledDesc", resourceCulture);
            }
        }

        public static string EnabledName
        {
            get
            {
                return ResourceManager.GetString("EnabledName", resourceCulture);
            }
        }

        public static string EnterAFieldName
        {
            get
            {
                return ResourceManager.GetString("EnterAFieldName", resourceCulture);
            }
        }

        public static string EnterNameForDataSource
        {
            get
            {
                return ResourceManager.GetString("EnterNameForDataSource", resourceCulture);
            }
        }

        public static string ErrorAddingReferenceFORMAT
        {
            get
            {
                return ResourceManager.GetString("ErrorAddingReferenceFORMAT", resourceCulture);
            }
        }

        public static string ErrorBOMColumnNameAlreadyExists
        {
            get
            {
                return ResourceManager.GetString("ErrorBOMColumnNameAlreadyExists", resourceCulture);
            }
        }

        public static string ErrorBuildingDataTemplate
        {
            get
            {
                return ResourceManager.GetString("ErrorBuildingDataTemplate", resourceCulture);
            }
        }

        public static string ErrorColumnInDTNotInMasterList
        {
            get
            {
                return ResourceManager.GetString("ErrorColumnInDTNotInMasterList", resourceCulture);
            }
        }

        public static string ErrorColumnNameCannotBeNull
        {
            get
            {
                return ResourceManager.GetString("ErrorColumnNameCannotBeNull", resourceCulture);
            }
        }

        public static string ErrorColumnNameDoesNotExist
        {
            get
            {
                return ResourceManager.GetString("ErrorColumnNameDoesNotExist", resourceCulture);
            }
        }

        public static string ErrorConnectingToSW
        {
            get
            {
                return ResourceManager.GetString("ErrorConnectingToSW", resourceCulture);
            }
        }

        public static string ErrorCouldNotFindColumnNameInBOM
        {
            get
            {
                return ResourceManager.GetString("ErrorCouldNotFindColumnNameInBOM", resourceCulture);
            }
        }

        public static string ErrorCouldNotFindIDInBOM
        {
            get
            {
                return ResourceManager.GetString("ErrorCouldNotFindIDInBOM", resourceCulture);
            }
        }

        public static string ErrorCreatingConfigurator
        {
            get
            {
                return ResourceManager.GetString("ErrorCreatingConfigurator", resourceCulture);
            }
        }

        public static string ErrorCreatingConfiguratorInstance
        {
            get
            {
                return ResourceManager.GetString("ErrorCreatingConfiguratorInstance", resourceCulture);
            }
        }

        public static string ErrorDisconnectingFromSW
        {
            get
            {
                return ResourceManager.GetString("ErrorDisconnectingFromSW", resourceCulture);
            }
        }

        public static string ErrorEditingBOMItem
        {
            get
            {
                return ResourceManager.GetString("ErrorEditingBOMItem", resourceCulture);
            }
        }

        public static string ErrorGettingResourceFromPackage
        {
            get
            {
                return ResourceManager.GetString("ErrorGettingResourceFromPackage", resourceCulture);
            }
        }

        public static string ErrorGettingSWField
        {
            get
            {
                return ResourceManager.GetString("ErrorGettingSWField", resourceCulture);
            }
        }

        public static string ErrorHelpFileNotFoundFORMAT
        {
            get
            {
                return ResourceManager.GetString("ErrorHelpFileNotFoundFORMAT", resourceCulture);
            }
        }

        public static string ErrorIDAlreadyExists
        {
            get
            {
                return ResourceManager.GetString("ErrorIDAlreadyExists", resourceCulture);
            }
        }

        public static string ErrorIDCannotBeNull
        {
            get
            {
                return ResourceManager.GetString("ErrorIDCannotBeNull", resourceCulture);
            }
        }

        public static string ErrorIDNotInMasterList
        {
            get
            {
                return ResourceManager.GetString("ErrorIDNotInMasterList", resourceCulture);
            }
        }

        public static string ErrorInLoadPageRule
        {
            get
            {
                return ResourceManager.GetString("ErrorInLoadPageRule", resourceCulture);
            }
        }

        public static string ErrorInNextPageRuleFORMAT
        {
            get
            {
                return ResourceManager.GetString("ErrorInNextPageRuleFORMAT", resourceCulture);
            }
        }

        public static string ErrorList
        {
            get
            {
                return ResourceManager.GetString("ErrorList", resourceCulture);
            }
        }

        public static string ErrorNameNotUnique
        {
            get
            {
                return ResourceManager.GetString("ErrorNameNotUnique", resourceCulture);
            }
        }

        public static string ErrorOnCommandLine
        {
            get
            {
                return ResourceManager.GetString("ErrorOnCommandLine", resourceCulture);
            }
        }

        public static string ErrorOpeningConfiguration
        {
            get
            {
                return ResourceManager.GetString("ErrorOpeningConfiguration", resourceCulture);
            }
        }

        public static string ErrorOpeningDoc
        {
            get
            {
                return ResourceManager.GetString("ErrorOpeningDoc", resourceCulture);
            }
        }

        public static string ErrorOpeningOfficeAddIn
        {
            get
            {
                return ResourceManager.GetString("ErrorOpeningOfficeAddIn", resourceCulture);
            }
        }

        public static string ErrorRegisteringAddIn
        {
            get
            {
                return ResourceManager.GetString("ErrorRegisteringAddIn", resourceCulture);
            }
        }

        public static string ErrorRemovingReferenceFORMAT
        {
            get
            {
                return ResourceManager.GetString("ErrorRemovingReferenceFORMAT", resourceCulture);
            }
        }

        public static string ErrorSavingAssemblyFORMAT
        {
            get
            {
                return ResourceManager.GetString("ErrorSavingAssemblyFORMAT", resourceCulture);
            }
        }

        public static string ErrorSavingConfiguration
        {
            get
            {
                return ResourceManager.GetString("ErrorSavingConfiguration", resourceCulture);
            }
        }

        public static string ErrorSavingConfigurator
        {
            get
            {
                return ResourceManager.GetString("ErrorSavingConfigurator", resourceCulture);
            }
        }

        public static string ErrorSelectingValueFromDatatable
        {
            get
            {
                return ResourceManager.GetString("ErrorSelectingValueFromDatatable", resourceCulture);
            }
        }

        public static string ErrorUnregisteringAddIn
        {
            get
            {
                return ResourceManager.GetString("ErrorUnregisteringAddIn", resourceCulture);
            }
        }

        public static string ErrorWhileSettingBOMCellValue
        {
            get
            {
                return ResourceManager.GetString("ErrorWhileSettingBOMCellValue", resourceCulture);
            }
        }

        public static string ErrorWhileSettingFieldProperty
        {
            get
            {
                return ResourceManager.GetString("ErrorWhileSettingFieldProperty", resourceCulture);
            }
        }

        public static string ExcelName
        {
            get
            {
                return ResourceManager.GetString("ExcelName", resourceCulture);
            }
        }

        public static string ExcelResultsLog
        {
            get
            {
                return ResourceManager.GetString("ExcelResultsLog", resourceCulture);
            }
        }

        public static string ExcelWorkbook
        {
            get
            {
                return ResourceManager.GetString("ExcelWorkbook", resourceCulture);
            }
        }

        public static string ExceptionDetails
        {
            get
            {
                return ResourceManager.GetString("ExceptionDetails", resourceCulture);
            }
        }

        public static string Existing
        {
            get
            {
                return ResourceManager.GetString("Existing", resourceCulture);
            }
        }

        public static string Expression
        {
            get
            {
                return ResourceManager.GetString("Expression", resourceCulture);
            }
        }

        public static string Extension
        {
            get
            {
                return ResourceManager.GetString("Extension", resourceCulture);
            }
        }

        public static string ExtNotValid
        {
            get
            {
                return ResourceManager.GetString("ExtNotValid", resourceCulture);
            }
        }

        public static string FeatLibPathDesc
        {
            get
            {
                return ResourceManager.GetString("FeatLibPathDesc", resourceCulture);
            }
        }

        public static string FeatLibPathName
        {
            get
            {
                return ResourceManager.GetString("FeatLibPathName", resourceCulture);
            }
        }

        public static string Field
        {
            get
            {
                return ResourceManager.GetString("Field", resourceCulture);
            }
        }

        public static string FieldControlButton
        {
            get
            {
                return ResourceManager.GetString("FieldControlButton", resourceCulture);
            }
        }

        public static string FieldControlCardBox
        {
            get
            {
                return ResourceManager.GetString("FieldControlCardBox", resourceCulture);
            }
        }

        public static string FieldControlCheckBox
        {
            get
            {
                return ResourceManager.GetString("FieldControlCheckBox", resourceCulture);
            }
        }

        public static string FieldControlColorPicker
        {
            get
            {
                return ResourceManager.GetString("FieldControlColorPicker", resourceCulture);
            }
        }

        public static string FieldControlComboBox
        {
            get
            {
                return ResourceManager.GetString("FieldControlComboBox", resourceCulture);
            }
        }

        public static string FieldControlDatabaseComboBox
        {
            get
            {
                return ResourceManager.GetString("FieldControlDatabaseComboBox", resourceCulture);
            }
        }

        public static string FieldControlDesc
        {
            get
            {
                return ResourceManager.GetString("FieldControlDesc", resourceCulture);
            }
        }

        public static string FieldControlImage
        {
            get
            {
                return ResourceManager.GetString("FieldControlImage", resourceCulture);
            }
        }

        public static string FieldControlMultilineTextbox
        {
            get
            {
                return ResourceManager.GetString("FieldControlMultilineTextbox", resourceCulture);
            }
        }

        public static string FieldControlName
        {
            get
            {
                return ResourceManager.GetString("FieldControlName", resourceCulture);
            }
        }

        public static string FieldControlNone
        {
            get
            {
                return ResourceManager.GetString("FieldControlNone", resourceCulture);
            }
        }

        public static string FieldControlTextBox
        {
            get
            {
                return ResourceManager.GetString("FieldControlTextBox", resourceCulture);
            }
        }

        public static string FieldControlTextBoxWithButton
        {
            get
            {
                return ResourceManager.GetString("FieldControlTextBoxWithButton", resourceCulture);
            }
        }

        public static string FieldHeight
        {
            get
            {
                return ResourceManager.GetString("FieldHeight", resourceCulture);
            }
        }

        public static string FieldHeightDesc
        {
            get
            {
                return ResourceManager.GetString("FieldHeightDesc", resourceCulture);
            }
        }

        public static string FieldNameDesc
        {
            get
            {
                return ResourceManager.GetString("FieldNameDesc", resourceCulture);
            }
        }

        public static string FieldPropertiesDesc
        {
            get
            {
                return ResourceManager.GetString("FieldPropertiesDesc", resourceCulture);
            }
        }

        public static string FieldPropertiesName
        {
            get
            {
                return ResourceManager.GetString("FieldPropertiesName", resourceCulture);
            }
        }

        public static string Fields
        {
            get
            {
                return ResourceManager.GetString("Fields", resourceCulture);
            }
        }

        public static string FieldTypeBoolean
        {
            get
            {
                return ResourceManager.GetString("FieldTypeBoolean", resourceCulture);
            }
        }

        public static string FieldTypeCADAxis
        {
            get
            {
                return ResourceManager.GetString("FieldTypeCADAxis", resourceCulture);
            }
        }

        public static string FieldTypeCADCustomProperty
        {
            get
            {
                return ResourceManager.GetString("FieldTypeCADCustomProperty", resourceCulture);
            }
        }

        public static string FieldTypeCADDimension
        {
            get
            {
                return ResourceManager.GetString("FieldTypeCADDimension", resourceCulture);
            }
        }

        public static string FieldTypeCADDrawingSheet
        {
            get
            {
                return ResourceManager.GetString("FieldTypeCADDrawingSheet", resourceCulture);
            }
        }

        public static string FieldTypeCADDrawingView
        {
            get
            {
                return ResourceManager.GetString("FieldTypeCADDrawingView", resourceCulture);
            }
        }

        public static string FieldTypeCADFeature
        {
            get
            {
                return ResourceManager.GetString("FieldTypeCADFeature", resourceCulture);
            }
        }

        public static string FieldTypeCADPartOrAssembly
        {
            get
            {
                return ResourceManager.GetString("FieldTypeCADPartOrAssembly", resourceCulture);
            }
        }

        public static string FieldTypeCADPlane
        {
            get
            {
                return ResourceManager.GetString("FieldTypeCADPlane", resourceCulture);
            }
        }

        public static string FieldTypeColor
        {
            get
            {
                return ResourceManager.GetString("FieldTypeColor", resourceCulture);
            }
        }

        public static string FieldTypeDesc
        {
            get
            {
                return ResourceManager.GetString("FieldTypeDesc", resourceCulture);
            }
        }

        public static string FieldTypeDouble
        {
            get
            {
                return ResourceManager.GetString("FieldTypeDouble", resourceCulture);
            }
        }

        public static string FieldTYpeInteger
        {
            get
            {
                return ResourceManager.GetString("FieldTYpeInteger", resourceCulture);
            }
        }

        public static string FieldTypeName
        {
            get
            {
                return ResourceManager.GetString("FieldTypeName", resourceCulture);
            }
        }

        public static string FieldTypeObject
        {
            get
            {
                return ResourceManager.GetString("FieldTypeObject", resourceCulture);
            }
        }

        public static string FieldTypeText
        {
            get
            {
                return ResourceManager.GetString("FieldTypeText", resourceCulture);
            }
        }

        public static string FieldUseCustomCaptionDesc
        {
            get
            {
                return ResourceManager.GetString("FieldUseCustomCaptionDesc", resourceCulture);
            }
        }

        public static string FieldWidth
        {
            get
            {
                return ResourceManager.GetString("FieldWidth", resourceCulture);
            }
        }

        public static string FieldWidthDesc
        {
            get
            {
                return ResourceManager.GetString("FieldWidthDesc", resourceCulture);
            }
        }

        public static string FileAlreadyExistsInConfiguratorResources
        {
            get
            {
                return ResourceManager.GetString("FileAlreadyExistsInConfiguratorResources", resourceCulture);
            }
        }

        public static string FileAlreadyExistsOverwrite
        {
            get
            {
                return ResourceManager.GetString("FileAlreadyExistsOverwrite", resourceCulture);
            }
        }

        public static string FileDoesNotExistOrIsWrongType
        {
            get
            {
                return ResourceManager.GetString("FileDoesNotExistOrIsWrongType", resourceCulture);
            }
        }

        public static string FilenameDesc
        {
            get
            {
                return ResourceManager.GetString("FilenameDesc", resourceCulture);
            }
        }

        public static string FilenameIsEmpty
        {
            get
            {
                return ResourceManager.GetString("FilenameIsEmpty", resourceCulture);
            }
        }

        public static string FilenameName
        {
            get
            {
                return ResourceManager.GetString("FilenameName", resourceCulture);
            }
        }

        public static string FileNotFound
        {
            get
            {
                return ResourceManager.GetString("FileNotFound", resourceCulture);
            }
        }

        public static string FileNotFound2
        {
            get
            {
                return ResourceManager.GetString("FileNotFound2", resourceCulture);
            }
        }

        public static string FilePathDesc
        {
            get
            {
                return ResourceManager.GetString("FilePathDesc", resourceCulture);
            }
        }

        public static string FilepathName
        {
            get
            {
                return ResourceManager.GetString("FilepathName", resourceCulture);
            }
        }

        public static string FindNext
        {
            get
            {
                return ResourceManager.GetString("FindNext", resourceCulture);
            }
        }

        public static string FindWhat
        {
            get
            {
                return ResourceManager.GetString("FindWhat", resourceCulture);
            }
        }

        public static string FormBackgroundDescription
        {
            get
            {
                return ResourceManager.GetString("FormBackgroundDescription", resourceCulture);
            }
        }

        public static string FormBackgroundName
        {
            get
            {
                return ResourceManager.GetString("FormBackgroundName", resourceCulture);
            }
        }

        public static string FullName
        {
            get
            {
                return ResourceManager.GetString("FullName", resourceCulture);
            }
        }

        public static string FullNameAlreadyExistsInOutput
        {
            get
            {
                return ResourceManager.GetString("FullNameAlreadyExistsInOutput", resourceCulture);
            }
        }

        public static string FullNameDescription
        {
            get
            {
                return ResourceManager.GetString("FullNameDescription", resourceCulture);
            }
        }

        public static string FunctionFaliled
        {
            get
            {
                return ResourceManager.GetString("FunctionFaliled", resourceCulture);
            }
        }

        public static string General
        {
            get
            {
                return ResourceManager.GetString("General", resourceCulture);
            }
        }

        public static string GetCurrent
        {
            get
            {
                return ResourceManager.GetString("GetCurrent", resourceCulture);
            }
        }

        public static string GetSelectedItemFromSW
        {
            get
            {
                return ResourceManager.GetString("GetSelectedItemFromSW", resourceCulture);
            }
        }

        public static string GetSelectedItemName
        {
            get
            {
                return ResourceManager.GetString("GetSelectedItemName", resourceCulture);
            }
        }

        public static string Group
        {
            get
            {
                return ResourceManager.GetString("Group", resourceCulture);
            }
        }

        public static string GroupNameDesc
        {
            get
            {
                return ResourceManager.GetString("GroupNameDesc", resourceCulture);
            }
        }

        public static string GroupPropertiesDesc
        {
            get
            {
                return ResourceManager.GetString("GroupPropertiesDesc", resourceCulture);
            }
        }

        public static string GroupPropertiesName
        {
            get
            {
                return ResourceManager.GetString("GroupPropertiesName", resourceCulture);
            }
        }

        public static string GroupUseCustomCaptionDesc
        {
            get
            {
                return ResourceManager.GetString("GroupUseCustomCaptionDesc", resourceCulture);
            }
        }

        public static string GUIDDesc
        {
            get
            {
                return ResourceManager.GetString("GUIDDesc", resourceCulture);
            }
        }

        public static string GUIDName
        {
            get
            {
                return ResourceManager.GetString("GUIDName", resourceCulture);
            }
        }

        public static string Help
        {
            get
            {
                return ResourceManager.GetString("Help", resourceCulture);
            }
        }

        public static string HideCADApplicationDesc
        {
            get
            {
                return ResourceManager.GetString("HideCADApplicationDesc", resourceCulture);
            }
        }

        public static string HideCADApplicationName
        {
            get
            {
                return ResourceManager.GetString("HideCADApplicationName", resourceCulture);
            }
        }

        public static string IconDesc
        {
            get
            {
                return ResourceManager.GetString("IconDesc", resourceCulture);
            }
        }

        public static string IconName
        {
            get
            {
                return ResourceManager.GetString("IconName", resourceCulture);
            }
        }

        public static string ID
        {
            get
            {
                return ResourceManager.GetString("ID", resourceCulture);
            }
        }

        public static string Image
        {
            get
            {
                return ResourceManager.GetString("Image", resourceCulture);
            }
        }

        public static string ImageField
        {
            get
            {
                return ResourceManager.GetString("ImageField", resourceCulture);
            }
        }

        public static string ImgLoadError
        {
            get
            {
                return ResourceManager.GetString("ImgLoadError", resourceCulture);
            }
        }

        public static string ImportFileNotValid
        {
            get
            {
                return ResourceManager.GetString("ImportFileNotValid", resourceCulture);
            }
        }

        public static string Imports
        {
            get
            {
                return ResourceManager.GetString("Imports", resourceCulture);
            }
        }

        public static string ImportsDesc
        {
            get
            {
                return ResourceManager.GetString("ImportsDesc", resourceCulture);
            }
        }

        public static string ImportsName
        {
            get
            {
                return ResourceManager.GetString("ImportsName", resourceCulture);
            }
        }

        public static string ImportStatements
        {
            get
            {
                return ResourceManager.GetString("ImportStatements", resourceCulture);
            }
        }

        public static string IncludeSubFolders
        {
            get
            {
                return ResourceManager.GetString("IncludeSubFolders", resourceCulture);
            }
        }

        public static string IncrementalCodifyDesc
        {
            get
            {
                return ResourceManager.GetString("IncrementalCodifyDesc", resourceCulture);
            }
        }

        public static string IncrementalCodifyName
        {
            get
            {
                return ResourceManager.GetString("IncrementalCodifyName", resourceCulture);
            }
        }

        public static string Inputs
        {
            get
            {
                return ResourceManager.GetString("Inputs", resourceCulture);
            }
        }

        public static string InputTree
        {
            get
            {
                return ResourceManager.GetString("InputTree", resourceCulture);
            }
        }

        public static string InternalError
        {
            get
            {
                return ResourceManager.GetString("InternalError", resourceCulture);
            }
        }

        public static string InventorModel
        {
            get
            {
                return ResourceManager.GetString("InventorModel", resourceCulture);
            }
        }

        public static string InventorResultsLog
        {
            get
            {
                return ResourceManager.GetString("InventorResultsLog", resourceCulture);
            }
        }

        public static string KBCDirectory
        {
            get
            {
                return ResourceManager.GetString("KBCDirectory", resourceCulture);
            }
        }

        public static string ELTALIACodeViewer
        {
            get
            {
                return ResourceManager.GetString("ELTALIACodeViewer", resourceCulture);
            }
        }

        public static string ELTALIAConfigure
        {
            get
            {
                return ResourceManager.GetString("ELTALIAConfigure", resourceCulture);
            }
        }

        public static string ELTALIACreate
        {
            get
            {
                return ResourceManager.GetString("ELTALIACreate", resourceCulture);
            }
        }

        public static string Language
        {
            get
            {
                return ResourceManager.GetString("Language", resourceCulture);
            }
        }

        public static string LayoutGroup
        {
            get
            {
                return ResourceManager.GetString("LayoutGroup", resourceCulture);
            }
        }

        public static string LayoutPropertiesPage
        {
            get
            {
                return ResourceManager.GetString("LayoutPropertiesPage", resourceCulture);
            }
        }

        public static string LayoutPropertiesPageDesc
        {
            get
            {
                return ResourceManager.GetString("LayoutPropertiesPageDesc", resourceCulture);
            }
        }

        public static string Left
        {
            get
            {
                return ResourceManager.GetString("Left", resourceCulture);
            }
        }

        public static string LeftDesc
        {
            get
            {
                return ResourceManager.GetString("LeftDesc", resourceCulture);
            }
        }

        public static string LgcCNotFound
        {
            get
            {
                return ResourceManager.GetString("LgcCNotFound", resourceCulture);
            }
        }

        public static string Line
        {
            get
            {
                return ResourceManager.GetString("Line", resourceCulture);
            }
        }

        public static string LineField
        {
            get
            {
                return ResourceManager.GetString("LineField", resourceCulture);
            }
        }

        public static string LiveSample
        {
            get
            {
                return ResourceManager.GetString("LiveSample", resourceCulture);
            }
        }

        public static string LoadingImportFileError
        {
            get
            {
                return ResourceManager.GetString("LoadingImportFileError", resourceCulture);
            }
        }

        public static string LocalizedCaptionsDesc
        {
            get
            {
                return ResourceManager.GetString("LocalizedCaptionsDesc", resourceCulture);
            }
        }

        public static string LocalizedCaptionsName
        {
            get
            {
                return ResourceManager.GetString("LocalizedCaptionsName", resourceCulture);
            }
        }

        public static string LocalizedDescriptionsDesc
        {
            get
            {
                return ResourceManager.GetString("LocalizedDescriptionsDesc", resourceCulture);
            }
        }

        public static string LocalizedDescriptionsName
        {
            get
            {
                return ResourceManager.GetString("LocalizedDescriptionsName", resourceCulture);
            }
        }

        public static string Location
        {
            get
            {
                return ResourceManager.GetString("Location", resourceCulture);
            }
        }

        public static string LogFileWritingErr
        {
            get
            {
                return ResourceManager.GetString("LogFileWritingErr", resourceCulture);
            }
        }

        public static string MacroLoadingFailed
        {
            get
            {
                return ResourceManager.GetString("MacroLoadingFailed", resourceCulture);
            }
        }

        public static string MacroLoadingFailed1
        {
            get
            {
                return ResourceManager.GetString("MacroLoadingFailed1", resourceCulture);
            }
        }

        public static string MadeByFutureELTALIAVersion
        {
            get
            {
                return ResourceManager.GetString("MadeByFutureELTALIAVersion", resourceCulture);
            }
        }

        public static string MainMenuAbout
        {
            get
            {
                return ResourceManager.GetString("MainMenuAbout", resourceCulture);
            }
        }

        public static string MainMenuEdit
        {
            get
            {
                return ResourceManager.GetString("MainMenuEdit", resourceCulture);
            }
        }

        public static string MainMenuExit
        {
            get
            {
                return ResourceManager.GetString("MainMenuExit", resourceCulture);
            }
        }

        public static string MainMenuFile
        {
            get
            {
                return ResourceManager.GetString("MainMenuFile", resourceCulture);
            }
        }

        public static string MainMenuHelp
        {
            get
            {
                return ResourceManager.GetString("MainMenuHelp", resourceCulture);
            }
        }

        public static string MainMenuHelpIndex
        {
            get
            {
                return ResourceManager.GetString("MainMenuHelpIndex", resourceCulture);
            }
        }

        public static string MainMenuOpenConfiguration
        {
            get
            {
                return ResourceManager.GetString("MainMenuOpenConfiguration", resourceCulture);
            }
        }

        public static string MainMenuOpenConfigurator
        {
            get
            {
                return ResourceManager.GetString("MainMenuOpenConfigurator", resourceCulture);
            }
        }

        public static string MainMenuOpenRecording
        {
            get
            {
                return ResourceManager.GetString("MainMenuOpenRecording", resourceCulture);
            }
        }

        public static string MainMenuRedo
        {
            get
            {
                return ResourceManager.GetString("MainMenuRedo", resourceCulture);
            }
        }

        public static string MainMenuSaveRecording
        {
            get
            {
                return ResourceManager.GetString("MainMenuSaveRecording", resourceCulture);
            }
        }

        public static string MainMenuSettings
        {
            get
            {
                return ResourceManager.GetString("MainMenuSettings", resourceCulture);
            }
        }

        public static string MainMenuTools
        {
            get
            {
                return ResourceManager.GetString("MainMenuTools", resourceCulture);
            }
        }

        public static string MainMenuUndo
        {
            get
            {
                return ResourceManager.GetString("MainMenuUndo", resourceCulture);
            }
        }

        public static string MainModelPlanes
        {
            get
            {
                return ResourceManager.GetString("MainModelPlanes", resourceCulture);
            }
        }

        public static string MajorVersionName
        {
            get
            {
                return ResourceManager.GetString("MajorVersionName", resourceCulture);
            }
        }

        public static string ManualEntry
        {
            get
            {
                return ResourceManager.GetString("ManualEntry", resourceCulture);
            }
        }

        public static string MasterList
        {
            get
            {
                return ResourceManager.GetString("MasterList", resourceCulture);
            }
        }

        public static string MatchWholeWord
        {
            get
            {
                return ResourceManager.GetString("MatchWholeWord", resourceCulture);
            }
        }

        public static string MaximumDesc
        {
            get
            {
                return ResourceManager.GetString("MaximumDesc", resourceCulture);
            }
        }

        public static string MaximumName
        {
            get
            {
                return ResourceManager.GetString("MaximumName", resourceCulture);
            }
        }

        public static string MinimumDesc
        {
            get
            {
                return ResourceManager.GetString("MinimumDesc", resourceCulture);
            }
        }

        public static string MinimumName
        {
            get
            {
                return ResourceManager.GetString("MinimumName", resourceCulture);
            }
        }

        public static string MinorVersionName
        {
            get
            {
                return ResourceManager.GetString("MinorVersionName", resourceCulture);
            }
        }

        public static string ModifyDimensionInAllConfigDesc
        {
            get
            {
                return ResourceManager.GetString("ModifyDimensionInAllConfigDesc", resourceCulture);
            }
        }

        public static string ModifyDimensionInAllConfigName
        {
            get
            {
                return ResourceManager.GetString("ModifyDimensionInAllConfigName", resourceCulture);
            }
        }

        public static string Name
        {
            get
            {
                return ResourceManager.GetString("Name", resourceCulture);
            }
        }

        public static string NameAlreadyExistsInConfiguratorFORMAT
        {
            get
            {
                return ResourceManager.GetString("NameAlreadyExistsInConfiguratorFORMAT", resourceCulture);
            }
        }

        public static string NameAlreadyExistsInOutput
        {
            get
            {
                return ResourceManager.GetString("NameAlreadyExistsInOutput", resourceCulture);
            }
        }

        public static string NestedConfiguratorNameCantBeNull
        {
            get
            {
                return ResourceManager.GetString("NestedConfiguratorNameCantBeNull", resourceCulture);
            }
        }

        public static string NewConfigurator
        {
            get
            {
                return ResourceManager.GetString("NewConfigurator", resourceCulture);
            }
        }

        public static string NewDataSource
        {
            get
            {
                return ResourceManager.GetString("NewDataSource", resourceCulture);
            }
        }

        public static string NewFile
        {
            get
            {
                return ResourceManager.GetString("NewFile", resourceCulture);
            }
        }

        public static string NewOfficeOutput
        {
            get
            {
                return ResourceManager.GetString("NewOfficeOutput", resourceCulture);
            }
        }

        public static string No
        {
            get
            {
                return ResourceManager.GetString("No", resourceCulture);
            }
        }

        public static string None
        {
            get
            {
                return ResourceManager.GetString("None", resourceCulture);
            }
        }

        public static string OK
        {
            get
            {
                return ResourceManager.GetString("OK", resourceCulture);
            }
        }

        public static string OnlyOneInventorOutputPerConfig
        {
            get
            {
                return ResourceManager.GetString("OnlyOneInventorOutputPerConfig", resourceCulture);
            }
        }

        public static string OnlyOneSWOutputPerConfig
        {
            get
            {
                return ResourceManager.GetString("OnlyOneSWOutputPerConfig", resourceCulture);
            }
        }

        public static string Open
        {
            get
            {
                return ResourceManager.GetString("Open", resourceCulture);
            }
        }

        public static string OpenConfigurator
        {
            get
            {
                return ResourceManager.GetString("OpenConfigurator", resourceCulture);
            }
        }

        public static string OpenELTALIAAddIn
        {
            get
            {
                return ResourceManager.GetString("OpenELTALIAAddIn", resourceCulture);
            }
        }

        public static string OpenELTALIAAddInDesc
        {
            get
            {
                return ResourceManager.GetString("OpenELTALIAAddInDesc", resourceCulture);
            }
        }

        public static string OperationComplete
        {
            get
            {
                return ResourceManager.GetString("OperationComplete", resourceCulture);
            }
        }

        public static string Options
        {
            get
            {
                return ResourceManager.GetString("Options", resourceCulture);
            }
        }

        public static string OutputActionProperties
        {
            get
            {
                return ResourceManager.GetString("OutputActionProperties", resourceCulture);
            }
        }

        public static string OutputActionPropertiesDesc
        {
            get
            {
                return ResourceManager.GetString("OutputActionPropertiesDesc", resourceCulture);
            }
        }

        public static string OutputAutoCADPropertiesDesc
        {
            get
            {
                return ResourceManager.GetString("OutputAutoCADPropertiesDesc", resourceCulture);
            }
        }

        public static string OutputAutoCADPropertiesName
        {
            get
            {
                return ResourceManager.GetString("OutputAutoCADPropertiesName", resourceCulture);
            }
        }

        public static string OutputCAD3DPropertiesDesc
        {
            get
            {
                return ResourceManager.GetString("OutputCAD3DPropertiesDesc", resourceCulture);
            }
        }

        public static string OutputCAD3DPropertiesName
        {
            get
            {
                return ResourceManager.GetString("OutputCAD3DPropertiesName", resourceCulture);
            }
        }

        public static string OutputEnabledDesc
        {
            get
            {
                return ResourceManager.GetString("OutputEnabledDesc", resourceCulture);
            }
        }

        public static string OutputFieldsDesc
        {
            get
            {
                return ResourceManager.GetString("OutputFieldsDesc", resourceCulture);
            }
        }

        public static string OutputFieldsName
        {
            get
            {
                return ResourceManager.GetString("OutputFieldsName", resourceCulture);
            }
        }

        public static string OutputInventorPropertiesDesc
        {
            get
            {
                return ResourceManager.GetString("OutputInventorPropertiesDesc", resourceCulture);
            }
        }

        public static string OutputInventorPropertiesName
        {
            get
            {
                return ResourceManager.GetString("OutputInventorPropertiesName", resourceCulture);
            }
        }

        public static string OutputName
        {
            get
            {
                return ResourceManager.GetString("OutputName", resourceCulture);
            }
        }

        public static string OutputNameCannotBeEmpty
        {
            get
            {
                return ResourceManager.GetString("OutputNameCannotBeEmpty", resourceCulture);
            }
        }

        public static string OutputNameNotFoundFORMAT
        {
            get
            {
                return ResourceManager.GetString("OutputNameNotFoundFORMAT", resourceCulture);
            }
        }

        public static string OutputPropertiesDesc
        {
            get
            {
                return ResourceManager.GetString("OutputPropertiesDesc", resourceCulture);
            }
        }

        public static string OutputPropertiesName
        {
            get
            {
                return ResourceManager.GetString("OutputPropertiesName", resourceCulture);
            }
        }

        public static string Outputs
        {
            get
            {
                return ResourceManager.GetString("Outputs", resourceCulture);
            }
        }

        public static string OutputSWPropertiesDesc
        {
            get
            {
                return ResourceManager.GetString("OutputSWPropertiesDesc", resourceCulture);
            }
        }

        public static string OutputSWPropertiesName
        {
            get
            {
                return ResourceManager.GetString("OutputSWPropertiesName", resourceCulture);
            }
        }

        public static string Owner
        {
            get
            {
                return ResourceManager.GetString("Owner", resourceCulture);
            }
        }

        public static string PackagePathConfiguration
        {
            get
            {
                return ResourceManager.GetString("PackagePathConfiguration", resourceCulture);
            }
        }

        public static string PackagePathConfigurator
        {
            get
            {
                return ResourceManager.GetString("PackagePathConfigurator", resourceCulture);
            }
        }

        public static string PackagePathConfiguratorDLL
        {
            get
            {
                return ResourceManager.GetString("PackagePathConfiguratorDLL", resourceCulture);
            }
        }

        public static string PackagePathInfo
        {
            get
            {
                return ResourceManager.GetString("PackagePathInfo", resourceCulture);
            }
        }

        public static string PackagePathRecording
        {
            get
            {
                return ResourceManager.GetString("PackagePathRecording", resourceCulture);
            }
        }

        public static string PackagePathReferencedAssemblies
        {
            get
            {
                return ResourceManager.GetString("PackagePathReferencedAssemblies", resourceCulture);
            }
        }

        public static string PackagePathResources
        {
            get
            {
                return ResourceManager.GetString("PackagePathResources", resourceCulture);
            }
        }

        public static string Page
        {
            get
            {
                return ResourceManager.GetString("Page", resourceCulture);
            }
        }

        public static string PageControlAutomatic
        {
            get
            {
                return ResourceManager.GetString("PageControlAutomatic", resourceCulture);
            }
        }

        public static string PageControlCustomLayout
        {
            get
            {
                return ResourceManager.GetString("PageControlCustomLayout", resourceCulture);
            }
        }

        public static string PageControlDesc
        {
            get
            {
                return ResourceManager.GetString("PageControlDesc", resourceCulture);
            }
        }

        public static string PageControlName
        {
            get
            {
                return ResourceManager.GetString("PageControlName", resourceCulture);
            }
        }

        public static string PageMap
        {
            get
            {
                return ResourceManager.GetString("PageMap", resourceCulture);
            }
        }

        public static string PageNameDesc
        {
            get
            {
                return ResourceManager.GetString("PageNameDesc", resourceCulture);
            }
        }

        public static string PageNotFound
        {
            get
            {
                return ResourceManager.GetString("PageNotFound", resourceCulture);
            }
        }

        public static string PagePropertiesDesc
        {
            get
            {
                return ResourceManager.GetString("PagePropertiesDesc", resourceCulture);
            }
        }

        public static string PagePropertiesName
        {
            get
            {
                return ResourceManager.GetString("PagePropertiesName", resourceCulture);
            }
        }

        public static string PageUseCustomCaptionDesc
        {
            get
            {
                return ResourceManager.GetString("PageUseCustomCaptionDesc", resourceCulture);
            }
        }

        public static string Paste
        {
            get
            {
                return ResourceManager.GetString("Paste", resourceCulture);
            }
        }

        public static string Path
        {
            get
            {
                return ResourceManager.GetString("Path", resourceCulture);
            }
        }

        public static string PDF
        {
            get
            {
                return ResourceManager.GetString("PDF", resourceCulture);
            }
        }

        public static string PDMWE_FileNotFound
        {
            get
            {
                return ResourceManager.GetString("PDMWE_FileNotFound", resourceCulture);
            }
        }

        public static string PDMWE_VaultNotfound
        {
            get
            {
                return ResourceManager.GetString("PDMWE_VaultNotfound", resourceCulture);
            }
        }

        public static string PhoneNumber
        {
            get
            {
                return ResourceManager.GetString("PhoneNumber", resourceCulture);
            }
        }

        public static string PleaseOpenCAD
        {
            get
            {
                return ResourceManager.GetString("PleaseOpenCAD", resourceCulture);
            }
        }

        public static string PleaseSelectField
        {
            get
            {
                return ResourceManager.GetString("PleaseSelectField", resourceCulture);
            }
        }

        public static string PrecisionDesc
        {
            get
            {
                return ResourceManager.GetString("PrecisionDesc", resourceCulture);
            }
        }

        public static string PrecisionName
        {
            get
            {
                return ResourceManager.GetString("PrecisionName", resourceCulture);
            }
        }

        public static string PreviewIconDesc
        {
            get
            {
                return ResourceManager.GetString("PreviewIconDesc", resourceCulture);
            }
        }

        public static string PreviewPath
        {
            get
            {
                return ResourceManager.GetString("PreviewPath", resourceCulture);
            }
        }

        public static string PrjNameDifferentFromSelected
        {
            get
            {
                return ResourceManager.GetString("PrjNameDifferentFromSelected", resourceCulture);
            }
        }

        public static string PrjNameDifferentFromSelected1
        {
            get
            {
                return ResourceManager.GetString("PrjNameDifferentFromSelected1", resourceCulture);
            }
        }

        public static string ProblemCreatingFolderFORMAT
        {
            get
            {
                return ResourceManager.GetString("ProblemCreatingFolderFORMAT", resourceCulture);
            }
        }

        public static string ProjectFieldMissing
        {
            get
            {
                return ResourceManager.GetString("ProjectFieldMissing", resourceCulture);
            }
        }

        public static string ProjectNameNotSpecified
        {
            get
            {
                return ResourceManager.GetString("ProjectNameNotSpecified", resourceCulture);
            }
        }

        public static string ProjectPageMsg
        {
            get
            {
                return ResourceManager.GetString("ProjectPageMsg", resourceCulture);
            }
        }

        public static string Properties
        {
            get
            {
                return ResourceManager.GetString("Properties", resourceCulture);
            }
        }

        public static string QuickFind
        {
            get
            {
                return ResourceManager.GetString("QuickFind", resourceCulture);
            }
        }

        public static string QuickReplace
        {
            get
            {
                return ResourceManager.GetString("QuickReplace", resourceCulture);
            }
        }

        public static string Range
        {
            get
            {
                return ResourceManager.GetString("Range", resourceCulture);
            }
        }

        public static string ReCompile
        {
            get
            {
                return ResourceManager.GetString("ReCompile", resourceCulture);
            }
        }

        public static string ReferencedAssemblies
        {
            get
            {
                return ResourceManager.GetString("ReferencedAssemblies", resourceCulture);
            }
        }

        public static string ReferencedAssembliesDesc
        {
            get
            {
                return ResourceManager.GetString("ReferencedAssembliesDesc", resourceCulture);
            }
        }

        public static string ReferencedAssembliesName
        {
            get
            {
                return ResourceManager.GetString("ReferencedAssembliesName", resourceCulture);
            }
        }

        public static string ReferencedFieldNeedsAColumnName
        {
            get
            {
                return ResourceManager.GetString("ReferencedFieldNeedsAColumnName", resourceCulture);
            }
        }

        public static string References
        {
            get
            {
                return ResourceManager.GetString("References", resourceCulture);
            }
        }

        public static string RegistryFileWriteError
        {
            get
            {
                return ResourceManager.GetString("RegistryFileWriteError", resourceCulture);
            }
        }

        public static string Replace
        {
            get
            {
                return ResourceManager.GetString("Replace", resourceCulture);
            }
        }

        public static string ReplaceAll
        {
            get
            {
                return ResourceManager.GetString("ReplaceAll", resourceCulture);
            }
        }

        public static string ReplaceWith
        {
            get
            {
                return ResourceManager.GetString("ReplaceWith", resourceCulture);
            }
        }

        public static string ResourcesFolderName
        {
            get
            {
                return ResourceManager.GetString("ResourcesFolderName", resourceCulture);
            }
        }

        public static string ResourcesName
        {
            get
            {
                return ResourceManager.GetString("ResourcesName", resourceCulture);
            }
        }

        public static string RestartConfig
        {
            get
            {
                return ResourceManager.GetString("RestartConfig", resourceCulture);
            }
        }

        public static string RestoreDefaults
        {
            get
            {
                return ResourceManager.GetString("RestoreDefaults", resourceCulture);
            }
        }

        public static string ResultsFolderALreadyExistsAndHasFilesContinue
        {
            get
            {
                return ResourceManager.GetString("ResultsFolderALreadyExistsAndHasFilesContinue", resourceCulture);
            }
        }

        public static string ResultsFolderName
        {
            get
            {
                return ResourceManager.GetString("ResultsFolderName", resourceCulture);
            }
        }

        public static string RibbonAbout
        {
            get
            {
                return ResourceManager.GetString("RibbonAbout", resourceCulture);
            }
        }

        public static string RibbonAdvancedCode
        {
            get
            {
                return ResourceManager.GetString("RibbonAdvancedCode", resourceCulture);
            }
        }

        public static string RibbonAPIHelp
        {
            get
            {
                return ResourceManager.GetString("RibbonAPIHelp", resourceCulture);
            }
        }

        public static string RibbonAppDesc
        {
            get
            {
                return ResourceManager.GetString("RibbonAppDesc", resourceCulture);
            }
        }

        public static string RibbonClose
        {
            get
            {
                return ResourceManager.GetString("RibbonClose", resourceCulture);
            }
        }

        public static string RibbonConfigurator
        {
            get
            {
                return ResourceManager.GetString("RibbonConfigurator", resourceCulture);
            }
        }

        public static string RibbonDataSources
        {
            get
            {
                return ResourceManager.GetString("RibbonDataSources", resourceCulture);
            }
        }

        public static string RibbonExit
        {
            get
            {
                return ResourceManager.GetString("RibbonExit", resourceCulture);
            }
        }

        public static string RibbonFile
        {
            get
            {
                return ResourceManager.GetString("RibbonFile", resourceCulture);
            }
        }

        public static string RibbonHelp
        {
            get
            {
                return ResourceManager.GetString("RibbonHelp", resourceCulture);
            }
        }

        public static string RibbonHome
        {
            get
            {
                return ResourceManager.GetString("RibbonHome", resourceCulture);
            }
        }

        public static string RibbonNew
        {
            get
            {
                return ResourceManager.GetString("RibbonNew", resourceCulture);
            }
        }

        public static string RibbonOpen
        {
            get
            {
                return ResourceManager.GetString("RibbonOpen", resourceCulture);
            }
        }

        public static string RibbonResources
        {
            get
            {
                return ResourceManager.GetString("RibbonResources", resourceCulture);
            }
        }

        public static string RibbonRun
        {
            get
            {
                return ResourceManager.GetString("RibbonRun", resourceCulture);
            }
        }

        public static string RibbonSave
        {
            get
            {
                return ResourceManager.GetString("RibbonSave", resourceCulture);
            }
        }

        public static string RibbonSaveAs
        {
            get
            {
                return ResourceManager.GetString("RibbonSaveAs", resourceCulture);
            }
        }

        public static string RibbonSettings
        {
            get
            {
                return ResourceManager.GetString("RibbonSettings", resourceCulture);
            }
        }

        public static string RibbonShowConfiguratorCode
        {
            get
            {
                return ResourceManager.GetString("RibbonShowConfiguratorCode", resourceCulture);
            }
        }

        public static string RibbonTools
        {
            get
            {
                return ResourceManager.GetString("RibbonTools", resourceCulture);
            }
        }

        public static string RibbonValidate
        {
            get
            {
                return ResourceManager.GetString("RibbonValidate", resourceCulture);
            }
        }

        public static string RibbonWebsite
        {
            get
            {
                return ResourceManager.GetString("RibbonWebsite", resourceCulture);
            }
        }

        public static string Row
        {
            get
            {
                return ResourceManager.GetString("Row", resourceCulture);
            }
        }

        public static string Rule
        {
            get
            {
                return ResourceManager.GetString("Rule", resourceCulture);
            }
        }

        public static string RuleAddComponentAlignedDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentAlignedDesc", resourceCulture);
            }
        }

        public static string RuleAddComponentAlignedTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentAlignedTitle", resourceCulture);
            }
        }

        public static string RuleAddComponentAsmPlaneDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentAsmPlaneDesc", resourceCulture);
            }
        }

        public static string RuleAddComponentAsmPlaneTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentAsmPlaneTitle", resourceCulture);
            }
        }

        public static string RuleAddComponentCompPathDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentCompPathDesc", resourceCulture);
            }
        }

        public static string RuleAddComponentCompPathTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentCompPathTitle", resourceCulture);
            }
        }

        public static string RuleAddComponentCompPlaneDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentCompPlaneDesc", resourceCulture);
            }
        }

        public static string RuleAddComponentCompPlaneTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentCompPlaneTitle", resourceCulture);
            }
        }

        public static string RuleAddComponentConfigurationDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentConfigurationDesc", resourceCulture);
            }
        }

        public static string RuleAddComponentConfigurationTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentConfigurationTitle", resourceCulture);
            }
        }

        public static string RuleAddComponentDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentDesc", resourceCulture);
            }
        }

        public static string RuleAddComponentDistancesDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentDistancesDesc", resourceCulture);
            }
        }

        public static string RuleAddComponentDistancesTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentDistancesTitle", resourceCulture);
            }
        }

        public static string RuleAddComponentNewNameDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentNewNameDesc", resourceCulture);
            }
        }

        public static string RuleAddComponentNewNameTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentNewNameTitle", resourceCulture);
            }
        }

        public static string RuleAddComponentRelativeToIDDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentRelativeToIDDesc", resourceCulture);
            }
        }

        public static string RuleAddComponentRelativeToIDTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentRelativeToIDTitle", resourceCulture);
            }
        }

        public static string RuleAddComponentTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddComponentTitle", resourceCulture);
            }
        }

        public static string RuleAddConfiguratorDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddConfiguratorDesc", resourceCulture);
            }
        }

        public static string RuleAddConfiguratorNameDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddConfiguratorNameDesc", resourceCulture);
            }
        }

        public static string RuleAddConfiguratorNameTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddConfiguratorNameTitle", resourceCulture);
            }
        }

        public static string RuleAddConfiguratorPathDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddConfiguratorPathDesc", resourceCulture);
            }
        }

        public static string RuleAddConfiguratorPathTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddConfiguratorPathTitle", resourceCulture);
            }
        }

        public static string RuleAddConfiguratorTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddConfiguratorTitle", resourceCulture);
            }
        }

        public static string RuleAddConfiguratorVisibleDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddConfiguratorVisibleDesc", resourceCulture);
            }
        }

        public static string RuleAddConfiguratorVisibleTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddConfiguratorVisibleTitle", resourceCulture);
            }
        }

        public static string RuleAddNestedConfiguratorComponentCompPathDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddNestedConfiguratorComponentCompPathDesc", resourceCulture);
            }
        }

        public static string RuleAddNestedConfiguratorComponentCompPathTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddNestedConfiguratorComponentCompPathTitle", resourceCulture);
            }
        }

        public static string RuleAddNestedConfiguratorComponentDesc
        {
            get
            {
                return ResourceManager.GetString("RuleAddNestedConfiguratorComponentDesc", resourceCulture);
            }
        }

        public static string RuleAddNestedConfiguratorComponentTitle
        {
            get
            {
                return ResourceManager.GetString("RuleAddNestedConfiguratorComponentTitle", resourceCulture);
            }
        }

        public static string RuleBuilder
        {
            get
            {
                return ResourceManager.GetString("RuleBuilder", resourceCulture);
            }
        }

        public static string RuleBuilderComboRuleTooltip
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderComboRuleTooltip", resourceCulture);
            }
        }

        public static string RuleBuilderMenuABS
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuABS", resourceCulture);
            }
        }

        public static string RuleBuilderMenuACOS
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuACOS", resourceCulture);
            }
        }

        public static string RuleBuilderMenuAddComponent
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuAddComponent", resourceCulture);
            }
        }

        public static string RuleBuilderMenuAddConfigurator
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuAddConfigurator", resourceCulture);
            }
        }

        public static string RuleBuilderMenuAddNestedConfiguratorComponent
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuAddNestedConfiguratorComponent", resourceCulture);
            }
        }

        public static string RuleBuilderMenuAnd
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuAnd", resourceCulture);
            }
        }

        public static string RuleBuilderMenuASIN
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuASIN", resourceCulture);
            }
        }

        public static string RuleBuilderMenuATAN
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuATAN", resourceCulture);
            }
        }

        public static string RuleBuilderMenuCeiling
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuCeiling", resourceCulture);
            }
        }

        public static string RuleBuilderMenuConfigurator
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuConfigurator", resourceCulture);
            }
        }

        public static string RuleBuilderMenuCOS
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuCOS", resourceCulture);
            }
        }

        public static string RuleBuilderMenuDivide
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuDivide", resourceCulture);
            }
        }

        public static string RuleBuilderMenuDoWhileLoop
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuDoWhileLoop", resourceCulture);
            }
        }

        public static string RuleBuilderMenuEnterParen
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuEnterParen", resourceCulture);
            }
        }

        public static string RuleBuilderMenuEquals
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuEquals", resourceCulture);
            }
        }

        public static string RuleBuilderMenuExitParen
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuExitParen", resourceCulture);
            }
        }

        public static string RuleBuilderMenuEXP
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuEXP", resourceCulture);
            }
        }

        public static string RuleBuilderMenuFLOOR
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuFLOOR", resourceCulture);
            }
        }

        public static string RuleBuilderMenuGreaterThan
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuGreaterThan", resourceCulture);
            }
        }

        public static string RuleBuilderMenuGreaterThanOrEqualTo
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuGreaterThanOrEqualTo", resourceCulture);
            }
        }

        public static string RuleBuilderMenuIEEERemainder
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuIEEERemainder", resourceCulture);
            }
        }

        public static string RuleBuilderMenuIfThenElse
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuIfThenElse", resourceCulture);
            }
        }

        public static string RuleBuilderMenuInputFields
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuInputFields", resourceCulture);
            }
        }

        public static string RuleBuilderMenuIS
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuIS", resourceCulture);
            }
        }

        public static string RuleBuilderMenuISNOT
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuISNOT", resourceCulture);
            }
        }

        public static string RuleBuilderMenuLessThan
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuLessThan", resourceCulture);
            }
        }

        public static string RuleBuilderMenuLessThanOrEqualTo
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuLessThanOrEqualTo", resourceCulture);
            }
        }

        public static string RuleBuilderMenuLIKE
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuLIKE", resourceCulture);
            }
        }

        public static string RuleBuilderMenuLOG
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuLOG", resourceCulture);
            }
        }

        public static string RuleBuilderMenuLOG10
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuLOG10", resourceCulture);
            }
        }

        public static string RuleBuilderMenuLogic
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuLogic", resourceCulture);
            }
        }

        public static string RuleBuilderMenuMath
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuMath", resourceCulture);
            }
        }

        public static string RuleBuilderMenuMinus
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuMinus", resourceCulture);
            }
        }

        public static string RuleBuilderMenuMultiply
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuMultiply", resourceCulture);
            }
        }

        public static string RuleBuilderMenuNOT
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuNOT", resourceCulture);
            }
        }

        public static string RuleBuilderMenuNotEquals
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuNotEquals", resourceCulture);
            }
        }

        public static string RuleBuilderMenuNOTLIKE
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuNOTLIKE", resourceCulture);
            }
        }

        public static string RuleBuilderMenuOperators
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuOperators", resourceCulture);
            }
        }

        public static string RuleBuilderMenuOr
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuOr", resourceCulture);
            }
        }

        public static string RuleBuilderMenuOutputFields
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuOutputFields", resourceCulture);
            }
        }

        public static string RuleBuilderMenuPI
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuPI", resourceCulture);
            }
        }

        public static string RuleBuilderMenuPlus
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuPlus", resourceCulture);
            }
        }

        public static string RuleBuilderMenuRaised
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuRaised", resourceCulture);
            }
        }

        public static string RuleBuilderMenuRound
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuRound", resourceCulture);
            }
        }

        public static string RuleBuilderMenuSelectCase
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuSelectCase", resourceCulture);
            }
        }

        public static string RuleBuilderMenuSelectCaseValueOptions
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuSelectCaseValueOptions", resourceCulture);
            }
        }

        public static string RuleBuilderMenuSIN
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuSIN", resourceCulture);
            }
        }

        public static string RuleBuilderMenuTAN
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderMenuTAN", resourceCulture);
            }
        }

        public static string RuleBuilderPopout
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderPopout", resourceCulture);
            }
        }

        public static string RuleBuilderRefreshBtnTooltip
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderRefreshBtnTooltip", resourceCulture);
            }
        }

        public static string RuleBuilderShowInCodeFileTooltip
        {
            get
            {
                return ResourceManager.GetString("RuleBuilderShowInCodeFileTooltip", resourceCulture);
            }
        }

        public static string RuleError
        {
            get
            {
                return ResourceManager.GetString("RuleError", resourceCulture);
            }
        }

        public static string RuleEvent
        {
            get
            {
                return ResourceManager.GetString("RuleEvent", resourceCulture);
            }
        }

        public static string RuleEventButtonClickedDesc
        {
            get
            {
                return ResourceManager.GetString("RuleEventButtonClickedDesc", resourceCulture);
            }
        }

        public static string RuleEventOnChildValueChangedDesc
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnChildValueChangedDesc", resourceCulture);
            }
        }

        public static string RuleEventOnCodifyDesc
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnCodifyDesc", resourceCulture);
            }
        }

        public static string RuleEventOnComponentSave
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnComponentSave", resourceCulture);
            }
        }

        public static string RuleEventOnEndModifyComponents
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnEndModifyComponents", resourceCulture);
            }
        }

        public static string RuleEventOnEndModifyDimensions
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnEndModifyDimensions", resourceCulture);
            }
        }

        public static string RuleEventOnEndModifyDynComponents
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnEndModifyDynComponents", resourceCulture);
            }
        }

        public static string RuleEventOnEndModifyFeatures
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnEndModifyFeatures", resourceCulture);
            }
        }

        public static string RuleEventOnEndModifyFileProperties
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnEndModifyFileProperties", resourceCulture);
            }
        }

        public static string RuleEventOnEndModifyLibFeatures
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnEndModifyLibFeatures", resourceCulture);
            }
        }

        public static string RuleEventOnLoadConfiguration
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnLoadConfiguration", resourceCulture);
            }
        }

        public static string RuleEventOnLoadMainComponent
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnLoadMainComponent", resourceCulture);
            }
        }

        public static string RuleEventOnLoadPageDesc
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnLoadPageDesc", resourceCulture);
            }
        }

        public static string RuleEventOnModifyComponent
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnModifyComponent", resourceCulture);
            }
        }

        public static string RuleEventOnModifyDimension
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnModifyDimension", resourceCulture);
            }
        }

        public static string RuleEventOnModifyDynComponent
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnModifyDynComponent", resourceCulture);
            }
        }

        public static string RuleEventOnModifyFeature
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnModifyFeature", resourceCulture);
            }
        }

        public static string RuleEventOnModifyFileProperty
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnModifyFileProperty", resourceCulture);
            }
        }

        public static string RuleEventOnModifyLibFeature
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnModifyLibFeature", resourceCulture);
            }
        }

        public static string RuleEventOnNextPageDesc
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnNextPageDesc", resourceCulture);
            }
        }

        public static string RuleEventOnPreLoadMainComponent
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnPreLoadMainComponent", resourceCulture);
            }
        }

        public static string RuleEventOnStartModifyComponents
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnStartModifyComponents", resourceCulture);
            }
        }

        public static string RuleEventOnStartModifyDimensions
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnStartModifyDimensions", resourceCulture);
            }
        }

        public static string RuleEventOnStartModifyDynComponents
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnStartModifyDynComponents", resourceCulture);
            }
        }

        public static string RuleEventOnStartModifyFeatures
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnStartModifyFeatures", resourceCulture);
            }
        }

        public static string RuleEventOnStartModifyFileProperties
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnStartModifyFileProperties", resourceCulture);
            }
        }

        public static string RuleEventOnStartModifyLibFeatures
        {
            get
            {
                return ResourceManager.GetString("RuleEventOnStartModifyLibFeatures", resourceCulture);
            }
        }

        public static string RuleEventOutputEndActions
        {
            get
            {
                return ResourceManager.GetString("RuleEventOutputEndActions", resourceCulture);
            }
        }

        public static string RuleEventOutputStartActions
        {
            get
            {
                return ResourceManager.GetString("RuleEventOutputStartActions", resourceCulture);
            }
        }

        public static string RuleEventOutputWordOnLoadConfiguration
        {
            get
            {
                return ResourceManager.GetString("RuleEventOutputWordOnLoadConfiguration", resourceCulture);
            }
        }

        public static string RuleEventOutputWordOnModifyContentControl
        {
            get
            {
                return ResourceManager.GetString("RuleEventOutputWordOnModifyContentControl", resourceCulture);
            }
        }

        public static string RuleEventOutputWordOnPreLoadTemplate
        {
            get
            {
                return ResourceManager.GetString("RuleEventOutputWordOnPreLoadTemplate", resourceCulture);
            }
        }

        public static string RuleEventRunDesc
        {
            get
            {
                return ResourceManager.GetString("RuleEventRunDesc", resourceCulture);
            }
        }

        public static string RuleEventValueChangedDesc
        {
            get
            {
                return ResourceManager.GetString("RuleEventValueChangedDesc", resourceCulture);
            }
        }

        public static string RuleFunctionMasterListCellRuleCode
        {
            get
            {
                return ResourceManager.GetString("RuleFunctionMasterListCellRuleCode", resourceCulture);
            }
        }

        public static string RuleFunctionOutputFieldValue
        {
            get
            {
                return ResourceManager.GetString("RuleFunctionOutputFieldValue", resourceCulture);
            }
        }

        public static string RuleFunctionReferencedFieldValue
        {
            get
            {
                return ResourceManager.GetString("RuleFunctionReferencedFieldValue", resourceCulture);
            }
        }

        public static string RuleNodeDescAddConfigurator
        {
            get
            {
                return ResourceManager.GetString("RuleNodeDescAddConfigurator", resourceCulture);
            }
        }

        public static string RuleNodeNameAddConfigurator
        {
            get
            {
                return ResourceManager.GetString("RuleNodeNameAddConfigurator", resourceCulture);
            }
        }

        public static string Rules
        {
            get
            {
                return ResourceManager.GetString("Rules", resourceCulture);
            }
        }

        public static string RuleSwitchesNotInCorrectOrder
        {
            get
            {
                return ResourceManager.GetString("RuleSwitchesNotInCorrectOrder", resourceCulture);
            }
        }

        public static string RuleText
        {
            get
            {
                return ResourceManager.GetString("RuleText", resourceCulture);
            }
        }

        public static string RuleWindowTitleAddConfigurator
        {
            get
            {
                return ResourceManager.GetString("RuleWindowTitleAddConfigurator", resourceCulture);
            }
        }

        public static string Run
        {
            get
            {
                return ResourceManager.GetString("Run", resourceCulture);
            }
        }

        public static string Save
        {
            get
            {
                return ResourceManager.GetString("Save", resourceCulture);
            }
        }

        public static string SaveAs
        {
            get
            {
                return ResourceManager.GetString("SaveAs", resourceCulture);
            }
        }

        public static string SaveAsExtensionsDesc
        {
            get
            {
                return ResourceManager.GetString("SaveAsExtensionsDesc", resourceCulture);
            }
        }

        public static string SaveAsExtensionsName
        {
            get
            {
                return ResourceManager.GetString("SaveAsExtensionsName", resourceCulture);
            }
        }

        public static string SaveConfigurator
        {
            get
            {
                return ResourceManager.GetString("SaveConfigurator", resourceCulture);
            }
        }

        public static string SaveConfiguratorAndOutputDocs
        {
            get
            {
                return ResourceManager.GetString("SaveConfiguratorAndOutputDocs", resourceCulture);
            }
        }

        public static string SavingAssemblyFailed
        {
            get
            {
                return ResourceManager.GetString("SavingAssemblyFailed", resourceCulture);
            }
        }

        public static string SavingConfiguratorProjectFileError
        {
            get
            {
                return ResourceManager.GetString("SavingConfiguratorProjectFileError", resourceCulture);
            }
        }

        public static string ScaleDenominator
        {
            get
            {
                return ResourceManager.GetString("ScaleDenominator", resourceCulture);
            }
        }

        public static string ScaleDenominatorDesc
        {
            get
            {
                return ResourceManager.GetString("ScaleDenominatorDesc", resourceCulture);
            }
        }

        public static string ScaleNumerator
        {
            get
            {
                return ResourceManager.GetString("ScaleNumerator", resourceCulture);
            }
        }

        public static string ScaleNumeratorDesc
        {
            get
            {
                return ResourceManager.GetString("ScaleNumeratorDesc", resourceCulture);
            }
        }

        public static string Schema
        {
            get
            {
                return ResourceManager.GetString("Schema", resourceCulture);
            }
        }

        public static string ScriptExecFailed
        {
            get
            {
                return ResourceManager.GetString("ScriptExecFailed", resourceCulture);
            }
        }

        public static string SelectAnOutput
        {
            get
            {
                return ResourceManager.GetString("SelectAnOutput", resourceCulture);
            }
        }

        public static string SelectAPathToResults
        {
            get
            {
                return ResourceManager.GetString("SelectAPathToResults", resourceCulture);
            }
        }

        public static string SelectConfiguratorFields
        {
            get
            {
                return ResourceManager.GetString("SelectConfiguratorFields", resourceCulture);
            }
        }

        public static string SelectedItem
        {
            get
            {
                return ResourceManager.GetString("SelectedItem", resourceCulture);
            }
        }

        public static string SelectExcelFields
        {
            get
            {
                return ResourceManager.GetString("SelectExcelFields", resourceCulture);
            }
        }

        public static string SelectOutputFields
        {
            get
            {
                return ResourceManager.GetString("SelectOutputFields", resourceCulture);
            }
        }

        public static string SelectOutputFieldsUsingAddIn
        {
            get
            {
                return ResourceManager.GetString("SelectOutputFieldsUsingAddIn", resourceCulture);
            }
        }

        public static string SelectPathToResults
        {
            get
            {
                return ResourceManager.GetString("SelectPathToResults", resourceCulture);
            }
        }

        public static string SelectSolidworksFields
        {
            get
            {
                return ResourceManager.GetString("SelectSolidworksFields", resourceCulture);
            }
        }

        public static string setAddress
        {
            get
            {
                return ResourceManager.GetString("setAddress", resourceCulture);
            }
        }

        public static string setAddressDesc
        {
            get
            {
                return ResourceManager.GetString("setAddressDesc", resourceCulture);
            }
        }

        public static string SetAsConfiguratorPreviewIcon
        {
            get
            {
                return ResourceManager.GetString("SetAsConfiguratorPreviewIcon", resourceCulture);
            }
        }

        public static string setCompanyLogoPath
        {
            get
            {
                return ResourceManager.GetString("setCompanyLogoPath", resourceCulture);
            }
        }

        public static string setCompanyLogoPathDesc
        {
            get
            {
                return ResourceManager.GetString("setCompanyLogoPathDesc", resourceCulture);
            }
        }

        public static string setCompanyName
        {
            get
            {
                return ResourceManager.GetString("setCompanyName", resourceCulture);
            }
        }

        public static string setCompanyNameDesc
        {
            get
            {
                return ResourceManager.GetString("setCompanyNameDesc", resourceCulture);
            }
        }

        public static string setContactName
        {
            get
            {
                return ResourceManager.GetString("setContactName", resourceCulture);
            }
        }

        public static string setContactNameDesc
        {
            get
            {
                return ResourceManager.GetString("setContactNameDesc", resourceCulture);
            }
        }

        public static string setCustomers
        {
            get
            {
                return ResourceManager.GetString("setCustomers", resourceCulture);
            }
        }

        public static string setCustomersDesc
        {
            get
            {
                return ResourceManager.GetString("setCustomersDesc", resourceCulture);
            }
        }

        public static string setDefaultPathToResults
        {
            get
            {
                return ResourceManager.GetString("setDefaultPathToResults", resourceCulture);
            }
        }

        public static string setDefaultPathToResultsDesc
        {
            get
            {
                return ResourceManager.GetString("setDefaultPathToResultsDesc", resourceCulture);
            }
        }

        public static string setEmail
        {
            get
            {
                return ResourceManager.GetString("setEmail", resourceCulture);
            }
        }

        public static string setEmailDesc
        {
            get
            {
                return ResourceManager.GetString("setEmailDesc", resourceCulture);
            }
        }

        public static string setPDMVaultFolder
        {
            get
            {
                return ResourceManager.GetString("setPDMVaultFolder", resourceCulture);
            }
        }

        public static string setPDMVaultFolderDesc
        {
            get
            {
                return ResourceManager.GetString("setPDMVaultFolderDesc", resourceCulture);
            }
        }

        public static string setPhoneNumber
        {
            get
            {
                return ResourceManager.GetString("setPhoneNumber", resourceCulture);
            }
        }

        public static string setPhoneNumberDesc
        {
            get
            {
                return ResourceManager.GetString("setPhoneNumberDesc", resourceCulture);
            }
        }

        public static string Sheet
        {
            get
            {
                return ResourceManager.GetString("Sheet", resourceCulture);
            }
        }

        public static string ShowAllFieldValues
        {
            get
            {
                return ResourceManager.GetString("ShowAllFieldValues", resourceCulture);
            }
        }

        public static string SolidworksAddInTooltip
        {
            get
            {
                return ResourceManager.GetString("SolidworksAddInTooltip", resourceCulture);
            }
        }

        public static string SolidworksModel
        {
            get
            {
                return ResourceManager.GetString("SolidworksModel", resourceCulture);
            }
        }

        public static string SortAtoZ
        {
            get
            {
                return ResourceManager.GetString("SortAtoZ", resourceCulture);
            }
        }

        public static string SortZtoA
        {
            get
            {
                return ResourceManager.GetString("SortZtoA", resourceCulture);
            }
        }

        public static string SourcePathNotValid
        {
            get
            {
                return ResourceManager.GetString("SourcePathNotValid", resourceCulture);
            }
        }

        public static string SQLMode
        {
            get
            {
                return ResourceManager.GetString("SQLMode", resourceCulture);
            }
        }

        public static string SQLModeDesc
        {
            get
            {
                return ResourceManager.GetString("SQLModeDesc", resourceCulture);
            }
        }

        public static string StartingBOM
        {
            get
            {
                return ResourceManager.GetString("StartingBOM", resourceCulture);
            }
        }

        public static string StudioExecutableName
        {
            get
            {
                return ResourceManager.GetString("StudioExecutableName", resourceCulture);
            }
        }

        public static string SWFieldSelectWindowTitle
        {
            get
            {
                return ResourceManager.GetString("SWFieldSelectWindowTitle", resourceCulture);
            }
        }

        public static string SWName
        {
            get
            {
                return ResourceManager.GetString("SWName", resourceCulture);
            }
        }

        public static string SWResultsLog
        {
            get
            {
                return ResourceManager.GetString("SWResultsLog", resourceCulture);
            }
        }

        public static string TableField
        {
            get
            {
                return ResourceManager.GetString("TableField", resourceCulture);
            }
        }

        public static string TemplateFileNotFound
        {
            get
            {
                return ResourceManager.GetString("TemplateFileNotFound", resourceCulture);
            }
        }

        public static string TemplateModelNameChanged
        {
            get
            {
                return ResourceManager.GetString("TemplateModelNameChanged", resourceCulture);
            }
        }

        public static string TemplateStyle
        {
            get
            {
                return ResourceManager.GetString("TemplateStyle", resourceCulture);
            }
        }

        public static string TestDataSource
        {
            get
            {
                return ResourceManager.GetString("TestDataSource", resourceCulture);
            }
        }

        public static string TestSQL
        {
            get
            {
                return ResourceManager.GetString("TestSQL", resourceCulture);
            }
        }

        public static string TextViewerTitle
        {
            get
            {
                return ResourceManager.GetString("TextViewerTitle", resourceCulture);
            }
        }

        public static string TheFile
        {
            get
            {
                return ResourceManager.GetString("TheFile", resourceCulture);
            }
        }

        public static string TheFolder
        {
            get
            {
                return ResourceManager.GetString("TheFolder", resourceCulture);
            }
        }

        public static string TheItem
        {
            get
            {
                return ResourceManager.GetString("TheItem", resourceCulture);
            }
        }

        public static string TheValueEnteredAlreadyExistsInTheTable
        {
            get
            {
                return ResourceManager.GetString("TheValueEnteredAlreadyExistsInTheTable", resourceCulture);
            }
        }

        public static string ThreeDViewerBadXAML
        {
            get
            {
                return ResourceManager.GetString("ThreeDViewerBadXAML", resourceCulture);
            }
        }

        public static string Top
        {
            get
            {
                return ResourceManager.GetString("Top", resourceCulture);
            }
        }

        public static string TopDesc
        {
            get
            {
                return ResourceManager.GetString("TopDesc", resourceCulture);
            }
        }

        public static string TwoLevelFolderStructureDesc
        {
            get
            {
                return ResourceManager.GetString("TwoLevelFolderStructureDesc", resourceCulture);
            }
        }

        public static string TwoLevelFolderStructureName
        {
            get
            {
                return ResourceManager.GetString("TwoLevelFolderStructureName", resourceCulture);
            }
        }

        public static string Type
        {
            get
            {
                return ResourceManager.GetString("Type", resourceCulture);
            }
        }

        public static string UnevenNumberOfRuleSwitches
        {
            get
            {
                return ResourceManager.GetString("UnevenNumberOfRuleSwitches", resourceCulture);
            }
        }

        public static string UnhandledError
        {
            get
            {
                return ResourceManager.GetString("UnhandledError", resourceCulture);
            }
        }

        public static string UnknownFileType
        {
            get
            {
                return ResourceManager.GetString("UnknownFileType", resourceCulture);
            }
        }

        public static string UnknownMIMEType
        {
            get
            {
                return ResourceManager.GetString("UnknownMIMEType", resourceCulture);
            }
        }

        public static string UseCustomCaption
        {
            get
            {
                return ResourceManager.GetString("UseCustomCaption", resourceCulture);
            }
        }

        public static string UseCustomCaptionName
        {
            get
            {
                return ResourceManager.GetString("UseCustomCaptionName", resourceCulture);
            }
        }

        public static string UseCustomScale
        {
            get
            {
                return ResourceManager.GetString("UseCustomScale", resourceCulture);
            }
        }

        public static string UseCustomScaleDesc
        {
            get
            {
                return ResourceManager.GetString("UseCustomScaleDesc", resourceCulture);
            }
        }

        public static string UserTriedToCaptureTopLevelModel
        {
            get
            {
                return ResourceManager.GetString("UserTriedToCaptureTopLevelModel", resourceCulture);
            }
        }

        public static string UseValueRule
        {
            get
            {
                return ResourceManager.GetString("UseValueRule", resourceCulture);
            }
        }

        public static string Value
        {
            get
            {
                return ResourceManager.GetString("Value", resourceCulture);
            }
        }

        public static string ValueListDesc
        {
            get
            {
                return ResourceManager.GetString("ValueListDesc", resourceCulture);
            }
        }

        public static string ValueListImageHeightDesc
        {
            get
            {
                return ResourceManager.GetString("ValueListImageHeightDesc", resourceCulture);
            }
        }

        public static string ValueListImageHeightName
        {
            get
            {
                return ResourceManager.GetString("ValueListImageHeightName", resourceCulture);
            }
        }

        public static string ValueListName
        {
            get
            {
                return ResourceManager.GetString("ValueListName", resourceCulture);
            }
        }

        public static string ValueRule
        {
            get
            {
                return ResourceManager.GetString("ValueRule", resourceCulture);
            }
        }

        public static string Version
        {
            get
            {
                return ResourceManager.GetString("Version", resourceCulture);
            }
        }

        public static string VersionDesc
        {
            get
            {
                return ResourceManager.GetString("VersionDesc", resourceCulture);
            }
        }

        public static string VersionsDontMatch
        {
            get
            {
                return ResourceManager.GetString("VersionsDontMatch", resourceCulture);
            }
        }

        public static string ViewerFileDesc
        {
            get
            {
                return ResourceManager.GetString("ViewerFileDesc", resourceCulture);
            }
        }

        public static string ViewerFileName
        {
            get
            {
                return ResourceManager.GetString("ViewerFileName", resourceCulture);
            }
        }

        public static string Visible
        {
            get
            {
                return ResourceManager.GetString("Visible", resourceCulture);
            }
        }

        public static string VisibleDesc
        {
            get
            {
                return ResourceManager.GetString("VisibleDesc", resourceCulture);
            }
        }

        public static string VisibleName
        {
            get
            {
                return ResourceManager.GetString("VisibleName", resourceCulture);
            }
        }

        public static string WantToOverwrite
        {
            get
            {
                return ResourceManager.GetString("WantToOverwrite", resourceCulture);
            }
        }

        public static string WebConfigMustBeMadeWithSameELTALIAVersion
        {
            get
            {
                return ResourceManager.GetString("WebConfigMustBeMadeWithSameELTALIAVersion", resourceCulture);
            }
        }

        public static string WordAddInMessage
        {
            get
            {
                return ResourceManager.GetString("WordAddInMessage", resourceCulture);
            }
        }

        public static string WordDocument
        {
            get
            {
                return ResourceManager.GetString("WordDocument", resourceCulture);
            }
        }

        public static string WordQuoteBOM
        {
            get
            {
                return ResourceManager.GetString("WordQuoteBOM", resourceCulture);
            }
        }

        public static string WordQuoteCustomerAddress
        {
            get
            {
                return ResourceManager.GetString("WordQuoteCustomerAddress", resourceCulture);
            }
        }

        public static string WordQuoteCustomerCompanyName
        {
            get
            {
                return ResourceManager.GetString("WordQuoteCustomerCompanyName", resourceCulture);
            }
        }

        public static string WordQuoteCustomerContactName
        {
            get
            {
                return ResourceManager.GetString("WordQuoteCustomerContactName", resourceCulture);
            }
        }

        public static string WordQuoteCustomerEmail
        {
            get
            {
                return ResourceManager.GetString("WordQuoteCustomerEmail", resourceCulture);
            }
        }

        public static string WordQuoteCustomerPhone
        {
            get
            {
                return ResourceManager.GetString("WordQuoteCustomerPhone", resourceCulture);
            }
        }

        public static string WordQuoteDeliveryDate
        {
            get
            {
                return ResourceManager.GetString("WordQuoteDeliveryDate", resourceCulture);
            }
        }

        public static string WordQuoteDueDate
        {
            get
            {
                return ResourceManager.GetString("WordQuoteDueDate", resourceCulture);
            }
        }

        public static string WordQuoteExpirationDate
        {
            get
            {
                return ResourceManager.GetString("WordQuoteExpirationDate", resourceCulture);
            }
        }

        public static string WordQuoteJobNumber
        {
            get
            {
                return ResourceManager.GetString("WordQuoteJobNumber", resourceCulture);
            }
        }

        public static string WordQuoteLogo
        {
            get
            {
                return ResourceManager.GetString("WordQuoteLogo", resourceCulture);
            }
        }

        public static string WordQuotePaymentTerms
        {
            get
            {
                return ResourceManager.GetString("WordQuotePaymentTerms", resourceCulture);
            }
        }

        public static string WordQuoteProductImage
        {
            get
            {
                return ResourceManager.GetString("WordQuoteProductImage", resourceCulture);
            }
        }

        public static string WordQuoteShippingMethod
        {
            get
            {
                return ResourceManager.GetString("WordQuoteShippingMethod", resourceCulture);
            }
        }

        public static string WordQuoteShippingTerms
        {
            get
            {
                return ResourceManager.GetString("WordQuoteShippingTerms", resourceCulture);
            }
        }

        public static string WordQuoteYourAddress
        {
            get
            {
                return ResourceManager.GetString("WordQuoteYourAddress", resourceCulture);
            }
        }

        public static string WordQuoteYourCompanyName
        {
            get
            {
                return ResourceManager.GetString("WordQuoteYourCompanyName", resourceCulture);
            }
        }

        public static string WordQuoteYourCompanySlogan
        {
            get
            {
                return ResourceManager.GetString("WordQuoteYourCompanySlogan", resourceCulture);
            }
        }

        public static string WordQuoteYourContactName
        {
            get
            {
                return ResourceManager.GetString("WordQuoteYourContactName", resourceCulture);
            }
        }

        public static string WordQuoteYourEmail
        {
            get
            {
                return ResourceManager.GetString("WordQuoteYourEmail", resourceCulture);
            }
        }

        public static string WordQuoteYourPhone
        {
            get
            {
                return ResourceManager.GetString("WordQuoteYourPhone", resourceCulture);
            }
        }

        public static string WordResultsLog
        {
            get
            {
                return ResourceManager.GetString("WordResultsLog", resourceCulture);
            }
        }

        public static string WouldYouLikeToDelete
        {
            get
            {
                return ResourceManager.GetString("WouldYouLikeToDelete", resourceCulture);
            }
        }

        public static string WouldYouLikeToOverwrite
        {
            get
            {
                return ResourceManager.GetString("WouldYouLikeToOverwrite", resourceCulture);
            }
        }

        public static string WriteMyOwnSQLExpression
        {
            get
            {
                return ResourceManager.GetString("WriteMyOwnSQLExpression", resourceCulture);
            }
        }

        public static string Yes
        {
            get
            {
                return ResourceManager.GetString("Yes", resourceCulture);
            }
        }

        public static string ZeroLenScript
        {
            get
            {
                return ResourceManager.GetString("ZeroLenScript", resourceCulture);
            }
        }
    }
}
