Imports Engine
Imports CalsaNexInterfaces

Partial Public Class RotameterClass
    Inherits ConfiguratorProject

#Region " Constructors "

    ''' <summary>
    ''' Creates the page, then the groups, then each field and its control, since every constructor
    ''' takes its parent object. It next assigns names, captions, value lists, ranges and defaults, and
    ''' attaches the handlers only at the end, so none of them runs while the defaults are set.
    ''' </summary>
    Public Sub New(ByVal parentConfigurator As ConfiguratorProject, ByVal path As String, ByVal owningApp As FileExtensions.KBAppEnum, ByVal name As String)
        MyBase.New(parentConfigurator, path, owningApp, name)

        '================================================
        'BEGIN GENERATED CODE SECTION: Fields
        '================================================

        'Add pages
        xPageOptions = New ConfiguratorPage(Me, "xPageOptions")
        xPageOptionsControl = New XPage(xPageOptions)

        'Add groups
        InterfaceFields = New ConfiguratorGroup(xPageOptions, "InterfaceFields")

        'Add fields
        xFunctionality = New IntegerField(InterfaceFields, "xFunctionality")
        xFunctionalityControl = New XTextBox(xFunctionality)
        xAllowFunctionality = New BooleanField(InterfaceFields, "xAllowFunctionality")
        xActuator = New IntegerField(InterfaceFields, "xActuator")
        xActuatorControl = New XTextBox(xActuator)
        xMPCFlowDirection = New IntegerField(InterfaceFields, "xMPCFlowDirection")
        xMPCFlowDirectionControl = New XTextBox(xMPCFlowDirection)
        xNormallyOpen = New BooleanField(InterfaceFields, "xNormallyOpen")
        xNormallyOpenControl = New XCheckBox(xNormallyOpen)
        xCommonPort = New IntegerField(InterfaceFields, "xCommonPort")
        xCommonPortControl = New XTextBox(xCommonPort)
        xControlPort = New IntegerField(InterfaceFields, "xControlPort")
        xControlPortControl = New XTextBox(xControlPort)
        xTitle = New TextField(InterfaceFields, "xTitle")
        xTitleControl = New XTextBox(xTitle)
        xSymbolName = New TextField(InterfaceFields, "xSymbolName")
        xSymbolNameControl = New XTextBox(xSymbolName)
        xPositions = New IntegerField(InterfaceFields, "xPositions")
        xIsControlComponent = New BooleanField(InterfaceFields, "xIsControlComponent")
        xIOFitting = New IntegerField(InterfaceFields, "xIOFitting")
        xTopPort = New IntegerField(InterfaceFields, "xTopPort")
        xAdapterID = New TextField(InterfaceFields, "xAdapterID")
        xAdapterID2 = New TextField(InterfaceFields, "xAdapterID2")
        xAdapterID3 = New TextField(InterfaceFields, "xAdapterID3")
        xAdapterID4 = New TextField(InterfaceFields, "xAdapterID4")
        xSWName = New TextField(InterfaceFields, "xSWName")
        xACADName = New TextField(InterfaceFields, "xACADName")
        xPathName = New TextField(InterfaceFields, "xPathName")
        xWeight = New DoubleField(InterfaceFields, "xWeight")
        xVolume = New DoubleField(InterfaceFields, "xVolume")
        xCv = New DoubleField(InterfaceFields, "xCv")

        OptionsGroup = New ConfiguratorGroup(xPageOptions, "OptionsGroup")

        'Add fields
        FlowDirection = New TextField(OptionsGroup, "FlowDirection")
        FlowDirectionControl = New XCardBox(FlowDirection)
        Model = New TextField(OptionsGroup, "Model")
        ModelControl = New XComboBox(Model)
        FlowRangeUnits = New TextField(OptionsGroup, "FlowRangeUnits")
        FlowRangeUnitsControl = New XComboBox(FlowRangeUnits)
        FlowRangeG2AirFtH = New TextField(OptionsGroup, "FlowRangeG2AirFtH")
        FlowRangeG2AirFtHControl = New XComboBox(FlowRangeG2AirFtH)
        FlowRangeM1AirFtH = New TextField(OptionsGroup, "FlowRangeM1AirFtH")
        FlowRangeM1AirFtHControl = New XComboBox(FlowRangeM1AirFtH)
        FlowRangeG2AirLh = New TextField(OptionsGroup, "FlowRangeG2AirLh")
        FlowRangeG2AirLhControl = New XComboBox(FlowRangeG2AirLh)
        FlowRangeM1AirLh = New TextField(OptionsGroup, "FlowRangeM1AirLh")
        FlowRangeM1AirLhControl = New XComboBox(FlowRangeM1AirLh)
        FlowRangeG2WaterGalH = New TextField(OptionsGroup, "FlowRangeG2WaterGalH")
        FlowRangeG2WaterGalHControl = New XComboBox(FlowRangeG2WaterGalH)
        FlowRangeM1WaterGalH = New TextField(OptionsGroup, "FlowRangeM1WaterGalH")
        FlowRangeM1WaterGalHControl = New XComboBox(FlowRangeM1WaterGalH)
        FlowRangeG2WaterLH = New TextField(OptionsGroup, "FlowRangeG2WaterLH")
        FlowRangeG2WaterLHControl = New XComboBox(FlowRangeG2WaterLH)
        FlowRangeM1WaterLH = New TextField(OptionsGroup, "FlowRangeM1WaterLH")
        FlowRangeM1WaterLHControl = New XComboBox(FlowRangeM1WaterLH)
        ConnectionType = New TextField(OptionsGroup, "ConnectionType")
        ConnectionTypeControl = New XComboBox(ConnectionType)
        GasketMaterial = New TextField(OptionsGroup, "GasketMaterial")
        GasketMaterialControl = New XComboBox(GasketMaterial)
        LimitSwitchesG2 = New TextField(OptionsGroup, "LimitSwitchesG2")
        LimitSwitchesG2Control = New XComboBox(LimitSwitchesG2)
        LimitSwitchesM1 = New TextField(OptionsGroup, "LimitSwitchesM1")
        LimitSwitchesM1Control = New XComboBox(LimitSwitchesM1)
        LimitSwitchJunctionBoxG2 = New BooleanField(OptionsGroup, "LimitSwitchJunctionBoxG2")
        LimitSwitchJunctionBoxG2Control = New XCheckBox(LimitSwitchJunctionBoxG2)
        CertificateOfComplianceM1 = New BooleanField(OptionsGroup, "CertificateOfComplianceM1")
        CertificateOfComplianceM1Control = New XCheckBox(CertificateOfComplianceM1)
        FivePointCalibrationRecord = New BooleanField(OptionsGroup, "FivePointCalibrationRecord")
        FivePointCalibrationRecordControl = New XCheckBox(FivePointCalibrationRecord)
        PressureTestCertificate = New BooleanField(OptionsGroup, "PressureTestCertificate")
        PressureTestCertificateControl = New XCheckBox(PressureTestCertificate)
        MaterialCertification = New BooleanField(OptionsGroup, "MaterialCertification")
        MaterialCertificationControl = New XCheckBox(MaterialCertification)
        OilAndGreaseFreeCleaning = New BooleanField(OptionsGroup, "OilAndGreaseFreeCleaning")
        OilAndGreaseFreeCleaningControl = New XCheckBox(OilAndGreaseFreeCleaning)
        TopMountedMeteringValve = New BooleanField(OptionsGroup, "TopMountedMeteringValve")
        TopMountedMeteringValveControl = New XCheckBox(TopMountedMeteringValve)
        xPN = New TextField(OptionsGroup, "xPN")
        xPNControl = New XTextBox(xPN)
        xDescription = New TextField(OptionsGroup, "xDescription")
        xDescriptionControl = New XMultilineTextBox(xDescription)
        xSupplier = New TextField(OptionsGroup, "xSupplier")
        xSupplierControl = New XTextBox(xSupplier)
        IsCustom = New BooleanField(OptionsGroup, "IsCustom")
        IsCustomControl = New XCheckBox(IsCustom)
        '================================================
        'END GENERATED CODE SECTION: Fields
        '================================================
        'Set field properties
        Dim xItem As XComboBoxItem
        '================================================
        'BEGIN GENERATED CODE SECTION: FieldProperties
        '================================================
        Dim SystemItem1 As New StringClass("CalsaNexInterfaces")
        [Imports].Add(SystemItem1)

        Dim ReferencedAssembliesItem2 As New StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll")
        ReferencedAssemblyPaths.Add(ReferencedAssembliesItem2)

        PropertiesPage.NextPageName = "xPageOptions"
        PropertiesPage.IconFilename = "PROPERTY_32x32.png"

        ConfigurationCode.Value = ""
        Author.Value = ""
        Description.Value = ""
        CustomerSelection.Value = "Custom..."
        Customer.Value = ""
        CustomerID.Value = ""
        CustomerAddress.Value = ""
        CustomerPhoneNumber.Value = ""
        Note.Value = ""

        FinishPage.IconFilename = "GREEN_CHECK_32.png"

        PathToResults.Value = ""
        CreateConfigurationFolder.Value = True

        Dim xLocalizedCaption_xPageOptions_0 As New LanguageTag("Rotameter Options", "eng")
        xPageOptions.LocalizedCaptions.Add(xLocalizedCaption_xPageOptions_0)
        Dim xLocalizedDescription_xPageOptions_0 As New LanguageTag("A rotameter measures the flow rate of a gas or liquid by the height of a float in a tapered tube", "eng")
        xPageOptions.LocalizedDescriptions.Add(xLocalizedDescription_xPageOptions_0)

        xPageOptions.UseCustomCaption = True
        xPageOptions.Name = "xPageOptions"
        xPageOptions.NextPageName = "FinishPage"
        xPageOptions.Index = 2

        ' Hides the whole interface group; only code changes these values.
        InterfaceFields.Visible = False

        xFunctionality.Name = "xFunctionality"
        xFunctionality.Max = 100
        xFunctionality.Min = 0
        xFunctionality.Value = 0
        xAllowFunctionality.Name = "xAllowFunctionality"
        xAllowFunctionality.Value = False
        xActuator.Name = "xActuator"
        xActuator.Max = 4
        xActuator.Min = 0
        xActuator.Value = 0
        xMPCFlowDirection.Name = "xMPCFlowDirection"
        xMPCFlowDirection.Max = 2
        xMPCFlowDirection.Min = 0
        xMPCFlowDirection.Value = 0
        xNormallyOpen.Name = "xNormallyOpen"
        xNormallyOpen.Value = False
        xCommonPort.Name = "xCommonPort"
        xCommonPort.Max = 2
        xCommonPort.Min = 0
        xCommonPort.Value = 0
        xControlPort.Name = "xControlPort"
        xControlPort.Max = 2
        xControlPort.Min = 0
        xControlPort.Value = 0
        xTitle.Name = "xTitle"
        xTitle.Value = "Rotameter"
        xSymbolName.Name = "xSymbolName"
        xSymbolName.Value = "Rotameter"
        ' Four positions keep the custom choice open; xPositions_ValueChanged forces a custom part for
        ' any other count.
        xPositions.Name = "xPositions"
        xPositions.Value = 4
        xIsControlComponent.Name = "xIsControlComponent"
        xIsControlComponent.Value = False
        xIOFitting.Name = "xIOFitting"
        xIOFitting.Max = 4
        xIOFitting.Min = 0
        xIOFitting.Value = 0
        xTopPort.Name = "xTopPort"
        xTopPort.Max = 2
        xTopPort.Min = 0
        xTopPort.Value = 0
        xAdapterID.Name = "xAdapterID"
        xAdapterID.Value = ""
        xAdapterID2.Name = "xAdapterID2"
        xAdapterID2.Value = ""
        xAdapterID3.Name = "xAdapterID3"
        xAdapterID3.Value = ""
        xAdapterID4.Name = "xAdapterID4"
        xAdapterID4.Value = ""
        ' The drawing names start as Me_OnChildValueChanged writes them for the default G2 model
        ' without a top-mounted valve.
        xSWName.Name = "xSWName"
        xSWName.Value = "RotameterG2.sldasm"
        xACADName.Name = "xACADName"
        xACADName.Value = "RotoG2OutletValve"
        xPathName.Name = "xPathName"
        xPathName.Value = "RotoG2"
        xWeight.Name = "xWeight"
        xWeight.Value = 0
        xVolume.Name = "xVolume"
        xVolume.Value = 0
        xCv.Name = "xCv"
        xCv.Value = 0
        InterfaceFields.Name = "InterfaceFields"

        Dim xLocalizedCaption_OptionsGroup_0 As New LanguageTag("Options", "eng")
        OptionsGroup.LocalizedCaptions.Add(xLocalizedCaption_OptionsGroup_0)
        xItem = New XComboBoxItem(FlowDirection, "Upstream", "arrow_up_blue.png")
        xItem = New XComboBoxItem(FlowDirection, "Downstream", "arrow_down_blue.png")
        FlowDirection.Name = "FlowDirection"
        Dim xLocalizedCaption_FlowDirection_0 As New LanguageTag("Flow Direction", "eng")
        FlowDirection.LocalizedCaptions.Add(xLocalizedCaption_FlowDirection_0)
        FlowDirection.LimitToList = True
        FlowDirection.ValueListImageHeight = 24
        FlowDirection.UseCustomCaption = True
        FlowDirection.Value = "Downstream"
        ' Me_OnChildValueChanged disables the M1 entry on every change, so it stays in the list but
        ' cannot be picked.
        xItem = New XComboBoxItem(Model, "G2 Model", "")
        xItem = New XComboBoxItem(Model, "M1 Model", "")
        Model.Name = "Model"
        Dim xLocalizedCaption_Model_0 As New LanguageTag("Model Type", "eng")
        Model.LocalizedCaptions.Add(xLocalizedCaption_Model_0)
        Model.LimitToList = True
        Model.ValueListImageHeight = 0
        Model.UseCustomCaption = True
        Model.Value = "G2 Model"
        xItem = New XComboBoxItem(FlowRangeUnits, "Air, std ft^3/h", "")
        xItem = New XComboBoxItem(FlowRangeUnits, "Air, std L/h", "")
        xItem = New XComboBoxItem(FlowRangeUnits, "Water, U.S. gal/h", "")
        xItem = New XComboBoxItem(FlowRangeUnits, "Water, L/h", "")
        FlowRangeUnits.Name = "FlowRangeUnits"
        Dim xLocalizedDescription_FlowRangeUnits_0 As New LanguageTag("Select the fluid and the units of the flow range", "eng")
        FlowRangeUnits.LocalizedDescriptions.Add(xLocalizedDescription_FlowRangeUnits_0)
        Dim xLocalizedCaption_FlowRangeUnits_0 As New LanguageTag("Flow Range Units", "eng")
        FlowRangeUnits.LocalizedCaptions.Add(xLocalizedCaption_FlowRangeUnits_0)
        FlowRangeUnits.LimitToList = True
        FlowRangeUnits.ValueListImageHeight = 0
        FlowRangeUnits.UseCustomCaption = True
        FlowRangeUnits.Value = "Air, std ft^3/h"
        ' One range list for each model, fluid and units; Me_OnChildValueChanged shows only the one that
        ' matches the chosen model and units.
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "0.018 to 0.18", "")
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "0.03 to 0.3", "")
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "0.06 to 0.6", "")
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "0.15 to 1.5", "")
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "0.22 to 2.2", "")
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "0.38 to 3.8", "")
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "0.95 to 9.5", "")
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "1.9 to 19", "")
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "3.0 to 30", "")
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "4.5 to 45", "")
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "6.5 to 65", "")
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "9.0 to 90", "")
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "11 to 110", "")
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "14 to 140", "")
        xItem = New XComboBoxItem(FlowRangeG2AirFtH, "18 to 180", "")
        FlowRangeG2AirFtH.Name = "FlowRangeG2AirFtH"
        Dim xLocalizedCaption_FlowRangeG2AirFtH_0 As New LanguageTag("Flow Range", "eng")
        FlowRangeG2AirFtH.LocalizedCaptions.Add(xLocalizedCaption_FlowRangeG2AirFtH_0)
        FlowRangeG2AirFtH.LimitToList = True
        FlowRangeG2AirFtH.ValueListImageHeight = 0
        FlowRangeG2AirFtH.UseCustomCaption = True
        FlowRangeG2AirFtH.Value = "0.018 to 0.18"
        xItem = New XComboBoxItem(FlowRangeM1AirFtH, "0.18 to 1.8", "")
        xItem = New XComboBoxItem(FlowRangeM1AirFtH, "0.37 to 3.7", "")
        xItem = New XComboBoxItem(FlowRangeM1AirFtH, "0.55 to 5.5", "")
        xItem = New XComboBoxItem(FlowRangeM1AirFtH, "1.5 to 15", "")
        xItem = New XComboBoxItem(FlowRangeM1AirFtH, "3.0 to 30", "")
        xItem = New XComboBoxItem(FlowRangeM1AirFtH, "4.5 to 45", "")
        xItem = New XComboBoxItem(FlowRangeM1AirFtH, "7.5 to 75", "")
        xItem = New XComboBoxItem(FlowRangeM1AirFtH, "9.5 to 95", "")
        xItem = New XComboBoxItem(FlowRangeM1AirFtH, "13 to 130", "")
        FlowRangeM1AirFtH.Name = "FlowRangeM1AirFtH"
        Dim xLocalizedCaption_FlowRangeM1AirFtH_0 As New LanguageTag("Flow Range", "eng")
        FlowRangeM1AirFtH.LocalizedCaptions.Add(xLocalizedCaption_FlowRangeM1AirFtH_0)
        FlowRangeM1AirFtH.LimitToList = True
        FlowRangeM1AirFtH.ValueListImageHeight = 0
        FlowRangeM1AirFtH.UseCustomCaption = True
        FlowRangeM1AirFtH.Value = "0.18 to 1.8"
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "0.5 to 5.0", "")
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "0.8 to 8.0", "")
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "1.6 to 16", "")
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "4.0 to 40", "")
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "6.0 to 60", "")
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "10.0 to 100", "")
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "25 to 250", "")
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "50 to 500", "")
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "80 to 800", "")
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "100 to 1000", "")
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "180 to 1800", "")
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "240 to 2400", "")
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "300 to 3000", "")
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "400 to 4000", "")
        xItem = New XComboBoxItem(FlowRangeG2AirLh, "500 to 5000", "")
        FlowRangeG2AirLh.Name = "FlowRangeG2AirLh"
        Dim xLocalizedCaption_FlowRangeG2AirLh_0 As New LanguageTag("Flow Range", "eng")
        FlowRangeG2AirLh.LocalizedCaptions.Add(xLocalizedCaption_FlowRangeG2AirLh_0)
        FlowRangeG2AirLh.LimitToList = True
        FlowRangeG2AirLh.ValueListImageHeight = 0
        FlowRangeG2AirLh.UseCustomCaption = True
        FlowRangeG2AirLh.Value = "0.5 to 5.0"
        xItem = New XComboBoxItem(FlowRangeM1AirLh, "5.0 to 50", "")
        xItem = New XComboBoxItem(FlowRangeM1AirLh, "10 to 100", "")
        xItem = New XComboBoxItem(FlowRangeM1AirLh, "15 to 150", "")
        xItem = New XComboBoxItem(FlowRangeM1AirLh, "40 to 400", "")
        xItem = New XComboBoxItem(FlowRangeM1AirLh, "80 to 800", "")
        xItem = New XComboBoxItem(FlowRangeM1AirLh, "125 to 1250", "")
        xItem = New XComboBoxItem(FlowRangeM1AirLh, "200 to 2000", "")
        xItem = New XComboBoxItem(FlowRangeM1AirLh, "250 to 2500", "")
        xItem = New XComboBoxItem(FlowRangeM1AirLh, "340 to 3400", "")
        FlowRangeM1AirLh.Name = "FlowRangeM1AirLh"
        Dim xLocalizedCaption_FlowRangeM1AirLh_0 As New LanguageTag("Flow Range", "eng")
        FlowRangeM1AirLh.LocalizedCaptions.Add(xLocalizedCaption_FlowRangeM1AirLh_0)
        FlowRangeM1AirLh.LimitToList = True
        FlowRangeM1AirLh.ValueListImageHeight = 0
        FlowRangeM1AirLh.UseCustomCaption = True
        FlowRangeM1AirLh.Value = "5.0 to 50"
        xItem = New XComboBoxItem(FlowRangeG2WaterGalH, "0.065 to 0.65", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterGalH, "0.13 to 1.3", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterGalH, "0.30 to 3.0", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterGalH, "0.65 to 6.5", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterGalH, "1.1 to 11", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterGalH, "1.6 to 16", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterGalH, "2.5 to 25", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterGalH, "3.0 to 30", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterGalH, "4.2 to 42", "")
        FlowRangeG2WaterGalH.Name = "FlowRangeG2WaterGalH"
        Dim xLocalizedCaption_FlowRangeG2WaterGalH_0 As New LanguageTag("Flow Range", "eng")
        FlowRangeG2WaterGalH.LocalizedCaptions.Add(xLocalizedCaption_FlowRangeG2WaterGalH_0)
        FlowRangeG2WaterGalH.LimitToList = True
        FlowRangeG2WaterGalH.ValueListImageHeight = 0
        FlowRangeG2WaterGalH.UseCustomCaption = True
        FlowRangeG2WaterGalH.Value = "0.065 to 0.65"
        xItem = New XComboBoxItem(FlowRangeM1WaterGalH, "0.08 to 0.8", "")
        xItem = New XComboBoxItem(FlowRangeM1WaterGalH, "0.13 to 1.3", "")
        xItem = New XComboBoxItem(FlowRangeM1WaterGalH, "0.25 to 2.5", "")
        xItem = New XComboBoxItem(FlowRangeM1WaterGalH, "0.65 to 6.5", "")
        xItem = New XComboBoxItem(FlowRangeM1WaterGalH, "1.1 to 11", "")
        xItem = New XComboBoxItem(FlowRangeM1WaterGalH, "1.6 to 16", "")
        xItem = New XComboBoxItem(FlowRangeM1WaterGalH, "2.0 to 20", "")
        xItem = New XComboBoxItem(FlowRangeM1WaterGalH, "2.5 to 25", "")
        FlowRangeM1WaterGalH.Name = "FlowRangeM1WaterGalH"
        Dim xLocalizedCaption_FlowRangeM1WaterGalH_0 As New LanguageTag("Flow Range", "eng")
        FlowRangeM1WaterGalH.LocalizedCaptions.Add(xLocalizedCaption_FlowRangeM1WaterGalH_0)
        FlowRangeM1WaterGalH.LimitToList = True
        FlowRangeM1WaterGalH.ValueListImageHeight = 0
        FlowRangeM1WaterGalH.UseCustomCaption = True
        FlowRangeM1WaterGalH.Value = "0.08 to 0.8"
        xItem = New XComboBoxItem(FlowRangeG2WaterLH, "0.25 to 2.5", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterLH, "0.50 to 5.0", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterLH, "1.2 to 12", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterLH, "2.5 to 25", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterLH, "4.0 to 40", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterLH, "6.0 to 60", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterLH, "10 to 100", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterLH, "12 to 120", "")
        xItem = New XComboBoxItem(FlowRangeG2WaterLH, "16 to 160", "")
        FlowRangeG2WaterLH.Name = "FlowRangeG2WaterLH"
        Dim xLocalizedCaption_FlowRangeG2WaterLH_0 As New LanguageTag("Flow Range", "eng")
        FlowRangeG2WaterLH.LocalizedCaptions.Add(xLocalizedCaption_FlowRangeG2WaterLH_0)
        FlowRangeG2WaterLH.LimitToList = True
        FlowRangeG2WaterLH.ValueListImageHeight = 0
        FlowRangeG2WaterLH.UseCustomCaption = True
        FlowRangeG2WaterLH.Value = "0.25 to 2.5"
        xItem = New XComboBoxItem(FlowRangeM1WaterLH, "0.3 to 3.0", "")
        xItem = New XComboBoxItem(FlowRangeM1WaterLH, "0.5 to 5.0", "")
        xItem = New XComboBoxItem(FlowRangeM1WaterLH, "1.0 to 10", "")
        xItem = New XComboBoxItem(FlowRangeM1WaterLH, "2.5 to 25", "")
        xItem = New XComboBoxItem(FlowRangeM1WaterLH, "4.0 to 40", "")
        xItem = New XComboBoxItem(FlowRangeM1WaterLH, "6.0 to 60", "")
        xItem = New XComboBoxItem(FlowRangeM1WaterLH, "8.0 to 80", "")
        xItem = New XComboBoxItem(FlowRangeM1WaterLH, "10 to 100", "")
        FlowRangeM1WaterLH.Name = "FlowRangeM1WaterLH"
        Dim xLocalizedCaption_FlowRangeM1WaterLH_0 As New LanguageTag("Flow Range", "eng")
        FlowRangeM1WaterLH.LocalizedCaptions.Add(xLocalizedCaption_FlowRangeM1WaterLH_0)
        FlowRangeM1WaterLH.LimitToList = True
        FlowRangeM1WaterLH.ValueListImageHeight = 0
        FlowRangeM1WaterLH.UseCustomCaption = True
        FlowRangeM1WaterLH.Value = "0.3 to 3.0"
        xItem = New XComboBoxItem(ConnectionType, "1/4 in.", "")
        xItem = New XComboBoxItem(ConnectionType, "6 mm", "")
        ConnectionType.Name = "ConnectionType"
        Dim xLocalizedCaption_ConnectionType_0 As New LanguageTag("End Connection", "eng")
        ConnectionType.LocalizedCaptions.Add(xLocalizedCaption_ConnectionType_0)
        ConnectionType.LimitToList = True
        ConnectionType.ValueListImageHeight = 0
        ConnectionType.UseCustomCaption = True
        ConnectionType.Value = "1/4 in."
        xItem = New XComboBoxItem(GasketMaterial, "FKM", "")
        xItem = New XComboBoxItem(GasketMaterial, "FFKM", "")
        GasketMaterial.Name = "GasketMaterial"
        Dim xLocalizedCaption_GasketMaterial_0 As New LanguageTag("Gasket Material", "eng")
        GasketMaterial.LocalizedCaptions.Add(xLocalizedCaption_GasketMaterial_0)
        GasketMaterial.LimitToList = True
        GasketMaterial.ValueListImageHeight = 0
        GasketMaterial.UseCustomCaption = True
        GasketMaterial.Value = "FKM"
        xItem = New XComboBoxItem(LimitSwitchesG2, "None", "")
        xItem = New XComboBoxItem(LimitSwitchesG2, "One switch", "")
        xItem = New XComboBoxItem(LimitSwitchesG2, "Two switches", "")
        xItem = New XComboBoxItem(LimitSwitchesG2, "One switch and a one-channel isolated switch amplifier with relay output, 115 V (ac)", "")
        xItem = New XComboBoxItem(LimitSwitchesG2, "Two switches and a two-channel isolated switch amplifier with relay output, 115 V (ac)", "")
        xItem = New XComboBoxItem(LimitSwitchesG2, "One switch and a one-channel isolated switch amplifier with relay output, 230 V (ac)", "")
        xItem = New XComboBoxItem(LimitSwitchesG2, "Two switches and a two-channel isolated switch amplifier with relay output, 230 V (ac)", "")
        LimitSwitchesG2.Name = "LimitSwitchesG2"
        Dim xLocalizedCaption_LimitSwitchesG2_0 As New LanguageTag("Limit Switches", "eng")
        LimitSwitchesG2.LocalizedCaptions.Add(xLocalizedCaption_LimitSwitchesG2_0)
        LimitSwitchesG2.LimitToList = True
        LimitSwitchesG2.ValueListImageHeight = 0
        LimitSwitchesG2.UseCustomCaption = True
        LimitSwitchesG2.Value = "None"
        xItem = New XComboBoxItem(LimitSwitchesM1, "None", "")
        xItem = New XComboBoxItem(LimitSwitchesM1, "Minimum switch", "")
        xItem = New XComboBoxItem(LimitSwitchesM1, "Maximum switch", "")
        xItem = New XComboBoxItem(LimitSwitchesM1, "Minimum and maximum switch", "")
        xItem = New XComboBoxItem(LimitSwitchesM1, "Minimum switch and a one-channel isolated switch amplifier with relay output, 115 V (ac)", "")
        xItem = New XComboBoxItem(LimitSwitchesM1, "Maximum switch and a one-channel isolated switch amplifier with relay output, 115 V (ac)", "")
        xItem = New XComboBoxItem(LimitSwitchesM1, "Minimum and maximum switch and a two-channel isolated switch amplifier with relay output, 115 V (ac)", "")
        xItem = New XComboBoxItem(LimitSwitchesM1, "minimum switch and a one-channel isolated switch amplifier with relay output, 230 V (ac)", "")
        xItem = New XComboBoxItem(LimitSwitchesM1, "Maximum switch and a one-channel isolated switch amplifier with relay output, 230 V (ac)", "")
        xItem = New XComboBoxItem(LimitSwitchesM1, "Minimum and maximum switch and a two-channel isolated switch amplifier with relay output, 230 V (ac)", "")
        LimitSwitchesM1.Name = "LimitSwitchesM1"
        Dim xLocalizedCaption_LimitSwitchesM1_0 As New LanguageTag("Limit Switches", "eng")
        LimitSwitchesM1.LocalizedCaptions.Add(xLocalizedCaption_LimitSwitchesM1_0)
        LimitSwitchesM1.LimitToList = True
        LimitSwitchesM1.ValueListImageHeight = 0
        LimitSwitchesM1.UseCustomCaption = True
        LimitSwitchesM1.Value = "None"
        LimitSwitchJunctionBoxG2.Name = "LimitSwitchJunctionBoxG2"
        Dim xLocalizedCaption_LimitSwitchJunctionBoxG2_0 As New LanguageTag("Limit Switch Junction Box", "eng")
        LimitSwitchJunctionBoxG2.LocalizedCaptions.Add(xLocalizedCaption_LimitSwitchJunctionBoxG2_0)
        LimitSwitchJunctionBoxG2.UseCustomCaption = True
        LimitSwitchJunctionBoxG2.Value = False
        CertificateOfComplianceM1.Name = "CertificateOfComplianceM1"
        Dim xLocalizedCaption_CertificateOfComplianceM1_0 As New LanguageTag("Certificate of Compliance", "eng")
        CertificateOfComplianceM1.LocalizedCaptions.Add(xLocalizedCaption_CertificateOfComplianceM1_0)
        CertificateOfComplianceM1.UseCustomCaption = True
        CertificateOfComplianceM1.Value = False
        FivePointCalibrationRecord.Name = "FivePointCalibrationRecord"
        Dim xLocalizedCaption_FivePointCalibrationRecord_0 As New LanguageTag("5-Point Calibration Record", "eng")
        FivePointCalibrationRecord.LocalizedCaptions.Add(xLocalizedCaption_FivePointCalibrationRecord_0)
        FivePointCalibrationRecord.UseCustomCaption = True
        FivePointCalibrationRecord.Value = False
        PressureTestCertificate.Name = "PressureTestCertificate"
        Dim xLocalizedCaption_PressureTestCertificate_0 As New LanguageTag("Pressure Test Certificate", "eng")
        PressureTestCertificate.LocalizedCaptions.Add(xLocalizedCaption_PressureTestCertificate_0)
        PressureTestCertificate.UseCustomCaption = True
        PressureTestCertificate.Value = False
        MaterialCertification.Name = "MaterialCertification"
        Dim xLocalizedCaption_MaterialCertification_0 As New LanguageTag("Material Certification", "eng")
        MaterialCertification.LocalizedCaptions.Add(xLocalizedCaption_MaterialCertification_0)
        MaterialCertification.UseCustomCaption = True
        MaterialCertification.Value = False
        OilAndGreaseFreeCleaning.Name = "OilAndGreaseFreeCleaning"
        Dim xLocalizedCaption_OilAndGreaseFreeCleaning_0 As New LanguageTag("Oil and Grease Free Cleaning", "eng")
        OilAndGreaseFreeCleaning.LocalizedCaptions.Add(xLocalizedCaption_OilAndGreaseFreeCleaning_0)
        OilAndGreaseFreeCleaning.UseCustomCaption = True
        OilAndGreaseFreeCleaning.Value = False
        TopMountedMeteringValve.Name = "TopMountedMeteringValve"
        Dim xLocalizedCaption_TopMountedMeteringValve_0 As New LanguageTag("Top Mounted Metering Valve", "eng")
        TopMountedMeteringValve.LocalizedCaptions.Add(xLocalizedCaption_TopMountedMeteringValve_0)
        TopMountedMeteringValve.UseCustomCaption = True
        TopMountedMeteringValve.Value = False
        ' Disabled to match IsCustom's default of False; Me_OnChildValueChanged re-derives Enabled from
        ' IsCustom on every change.
        xPN.Enabled = False
        xPN.Name = "xPN"
        Dim xLocalizedCaption_xPN_0 As New LanguageTag("PN", "eng")
        xPN.LocalizedCaptions.Add(xLocalizedCaption_xPN_0)
        xPN.UseCustomCaption = True
        xPN.Value = ""
        xDescription.Enabled = False
        xDescription.Name = "xDescription"
        Dim xLocalizedCaption_xDescription_0 As New LanguageTag("Description", "eng")
        xDescription.LocalizedCaptions.Add(xLocalizedCaption_xDescription_0)
        xDescription.UseCustomCaption = True
        xDescription.Value = ""
        xSupplier.Enabled = False
        xSupplier.Name = "xSupplier"
        Dim xLocalizedDescription_xSupplier_0 As New LanguageTag("The supplier of the component", "eng")
        xSupplier.LocalizedDescriptions.Add(xLocalizedDescription_xSupplier_0)
        Dim xLocalizedCaption_xSupplier_0 As New LanguageTag("Supplier", "eng")
        xSupplier.LocalizedCaptions.Add(xLocalizedCaption_xSupplier_0)
        xSupplier.UseCustomCaption = True
        xSupplier.Value = "SWAGELOK"

        IsCustom.Name = "IsCustom"
        Dim xLocalizedDescription_IsCustom_0 As New LanguageTag("Select to enter a custom 3rd party Rotameter", "eng")
        IsCustom.LocalizedDescriptions.Add(xLocalizedDescription_IsCustom_0)
        Dim xLocalizedCaption_IsCustom_0 As New LanguageTag("Custom", "eng")
        IsCustom.LocalizedCaptions.Add(xLocalizedCaption_IsCustom_0)
        IsCustom.UseCustomCaption = True
        IsCustom.Value = False
        OptionsGroup.UseCustomCaption = True
        OptionsGroup.Name = "OptionsGroup"

        '================================================
        'END GENERATED CODE SECTION: FieldProperties
        '================================================
        ' Handlers are attached only after every default has been assigned above; OnUpdateSQLs is bound
        ' by the Handles clause on Me_UpdateReferencedFields.
        AddHandler xPositions.ValueChanged, AddressOf xPositions_ValueChanged
        AddHandler IsCustom.ValueChanged, AddressOf IsCustom_ValueChanged
        AddHandler xPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
        AddHandler Me.OnCodify, AddressOf Me_OnCodify
        AddHandler Me.OnChildValueChanged, AddressOf Me_OnChildValueChanged
        ' Cleared as the last step, after every field, property and handler is in place.
        Initializing = False
    End Sub


#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Recomputes the whole configuration from the current values of this project's fields each
    ''' time a child field changes. The sender, changed field and old and new values are never read,
    ''' so the result depends only on the present field state, not on which field changed or in what
    ''' order. It sets the functionality flag first, then visibility and editability. For standard
    ''' items it then builds the symbol, part number, description, supplier and drawing names. The
    ''' flow-direction step at the end runs in every case.
    ''' </summary>
    Public Sub Me_OnChildValueChanged(ByVal sender As ConfiguratorProject, ByVal changedField As Engine.IGenericField, ByVal oldValue As Object, ByVal newValue As Object)


        'activeaza butoanele radio si check-boxurile pentru selectia optiunii prin care constructorul simbolui.
        Select Case Me.xFunctionality.ValueAsType

            ' Maps the functionality code to the xAllowFunctionality flag. Every listed code and
            ' the Case Else fallback write False, so the flag is True only when the code equals
            ' MPCFunctionality.Rotameter.
            Case MPCFunctionality.FlowSwitch

                Me.xAllowFunctionality.Value = False


            Case MPCFunctionality.FlowSwitchAdjustable

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowSwitchLM

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowSwitchLMAdjustable

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowSwitchLMpneumatic

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowSwitchLMelectric

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowSwitchLMfailsafeClosed

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowSwitchLMnonfailsafeClosed

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowSwitchLMfailsafeOpened

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowSwitchLMnonfailsafeOpened

                Me.xAllowFunctionality.Value = False

            ' Unknown is treated like any other non-rotameter code: the flag is cleared rather
            ' than left at its previous value.
            Case MPCFunctionality.Unknown

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowGauge

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowGaugeTransmitter

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowGaugeTransmitterV2

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.SafetyFlowSwitch

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.SafetyFlowSwitchAdjustable

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.SafetyFlowSwitchLM

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.SafetyFlowSwitchLMAdjustable

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.SafetyFlowSwitchLMpneumatic

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.SafetyFlowSwitchLMelectric

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowTransmitter

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowTransmitterV2

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowTransmitterPressure

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowPressureTransmitter

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowGaugeT

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.FlowGaugeR

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.DPFlowGaugeT

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.SafetyFlowSwitchLMfailsafeClosed

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.SafetyFlowSwitchLMnonfailsafeClosed

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.SafetyFlowSwitchLMfailsafeOpened

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.SafetyFlowSwitchLMnonfailsafeOpened

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.TemperatureTransmitter

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.TemperatureGauge

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.TemperatureSwitch

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.PressureTransmitter

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.TemperaturePressureTransmitter

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.PressureGauge

                Me.xAllowFunctionality.Value = False

            Case MPCFunctionality.PressureSwitch

                Me.xAllowFunctionality.Value = False

            ' The one branch that sets the flag. For example, a functionality of Rotameter gives
            ' True, while FlowGauge or MeteringValve gives False.
            Case MPCFunctionality.Rotameter

                Me.xAllowFunctionality.Value = True

            Case MPCFunctionality.MeteringValve

                Me.xAllowFunctionality.Value = False

            ' Any code not named in the cases above also clears the flag, so the flag is never
            ' left True from an earlier call.
            Case Else

                Me.xAllowFunctionality.Value = False

        End Select


        ' The "M1 Model" entry of the model list is disabled on every call, whatever the custom
        ' flag says, so it cannot be picked from the list. The M1 branch further down still runs
        ' if the field already holds that text.
        Model.GetValueListItem("M1 Model").IsEnabled = False
        ' Each standard option field is shown only when IsCustom is False, so in custom mode all
        ' of them are hidden. For standard items several of these fields are narrowed again inside
        ' the block below, so this line sets only the first, coarse rule.
        Model.Visible = Not Me.IsCustom.Value
        Me.FlowRangeUnits.Visible = Not Me.IsCustom.Value

        ' These G2 range fields get a provisional visibility here. The standard-item block below
        ' overwrites it and leaves at most one of them visible.
        Me.FlowRangeG2AirFtH.Visible = Not Me.IsCustom.Value
        Me.FlowRangeG2AirLh.Visible = Not Me.IsCustom.Value

        Me.FlowRangeG2WaterGalH.Visible = Not Me.IsCustom.Value
        Me.FlowRangeG2WaterLH.Visible = Not Me.IsCustom.Value

        ' Gasket material keeps this visibility for both models. The G2 limit-switch list next to
        ' it is narrowed later to the G2 model only.
        Me.GasketMaterial.Visible = Not Me.IsCustom.Value
        Me.LimitSwitchesG2.Visible = Not Me.IsCustom.Value

        Me.LimitSwitchJunctionBoxG2.Visible = Not Me.IsCustom.Value
        ' The calibration, pressure-test, material-certification, cleaning and metering-valve
        ' options are not changed again below. In standard mode they therefore stay visible for
        ' both models.
        Me.FivePointCalibrationRecord.Visible = Not Me.IsCustom.Value
        Me.PressureTestCertificate.Visible = Not Me.IsCustom.Value
        Me.MaterialCertification.Visible = Not Me.IsCustom.Value
        Me.OilAndGreaseFreeCleaning.Visible = Not Me.IsCustom.Value
        Me.TopMountedMeteringValve.Visible = Not Me.IsCustom.Value

        ' Same provisional rule for the M1 range fields. The standard-item block reduces them to
        ' the single field that matches both the units and the model.
        Me.FlowRangeM1AirFtH.Visible = Not Me.IsCustom.Value
        Me.FlowRangeM1AirLh.Visible = Not Me.IsCustom.Value

        Me.FlowRangeM1WaterGalH.Visible = Not Me.IsCustom.Value
        Me.FlowRangeM1WaterLH.Visible = Not Me.IsCustom.Value

        Me.LimitSwitchesM1.Visible = Not Me.IsCustom.Value
        Me.CertificateOfComplianceM1.Visible = Not Me.IsCustom.Value

        ' Part number, description and supplier are editable only in custom mode. For standard
        ' items they are read-only because the block below overwrites them on every call.
        Me.xPN.Enabled = Me.IsCustom.Value
        Me.xDescription.Enabled = Me.IsCustom.Value
        Me.xSupplier.Enabled = Me.IsCustom.Value
        'constructorul simbolului
        '------------------------------------------------------------------------	

        Me.xSymbolName.Value = "Rotameter"

        ' All derived values are built only for standard items. In custom mode the user's part
        ' number, description and supplier are left as typed, the adapter and drawing-name fields
        ' are not written, and the symbol name stays at the plain base set just above.
        If Me.IsCustom.Value = False Then
            ' A G2 range field is visible only when both the units text and the model text match
            ' exactly. Example: units "Water, L/h" with "G2 Model" shows only FlowRangeG2WaterLH.
            ' With a units text outside the four listed ones, no G2 range field is shown.
            Me.FlowRangeG2AirFtH.Visible = Me.FlowRangeUnits.Value = "Air, std ft^3/h" And Me.Model.Value = "G2 Model"
            Me.FlowRangeG2AirLh.Visible = Me.FlowRangeUnits.Value = "Air, std L/h" And Me.Model.Value = "G2 Model"

            Me.FlowRangeG2WaterGalH.Visible = Me.FlowRangeUnits.Value = "Water, U.S. gal/h" And Me.Model.Value = "G2 Model"
            Me.FlowRangeG2WaterLH.Visible = Me.FlowRangeUnits.Value = "Water, L/h" And Me.Model.Value = "G2 Model"

            ' The G2 limit-switch list and junction-box option are shown only for the G2 model.
            ' They are hidden whenever the model is M1 or any other text.
            Me.LimitSwitchesG2.Visible = Me.Model.Value = "G2 Model"
            Me.LimitSwitchJunctionBoxG2.Visible = Me.Model.Value = "G2 Model"

            ' Mirror of the G2 rules for the M1 model. Because each family also checks the model
            ' text, at most one of the eight range fields is visible at a time.
            Me.FlowRangeM1AirFtH.Visible = Me.FlowRangeUnits.Value = "Air, std ft^3/h" And Me.Model.Value = "M1 Model"
            Me.FlowRangeM1AirLh.Visible = Me.FlowRangeUnits.Value = "Air, std L/h" And Me.Model.Value = "M1 Model"

            Me.FlowRangeM1WaterGalH.Visible = Me.FlowRangeUnits.Value = "Water, U.S. gal/h" And Me.Model.Value = "M1 Model"
            Me.FlowRangeM1WaterLH.Visible = Me.FlowRangeUnits.Value = "Water, L/h" And Me.Model.Value = "M1 Model"

            ' The M1 limit-switch list and the M1 certificate of compliance appear only for the M1
            ' model.
            Me.LimitSwitchesM1.Visible = Me.Model.Value = "M1 Model"
            Me.CertificateOfComplianceM1.Visible = Me.Model.Value = "M1 Model"

            ' Only the texts "G2 Model" and "M1 Model" produce a part number. For any other model
            ' text, the part number, description, supplier and drawing names are not rewritten,
            ' and the symbol name stays at the base value set above.
            If Me.Model.Value = "G2 Model" Then
                'adaptoarele
                Select Case Me.ConnectionType.ValueAsText
                    ' The connection size fills all four adapter fields: the first two get one
                    ' identifier and the last two another. A connection text outside these two
                    ' cases leaves all four fields as they were. Only the G2 branch writes these
                    ' fields; the M1 branch assigns none.
                    Case "1/4 in."
                        Me.xAdapterID.Value = "Adapter1T4Offset"
                        Me.xAdapterID2.Value = "Adapter1T4Offset"
                        Me.xAdapterID3.Value = "FittingTubeNPT1/4"
                        Me.xAdapterID4.Value = "FittingTubeNPT1/4"

                    Case "6 mm"
                        Me.xAdapterID.Value = "Adapter1T6MMOffset"
                        Me.xAdapterID2.Value = "Adapter1T6MMOffset"
                        Me.xAdapterID3.Value = "FittingTubeNPT6mm"
                        Me.xAdapterID4.Value = "FittingTubeNPT6mm"
                End Select

                ' The symbol name is rebuilt from its base on each call, so the appended parts
                ' never pile up across repeated events. Example: two switches with no top-mounted
                ' valve gives "RotameterFlowSwitchOutletValve".
                Me.xSymbolName.Value = "Rotameter"
                ' Any switch choice other than exactly "None" adds the flow-switch part to the
                ' symbol name.
                If Me.LimitSwitchesG2.Value <> "None" Then
                    Me.xSymbolName.Value += "FlowSwitch"
                End If

                ' The valve side is always one of two suffixes: a top-mounted metering valve gives
                ' the inlet form, otherwise the outlet form. Every G2 symbol therefore ends in one
                ' of them before the direction step.
                If Me.TopMountedMeteringValve.Value = True Then
                    Me.xSymbolName.Value += "InletValve"
                Else
                    Me.xSymbolName.Value += "OutletValve"
                End If

                ' Description and part number are reset to their bases here. All later steps only
                ' append, so the order of the following blocks is the order of segments in the
                ' result.
                Me.xDescription.Value = "ROTAMETER, " + Me.Model.Value
                Me.xSupplier.Value = "SWAGELOK"
                ' The G2 part number grows in a fixed order: base, flow-range code, gasket code,
                ' limit-switch code, then sorted option letters, each joined by a hyphen. Example:
                ' "Air, std L/h" range "4.0 to 40", FKM, "Two switches", junction box and oil-free
                ' cleaning gives "VAF-G2-04M-1-2-A-X".
                Me.xPN.Value = "VAF-G2"

                ' The units text chooses which of the four range fields supplies both the
                ' description text and the range code. A units text outside the four cases adds
                ' neither, and the part number goes straight on to the gasket code.
                Select Case Me.FlowRangeUnits.ValueAsText
                    ' Air ranges in cubic feet per hour use codes ending in S, numbered 01 to 15
                    ' from the lowest range upward.
                    Case "Air, std ft^3/h"
                        Me.xDescription.Value += ", " + Me.FlowRangeG2AirFtH.Value

                        'completeaza valoarea serviciului in denumirea reperului
                        Select Case Me.FlowRangeG2AirFtH.ValueAsText


                            ' Each range text is matched exactly. A value not in this list adds no
                            ' code, so the part number lacks its range segment while the
                            ' description still shows the chosen text. Example: "0.15 to 1.5"
                            ' appends "-04S", giving "VAF-G2-04S".
                            Case "0.018 to 0.18"

                                Me.xPN.Value += "-01S"


                            Case "0.03 to 0.3"

                                Me.xPN.Value += "-02S"


                            Case "0.06 to 0.6"

                                Me.xPN.Value += "-03S"


                            Case "0.15 to 1.5"

                                Me.xPN.Value += "-04S"


                            Case "0.22 to 2.2"

                                Me.xPN.Value += "-05S"


                            Case "0.38 to 3.8"

                                Me.xPN.Value += "-06S"


                            Case "0.95 to 9.5"

                                Me.xPN.Value += "-07S"


                            Case "1.9 to 19"

                                Me.xPN.Value += "-08S"


                            Case "3.0 to 30"

                                Me.xPN.Value += "-09S"


                            Case "4.5 to 45"

                                Me.xPN.Value += "-10S"


                            Case "6.5 to 65"

                                Me.xPN.Value += "-11S"


                            Case "9.0 to 90"

                                Me.xPN.Value += "-12S"


                            Case "11 to 110"

                                Me.xPN.Value += "-13S"


                            Case "14 to 140"

                                Me.xPN.Value += "-14S"


                            Case "18 to 180"

                                Me.xPN.Value += "-15S"


                        End Select

                    ' Air ranges in litres per hour reuse the numbers 01 to 15 but end in M. The
                    ' same number with S or M therefore stands for a different range.
                    Case "Air, std L/h"
                        Me.xDescription.Value += ", " + Me.FlowRangeG2AirLh.Value


                        Select Case Me.FlowRangeG2AirLh.ValueAsText


                            Case "0.5 to 5.0"

                                Me.xPN.Value += "-01M"


                            Case "0.8 to 8.0"

                                Me.xPN.Value += "-02M"


                            Case "1.6 to 16"

                                Me.xPN.Value += "-03M"


                            Case "4.0 to 40"

                                Me.xPN.Value += "-04M"


                            Case "6.0 to 60"

                                Me.xPN.Value += "-05M"


                            Case "10.0 to 100"

                                Me.xPN.Value += "-06M"


                            Case "25 to 250"

                                Me.xPN.Value += "-07M"


                            Case "50 to 500"

                                Me.xPN.Value += "-08M"


                            Case "80 to 800"

                                Me.xPN.Value += "-09M"


                            Case "100 to 1000"

                                Me.xPN.Value += "-10M"


                            Case "180 to 1800"

                                Me.xPN.Value += "-11M"


                            Case "240 to 2400"

                                Me.xPN.Value += "-12M"


                            Case "300 to 3000"

                                Me.xPN.Value += "-13M"


                            Case "400 to 4000"

                                Me.xPN.Value += "-14M"


                            Case "500 to 5000"

                                Me.xPN.Value += "-15M"


                        End Select

                    ' Water ranges carry an A before the number, A1 to A9, and end in S for
                    ' gallons per hour. Example: "1.1 to 11" appends "-A5S".
                    Case "Water, U.S. gal/h"
                        Me.xDescription.Value += ", " + Me.FlowRangeG2WaterGalH.Value


                        Select Case Me.FlowRangeG2WaterGalH.ValueAsText


                            Case "0.065 to 0.65"

                                Me.xPN.Value += "-A1S"


                            Case "0.13 to 1.3"

                                Me.xPN.Value += "-A2S"


                            Case "0.30 to 3.0"

                                Me.xPN.Value += "-A3S"


                            Case "0.65 to 6.5"

                                Me.xPN.Value += "-A4S"


                            Case "1.1 to 11"

                                Me.xPN.Value += "-A5S"


                            Case "1.6 to 16"

                                Me.xPN.Value += "-A6S"


                            Case "2.5 to 25"

                                Me.xPN.Value += "-A7S"


                            Case "3.0 to 30"

                                Me.xPN.Value += "-A8S"


                            Case "4.2 to 42"

                                Me.xPN.Value += "-A9S"


                        End Select

                    ' Water ranges in litres per hour use the same A1 to A9 numbers ending in M.
                    ' The two water lists share the text "2.5 to 25" but map it to "-A7S" in
                    ' gallons and "-A4M" in litres, because the outer units case decides which
                    ' list is read.
                    Case "Water, L/h"
                        Me.xDescription.Value += ", " + Me.FlowRangeG2WaterLH.Value

                        'completeaza valoarea serviciului in denumirea reperului
                        Select Case Me.FlowRangeG2WaterLH.ValueAsText


                            Case "0.25 to 2.5"

                                Me.xPN.Value += "-A1M"


                            Case "0.50 to 5.0"

                                Me.xPN.Value += "-A2M"


                            Case "1.2 to 12"

                                Me.xPN.Value += "-A3M"


                            Case "2.5 to 25"

                                Me.xPN.Value += "-A4M"


                            Case "4.0 to 40"

                                Me.xPN.Value += "-A5M"


                            Case "6.0 to 60"

                                Me.xPN.Value += "-A6M"


                            Case "10 to 100"

                                Me.xPN.Value += "-A7M"


                            Case "12 to 120"

                                Me.xPN.Value += "-A8M"


                            Case "16 to 160"

                                Me.xPN.Value += "-A9M"


                        End Select

                End Select
                ' The units text is appended right after the range text, with no separator added
                ' here. Example: range "4.0 to 40" with "Air, std L/h" gives "ROTAMETER, G2 Model,
                ' 4.0 to 40Air, std L/h" before the seals part.
                Me.xDescription.Value += Me.FlowRangeUnits.Value

                ' The gasket code is -1 for FKM and -2 for FFKM. Any other text adds no code,
                ' though the description below still names it.
                Select Case Me.GasketMaterial.ValueAsText
                    Case "FKM"
                        Me.xPN.Value += "-1"

                    Case "FFKM"
                        Me.xPN.Value += "-2"

                End Select
                ' Example: FKM adds ", FKM SEALS", so the full description reads "ROTAMETER, G2
                ' Model, 4.0 to 40Air, std L/h, FKM SEALS".
                Me.xDescription.Value += ", " + Me.GasketMaterial.Value + " SEALS"

                'completeaza valoarea serviciului in denumirea reperului
                Select Case Me.LimitSwitchesG2.ValueAsText
                    ' The G2 switch code runs from 0 to 6. "None" still writes "-0", so this
                    ' segment is present for every listed choice and missing only for a text not
                    ' matched here.
                    Case "None"
                        Me.xPN.Value += "-0"

                    Case "One switch"
                        Me.xPN.Value += "-1"

                    Case "Two switches"
                        Me.xPN.Value += "-2"

                    ' Codes 3 to 6 pair the switch count with an amplifier and a supply voltage.
                    ' Codes 3 and 4 are the 115 V forms for one and two switches; 5 and 6 are the
                    ' 230 V forms.
                    Case "One switch and a one-channel isolated switch amplifier with relay output, 115 V (ac)"
                        Me.xPN.Value += "-3"

                    Case "Two switches and a two-channel isolated switch amplifier with relay output, 115 V (ac)"
                        Me.xPN.Value += "-4"

                    Case "One switch and a one-channel isolated switch amplifier with relay output, 230 V (ac)"
                        Me.xPN.Value += "-5"

                    Case "Two switches and a two-channel isolated switch amplifier with relay output, 230 V (ac)"
                        Me.xPN.Value += "-6"

                End Select


                'completeaza valoarea proprietatii xPN
                Dim PNSuffixList As New List(Of String)
                ' Each selected option adds one letter. The list is created anew inside this call,
                ' so letters from a previous run cannot remain.
                If Me.LimitSwitchJunctionBoxG2.Value = True Then
                    PNSuffixList.Add("A")
                End If
                If Me.FivePointCalibrationRecord.Value = True Then
                    PNSuffixList.Add("G")
                End If
                If Me.PressureTestCertificate.Value = True Then
                    PNSuffixList.Add("H")
                End If
                If Me.MaterialCertification.Value = True Then
                    PNSuffixList.Add("J")
                End If
                If Me.OilAndGreaseFreeCleaning.Value = True Then
                    PNSuffixList.Add("X")
                End If
                If Me.TopMountedMeteringValve.Value = True Then
                    PNSuffixList.Add("Z")
                End If

                ' Sorting fixes the letter order whatever the order of the checks above. With
                ' single capital letters the order is alphabetical, for example A, G, X.
                PNSuffixList.Sort()
                ' Each letter becomes its own hyphen-separated segment. With no option selected
                ' nothing is appended, and the part number ends at the switch code.
                For Each suffix As String In PNSuffixList
                    Me.xPN.Value += "-" + suffix
                Next


            ElseIf Me.Model.Value = "M1 Model" Then


                ' The M1 symbol follows the same rule as G2 but reads the M1 switch list. Example:
                ' "Minimum switch" with no top valve gives "RotameterFlowSwitchOutletValve".
                Me.xSymbolName.Value = "Rotameter"
                If Me.LimitSwitchesM1.Value <> "None" Then
                    Me.xSymbolName.Value += "FlowSwitch"
                End If

                If Me.TopMountedMeteringValve.Value = True Then
                    Me.xSymbolName.Value += "InletValve"
                Else
                    Me.xSymbolName.Value += "OutletValve"
                End If

                ' The M1 description and supplier are built the same way as for G2, starting again
                ' from fixed bases.
                Me.xDescription.Value = "ROTAMETER, " + Me.Model.Value
                Me.xSupplier.Value = "SWAGELOK"
                ' M1 part numbers share the G2 layout but use their own range lists and switch
                ' codes 0 to 9. Example: "Water, L/h" range "1.0 to 10", FFKM, "Minimum and
                ' maximum switch" and a compliance certificate gives "VAF-M1-A3M-2-3-F".
                Me.xPN.Value = "VAF-M1"

                ' Same units dispatch as for G2: only the range field of the chosen units is read.
                ' An unmatched units text adds neither a range code nor a range text.
                Select Case Me.FlowRangeUnits.ValueAsText
                    Case "Air, std ft^3/h"
                        Me.xDescription.Value += ", " + Me.FlowRangeM1AirFtH.Value

                        'completeaza valoarea serviciului in denumirea reperului
                        Select Case Me.FlowRangeM1AirFtH.ValueAsText


                            ' M1 air ranges in cubic feet per hour have nine codes, 01S to 09S.
                            ' The same text can map to a different number than on G2: "3.0 to 30"
                            ' is "-05S" here but "-09S" for G2.
                            Case "0.18 to 1.8"

                                Me.xPN.Value += "-01S"


                            Case "0.37 to 3.7"

                                Me.xPN.Value += "-02S"


                            Case "0.55 to 5.5"

                                Me.xPN.Value += "-03S"


                            Case "1.5 to 15"

                                Me.xPN.Value += "-04S"


                            Case "3.0 to 30"

                                Me.xPN.Value += "-05S"


                            Case "4.5 to 45"

                                Me.xPN.Value += "-06S"


                            Case "7.5 to 75"

                                Me.xPN.Value += "-07S"


                            Case "9.5 to 95"

                                Me.xPN.Value += "-08S"


                            Case "13 to 130"

                                Me.xPN.Value += "-09S"


                        End Select

                    Case "Air, std L/h"
                        Me.xDescription.Value += ", " + Me.FlowRangeM1AirLh.Value


                        Select Case Me.FlowRangeM1AirLh.ValueAsText


                            ' Nine litre-per-hour air codes, 01M to 09M. Example: "80 to 800"
                            ' gives "-05M" here, where G2 uses "-09M".
                            Case "5.0 to 50"

                                Me.xPN.Value += "-01M"


                            Case "10 to 100"

                                Me.xPN.Value += "-02M"


                            Case "15 to 150"

                                Me.xPN.Value += "-03M"


                            Case "40 to 400"

                                Me.xPN.Value += "-04M"


                            Case "80 to 800"

                                Me.xPN.Value += "-05M"


                            Case "125 to 1250"

                                Me.xPN.Value += "-06M"


                            Case "200 to 2000"

                                Me.xPN.Value += "-07M"


                            Case "250 to 2500"

                                Me.xPN.Value += "-08M"


                            Case "340 to 3400"

                                Me.xPN.Value += "-09M"


                        End Select

                    Case "Water, U.S. gal/h"
                        Me.xDescription.Value += ", " + Me.FlowRangeM1WaterGalH.Value


                        Select Case Me.FlowRangeM1WaterGalH.ValueAsText


                            ' M1 water ranges in gallons per hour stop at A8S, one code fewer than
                            ' G2.
                            Case "0.08 to 0.8"

                                Me.xPN.Value += "-A1S"


                            Case "0.13 to 1.3"

                                Me.xPN.Value += "-A2S"


                            Case "0.25 to 2.5"

                                Me.xPN.Value += "-A3S"


                            Case "0.65 to 6.5"

                                Me.xPN.Value += "-A4S"


                            Case "1.1 to 11"

                                Me.xPN.Value += "-A5S"


                            Case "1.6 to 16"

                                Me.xPN.Value += "-A6S"


                            Case "2.0 to 20"

                                Me.xPN.Value += "-A7S"


                            Case "2.5 to 25"

                                Me.xPN.Value += "-A8S"


                        End Select

                    Case "Water, L/h"
                        Me.xDescription.Value += ", " + Me.FlowRangeM1WaterLH.Value

                        'completeaza valoarea serviciului in denumirea reperului
                        Select Case Me.FlowRangeM1WaterLH.ValueAsText


                            ' Eight litre-per-hour water codes, A1M to A8M. An unmatched range
                            ' text adds no code.
                            Case "0.3 to 3.0"

                                Me.xPN.Value += "-A1M"


                            Case "0.5 to 5.0"

                                Me.xPN.Value += "-A2M"


                            Case "1.0 to 10"

                                Me.xPN.Value += "-A3M"


                            Case "2.5 to 25"

                                Me.xPN.Value += "-A4M"


                            Case "4.0 to 40"

                                Me.xPN.Value += "-A5M"


                            Case "6.0 to 60"

                                Me.xPN.Value += "-A6M"


                            Case "8.0 to 80"

                                Me.xPN.Value += "-A7M"


                            Case "10 to 100"

                                Me.xPN.Value += "-A8M"


                        End Select

                End Select
                ' As for G2, the units text is joined to the range text without a separator.
                Me.xDescription.Value += Me.FlowRangeUnits.Value

                ' The M1 gasket codes are the same as the G2 ones: FKM gives -1 and FFKM gives -2.
                Select Case Me.GasketMaterial.ValueAsText
                    Case "FKM"
                        Me.xPN.Value += "-1"

                    Case "FFKM"
                        Me.xPN.Value += "-2"

                End Select
                Me.xDescription.Value += ", " + Me.GasketMaterial.Value + " SEALS"

                'completeaza valoarea serviciului in denumirea reperului
                Select Case Me.LimitSwitchesM1.ValueAsText
                    ' M1 switch codes run from 0 to 9. Codes 1 to 3 are a minimum switch, a
                    ' maximum switch, or both, with no amplifier; 4 to 6 add an amplifier at 115
                    ' V, and 7 to 9 at 230 V. Each choice is matched as exact text.
                    Case "None"
                        Me.xPN.Value += "-0"

                    Case "Minimum switch"
                        Me.xPN.Value += "-1"

                    Case "Maximum switch"
                        Me.xPN.Value += "-2"

                    Case "Minimum and maximum switch"
                        Me.xPN.Value += "-3"

                    Case "Minimum switch and a one-channel isolated switch amplifier with relay output, 115 V (ac)"
                        Me.xPN.Value += "-4"

                    Case "Maximum switch and a one-channel isolated switch amplifier with relay output, 115 V (ac)"
                        Me.xPN.Value += "-5"

                    Case "Minimum and maximum switch and a two-channel isolated switch amplifier with relay output, 115 V (ac)"
                        Me.xPN.Value += "-6"

                    Case "minimum switch and a one-channel isolated switch amplifier with relay output, 230 V (ac)"
                        Me.xPN.Value += "-7"

                    Case "Maximum switch and a one-channel isolated switch amplifier with relay output, 230 V (ac)"
                        Me.xPN.Value += "-8"

                    Case "Minimum and maximum switch and a two-channel isolated switch amplifier with relay output, 230 V (ac)"
                        Me.xPN.Value += "-9"

                End Select


                'completeaza valoarea proprietatii xPN
                Dim PNSuffixList As New List(Of String)

                ' The M1 option letters use F for the compliance certificate where G2 uses A for
                ' the junction box. The G, H, J, X and Z letters are shared with G2.
                If Me.CertificateOfComplianceM1.Value = True Then
                    PNSuffixList.Add("F")
                End If

                If Me.FivePointCalibrationRecord.Value = True Then
                    PNSuffixList.Add("G")
                End If

                If Me.PressureTestCertificate.Value = True Then
                    PNSuffixList.Add("H")
                End If

                If Me.MaterialCertification.Value = True Then
                    PNSuffixList.Add("J")
                End If

                If Me.OilAndGreaseFreeCleaning.Value = True Then
                    PNSuffixList.Add("X")
                End If

                If Me.TopMountedMeteringValve.Value = True Then
                    PNSuffixList.Add("Z")
                End If

                ' Sorting keeps the letters in alphabetical order, so F always comes before the
                ' shared letters, for example "-F-G-X".
                PNSuffixList.Sort()
                For Each suffix As String In PNSuffixList
                    Me.xPN.Value += "-" + suffix
                Next

            End If


            ' Drawing names depend only on the model and, for G2, on the valve position. An
            ' unrecognised model text leaves all three names as they were.
            Select Case Me.Model.ValueAsText
                Case "G2 Model"
                    ' A top-mounted valve selects the flipped-handle path, the inlet-valve drawing
                    ' and the 180 assembly; otherwise the plain G2 names are used. This choice is
                    ' separate from the "180" suffix that the direction step may add.
                    If Me.TopMountedMeteringValve.Value = True Then
                        Me.xPathName.Value = "RotoG2HandleFlipped"
                        Me.xACADName.Value = "RotoG2InletValve"
                        Me.xSWName.Value = "RotameterG2180.sldasm"
                    Else
                        Me.xPathName.Value = "RotoG2"
                        Me.xACADName.Value = "RotoG2OutletValve"
                        Me.xSWName.Value = "RotameterG2.sldasm"
                    End If

                ' M1 gets one fixed set of names whatever the valve option.
                Case "M1 Model"
                    Me.xPathName.Value = "RotoM1"
                    Me.xSWName.Value = "RotameterM1.sldasm"
                    Me.xACADName.Value = "RotoG2NoValve"
            End Select

        End If

        ' This step runs for custom and standard items alike, after the names above are set, so
        ' its suffix lands at the end of the final symbol and drawing names. A direction text
        ' other than the two cases leaves the direction value and the names unchanged.
        Select Case Me.FlowDirection.ValueAsType
            Case "Upstream"
                Me.xMPCFlowDirection.Value = CalsaNexInterfaces.MPCFlowDirection.Upstream
                ' Upstream appends "180" to both names. Example: "RotameterFlowSwitchInletValve"
                ' becomes "RotameterFlowSwitchInletValve180", and "RotoG2InletValve" becomes
                ' "RotoG2InletValve180". The symbol name is rebuilt from its base earlier in each
                ' call, before this suffix is added.
                Me.xSymbolName.Value += "180"
                If Not Me.xACADName.Value.EndsWith("180") Then
                    Me.xACADName.Value += "180"
                End If

            ' Downstream only sets the direction value and adds no suffix, so the names keep the
            ' form they were given above.
            Case "Downstream"
                Me.xMPCFlowDirection.Value = CalsaNexInterfaces.MPCFlowDirection.Downstream
        End Select

    End Sub

#End Region

End Class
