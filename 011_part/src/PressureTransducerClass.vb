' Builds the single options page of a configurator project for a pressure transducer, with two
' groups on it: a hidden group of interface values (integers, booleans, text and doubles) and a
' visible group of option choices. Every object is built from its parent: the page from the
' project, each group from the page, each field from its group, and each control from its field.
' Later steps fill the combo boxes' value lists and defaults, link the properties page to this
' page and this page to the finish page, and register one imported namespace and one assembly
' path. One range list exists for each units choice, and the units strings are listed in the same
' order as the seven range fields are declared. The event handlers are attached only after all of
' this is done, and the method bodies for them are not in this file.
Imports Engine
Imports CalsaNexInterfaces

Partial Public Class PressureTransducerClass
    Inherits Engine.ConfiguratorProject

    ''' <summary>
    ''' WithEvents on every field here lets Handles clauses in other parts of this partial class
    ''' bind to these objects' events, so renaming a field or changing its type breaks those
    ''' handlers.
    ''' </summary>
    Public WithEvents xPageOptions As Engine.ConfiguratorPage

    ''' <summary>
    ''' The page's visual control, built from xPageOptions at construction.
    ''' </summary>
    Public WithEvents xPageOptionsControl As Engine.XPage

    ''' <summary>
    ''' Each interface value field below is paired with an input control that suits its kind:
    ''' IntegerField and TextField values with an XTextBox, and BooleanField values with an
    ''' XCheckBox.
    ''' </summary>
    Public WithEvents InterfaceFieldsGroup As Engine.ConfiguratorGroup

    ''' <summary>
    ''' Integer interface value, limited to 0 through 100 and starting at 0.
    ''' </summary>
    Public WithEvents xFunctionality As Engine.IntegerField

    Public WithEvents xFunctionalityControl As Engine.XTextBox

    ''' <summary>
    ''' Starts as False and has no caption, as with every field in the hidden interface group.
    ''' </summary>
    Public WithEvents xAllowFunctionality As Engine.BooleanField

    Public WithEvents xAllowFunctionalityControl As Engine.XCheckBox

    ''' <summary>
    ''' Integer interface value, limited to 0 through 4 and starting at 0.
    ''' </summary>
    Public WithEvents xActuator As Engine.IntegerField

    Public WithEvents xActuatorControl As Engine.XTextBox

    ''' <summary>
    ''' Limited to 0 through 2, the same range given to xCommonPort, xControlPort and xTopPort.
    ''' </summary>
    Public WithEvents xMPCFlowDirection As Engine.IntegerField

    Public WithEvents xMPCFlowDirectionControl As Engine.XTextBox

    Public WithEvents xNormallyOpen As Engine.BooleanField

    Public WithEvents xNormallyOpenControl As Engine.XCheckBox

    ''' <summary>
    ''' Integer interface value, limited to 0 through 2 and starting at 0.
    ''' </summary>
    Public WithEvents xCommonPort As Engine.IntegerField

    Public WithEvents xCommonPortControl As Engine.XTextBox

    ''' <summary>
    ''' Integer interface value, limited to 0 through 2 and starting at 0.
    ''' </summary>
    Public WithEvents xControlPort As Engine.IntegerField

    Public WithEvents xControlPortControl As Engine.XTextBox

    ''' <summary>
    ''' Starts as "Pressure Transducer", with a space, while xSymbolName starts as the same words
    ''' run together.
    ''' </summary>
    Public WithEvents xTitle As Engine.TextField

    Public WithEvents xTitleControl As Engine.XTextBox

    Public WithEvents xSymbolName As Engine.TextField

    Public WithEvents xSymbolNameControl As Engine.XTextBox

    ''' <summary>
    ''' From xAdapterID through xCv, the fields are declared without a companion control, unlike the
    ''' interface fields above them.
    ''' </summary>
    Public WithEvents xAdapterID As Engine.TextField

    ''' <summary>
    ''' Starts as False and has no control, so only code can change it.
    ''' </summary>
    Public WithEvents xIsControlComponent As Engine.BooleanField

    ''' <summary>
    ''' Integer limited to 0 through 4, the same range as xActuator, and starting at 0.
    ''' </summary>
    Public WithEvents xIOFitting As Engine.IntegerField

    ''' <summary>
    ''' Integer limited to 0 through 2 and starting at 0.
    ''' </summary>
    Public WithEvents xTopPort As Engine.IntegerField

    ''' <summary>
    ''' The only name field here whose default includes a file extension; xACADName has the same
    ''' base name without one.
    ''' </summary>
    Public WithEvents xSWName As Engine.TextField

    Public WithEvents xACADName As Engine.TextField

    ''' <summary>
    ''' Starts as "PressureTransducerPartPath", a fixed text value rather than a real folder path.
    ''' </summary>
    Public WithEvents xPathName As Engine.TextField

    ''' <summary>
    ''' xWeight, xVolume and xCv are the only DoubleField values in the class.
    ''' </summary>
    Public WithEvents xWeight As Engine.DoubleField

    ''' <summary>
    ''' Starts at 0, as do xWeight and xCv; none of them has a range set.
    ''' </summary>
    Public WithEvents xVolume As Engine.DoubleField

    Public WithEvents xCv As Engine.DoubleField

    ''' <summary>
    ''' In this group, text options are chosen through XComboBox controls and yes/no options through
    ''' XCheckBox controls.
    ''' </summary>
    Public WithEvents OptionsGroup As Engine.ConfiguratorGroup

    ''' <summary>
    ''' Offers two choices, "S Model" and "E Model", and starts on "S Model".
    ''' </summary>
    Public WithEvents Series As Engine.TextField

    Public WithEvents SeriesControl As Engine.XComboBox

    ''' <summary>
    ''' Its seven strings, from "psi Gauge" to "kg/cm^2 Gauge", are listed in the same order as the
    ''' seven range fields declared below.
    ''' </summary>
    Public WithEvents PressureRangeUnits As Engine.TextField

    Public WithEvents PressureRangeUnitsControl As Engine.XComboBox

    ''' <summary>
    ''' Seven range fields follow, one for each unit and reference combination: PSI and BAR each
    ''' have a gauge and an absolute variant, while MPa, kPa and KGCM have a gauge variant only.
    ''' Adding a unit or reference means declaring both a field and its control here.
    ''' </summary>
    Public WithEvents PressureRangePSIGauge As Engine.TextField

    Public WithEvents PressureRangePSIGaugeControl As Engine.XComboBox

    Public WithEvents PressureRangePSIAbsolute As Engine.TextField

    Public WithEvents PressureRangePSIAbsoluteControl As Engine.XComboBox

    Public WithEvents PressureRangeBARGauge As Engine.TextField

    Public WithEvents PressureRangeBARGaugeControl As Engine.XComboBox

    Public WithEvents PressureRangeBARAbsolute As Engine.TextField

    Public WithEvents PressureRangeBARAbsoluteControl As Engine.XComboBox

    Public WithEvents PressureRangeMPaGauge As Engine.TextField

    Public WithEvents PressureRangeMPaGaugeControl As Engine.XComboBox

    Public WithEvents PressureRangekPaGauge As Engine.TextField

    Public WithEvents PressureRangekPaGaugeControl As Engine.XComboBox

    Public WithEvents PressureRangeKGCMGauge As Engine.TextField

    Public WithEvents PressureRangeKGCMGaugeControl As Engine.XComboBox

    ''' <summary>
    ''' Offers four signal choices and starts on "4 to 20 mA".
    ''' </summary>
    Public WithEvents OutputSignal As Engine.TextField

    Public WithEvents OutputSignalControl As Engine.XComboBox

    ''' <summary>
    ''' Offers eight connector choices and starts on the first of them.
    ''' </summary>
    Public WithEvents ElectricalConnector As Engine.TextField

    Public WithEvents ElectricalConnectorControl As Engine.XComboBox

    ''' <summary>
    ''' Offers two sizes, "1/4 in." and "6 mm", and starts on "1/4 in.".
    ''' </summary>
    Public WithEvents TubeFittings As Engine.TextField

    Public WithEvents TubeFittingsControl As Engine.XComboBox

    ''' <summary>
    ''' Cleaning and the three certificate choices are independent BooleanField values, so any
    ''' combination of them can be set.
    ''' </summary>
    Public WithEvents CleanedToASMEB40 As Engine.BooleanField

    ''' <summary>
    ''' Check box for CleanedToASMEB40, which starts unchecked like every check box in the options
    ''' group.
    ''' </summary>
    Public WithEvents CleanedToASMEB40Control As Engine.XCheckBox

    Public WithEvents CalibrationCertificate As Engine.BooleanField

    Public WithEvents CalibrationCertificateControl As Engine.XCheckBox

    Public WithEvents QACertificate As Engine.BooleanField

    Public WithEvents QACertificateControl As Engine.XCheckBox

    Public WithEvents MaterialTestCertificate As Engine.BooleanField

    Public WithEvents MaterialTestCertificateControl As Engine.XCheckBox

    ''' <summary>
    ''' AddCable and CableLength are separate fields, a boolean and a text choice, and each has its
    ''' own control.
    ''' </summary>
    Public WithEvents AddCable As Engine.BooleanField

    Public WithEvents AddCableControl As Engine.XCheckBox

    ''' <summary>
    ''' Offers "9 ft.", "16 ft." and "32 ft." and starts on "9 ft.", even though AddCable starts as
    ''' False.
    ''' </summary>
    Public WithEvents CableLength As Engine.TextField

    Public WithEvents CableLengthControl As Engine.XComboBox

    ''' <summary>
    ''' xPN is a TextField edited through a plain XTextBox, not a combo box.
    ''' </summary>
    Public WithEvents xPN As Engine.TextField

    ''' <summary>
    ''' A free-text box, so any string can be entered; no value list or LimitToList is set for xPN.
    ''' </summary>
    Public WithEvents xPNControl As Engine.XTextBox

    ''' <summary>
    ''' Creates the page, then the groups, then each field and its control, since every constructor
    ''' takes its parent object. It next assigns names, captions, value lists, ranges and defaults, and
    ''' attaches the handlers only at the end, so none of them runs while the defaults are set.
    ''' </summary>
    Public Sub New(ByVal parentConfigurator As Engine.ConfiguratorProject, ByVal path As String, ByVal owningApp As Engine.FileExtensions.KBAppEnum, ByVal name As String)
        ' VB requires this call to be the first statement, so the base project exists before any
        ' page, group or field below is created from Me.
        MyBase.New(parentConfigurator, path, owningApp, name)

        '================================================
        'BEGIN GENERATED CODE SECTION: Fields
        '================================================

        'Add pages
        xPageOptions = New Engine.ConfiguratorPage(Me, "xPageOptions")
        ' The control takes the page object itself, so xPageOptions must be assigned before this
        ' line.
        xPageOptionsControl = New Engine.XPage(xPageOptions)

        'Add groups
        InterfaceFieldsGroup = New Engine.ConfiguratorGroup(xPageOptions, "InterfaceFieldsGroup")

        'Add fields
        xFunctionality = New Engine.IntegerField(InterfaceFieldsGroup, "xFunctionality")
        ' Each control is created right after its field, because the control's constructor takes
        ' that field.
        xFunctionalityControl = New Engine.XTextBox(xFunctionality)
        xAllowFunctionality = New Engine.BooleanField(InterfaceFieldsGroup, "xAllowFunctionality")
        xAllowFunctionalityControl = New Engine.XCheckBox(xAllowFunctionality)
        xActuator = New Engine.IntegerField(InterfaceFieldsGroup, "xActuator")
        xActuatorControl = New Engine.XTextBox(xActuator)
        xMPCFlowDirection = New Engine.IntegerField(InterfaceFieldsGroup, "xMPCFlowDirection")
        xMPCFlowDirectionControl = New Engine.XTextBox(xMPCFlowDirection)
        xNormallyOpen = New Engine.BooleanField(InterfaceFieldsGroup, "xNormallyOpen")
        xNormallyOpenControl = New Engine.XCheckBox(xNormallyOpen)
        xCommonPort = New Engine.IntegerField(InterfaceFieldsGroup, "xCommonPort")
        xCommonPortControl = New Engine.XTextBox(xCommonPort)
        xControlPort = New Engine.IntegerField(InterfaceFieldsGroup, "xControlPort")
        xControlPortControl = New Engine.XTextBox(xControlPort)
        xTitle = New Engine.TextField(InterfaceFieldsGroup, "xTitle")
        xTitleControl = New Engine.XTextBox(xTitle)
        xSymbolName = New Engine.TextField(InterfaceFieldsGroup, "xSymbolName")
        xSymbolNameControl = New Engine.XTextBox(xSymbolName)
        ' The fields from here to xCv are created in the same hidden group, but no control is
        ' built for any of them.
        xAdapterID = New Engine.TextField(InterfaceFieldsGroup, "xAdapterID")
        xIsControlComponent = New Engine.BooleanField(InterfaceFieldsGroup, "xIsControlComponent")
        xIOFitting = New Engine.IntegerField(InterfaceFieldsGroup, "xIOFitting")
        xTopPort = New Engine.IntegerField(InterfaceFieldsGroup, "xTopPort")
        xSWName = New Engine.TextField(InterfaceFieldsGroup, "xSWName")
        xACADName = New Engine.TextField(InterfaceFieldsGroup, "xACADName")
        xPathName = New Engine.TextField(InterfaceFieldsGroup, "xPathName")
        xWeight = New Engine.DoubleField(InterfaceFieldsGroup, "xWeight")
        xVolume = New Engine.DoubleField(InterfaceFieldsGroup, "xVolume")
        xCv = New Engine.DoubleField(InterfaceFieldsGroup, "xCv")

        ' The second group belongs to the same page as InterfaceFieldsGroup; both groups pass
        ' xPageOptions as their parent.
        OptionsGroup = New Engine.ConfiguratorGroup(xPageOptions, "OptionsGroup")

        'Add fields
        Series = New Engine.TextField(OptionsGroup, "Series")
        ' Combo box controls are used for every TextField in this group except xPN, xDescription
        ' and xSupplier.
        SeriesControl = New Engine.XComboBox(Series)
        PressureRangeUnits = New Engine.TextField(OptionsGroup, "PressureRangeUnits")
        PressureRangeUnitsControl = New Engine.XComboBox(PressureRangeUnits)
        PressureRangePSIGauge = New Engine.TextField(OptionsGroup, "PressureRangePSIGauge")
        PressureRangePSIGaugeControl = New Engine.XComboBox(PressureRangePSIGauge)
        PressureRangePSIAbsolute = New Engine.TextField(OptionsGroup, "PressureRangePSIAbsolute")
        PressureRangePSIAbsoluteControl = New Engine.XComboBox(PressureRangePSIAbsolute)
        PressureRangeBARGauge = New Engine.TextField(OptionsGroup, "PressureRangeBARGauge")
        PressureRangeBARGaugeControl = New Engine.XComboBox(PressureRangeBARGauge)
        PressureRangeBARAbsolute = New Engine.TextField(OptionsGroup, "PressureRangeBARAbsolute")
        PressureRangeBARAbsoluteControl = New Engine.XComboBox(PressureRangeBARAbsolute)
        PressureRangeMPaGauge = New Engine.TextField(OptionsGroup, "PressureRangeMPaGauge")
        PressureRangeMPaGaugeControl = New Engine.XComboBox(PressureRangeMPaGauge)
        PressureRangekPaGauge = New Engine.TextField(OptionsGroup, "PressureRangekPaGauge")
        PressureRangekPaGaugeControl = New Engine.XComboBox(PressureRangekPaGauge)
        PressureRangeKGCMGauge = New Engine.TextField(OptionsGroup, "PressureRangeKGCMGauge")
        PressureRangeKGCMGaugeControl = New Engine.XComboBox(PressureRangeKGCMGauge)
        OutputSignal = New Engine.TextField(OptionsGroup, "OutputSignal")
        OutputSignalControl = New Engine.XComboBox(OutputSignal)
        ElectricalConnector = New Engine.TextField(OptionsGroup, "ElectricalConnector")
        ElectricalConnectorControl = New Engine.XComboBox(ElectricalConnector)
        TubeFittings = New Engine.TextField(OptionsGroup, "TubeFittings")
        TubeFittingsControl = New Engine.XComboBox(TubeFittings)
        CleanedToASMEB40 = New Engine.BooleanField(OptionsGroup, "CleanedToASMEB40")
        CleanedToASMEB40Control = New Engine.XCheckBox(CleanedToASMEB40)
        CalibrationCertificate = New Engine.BooleanField(OptionsGroup, "CalibrationCertificate")
        CalibrationCertificateControl = New Engine.XCheckBox(CalibrationCertificate)
        QACertificate = New Engine.BooleanField(OptionsGroup, "QACertificate")
        QACertificateControl = New Engine.XCheckBox(QACertificate)
        MaterialTestCertificate = New Engine.BooleanField(OptionsGroup, "MaterialTestCertificate")
        MaterialTestCertificateControl = New Engine.XCheckBox(MaterialTestCertificate)
        AddCable = New Engine.BooleanField(OptionsGroup, "AddCable")
        AddCableControl = New Engine.XCheckBox(AddCable)
        CableLength = New Engine.TextField(OptionsGroup, "CableLength")
        CableLengthControl = New Engine.XComboBox(CableLength)
        xPN = New Engine.TextField(OptionsGroup, "xPN")
        xPNControl = New Engine.XTextBox(xPN)
        ' XMultilineTextBox is used only for xDescription; the other free-text fields use a
        ' single-line XTextBox.
        xDescription = New Engine.TextField(OptionsGroup, "xDescription")
        xDescriptionControl = New Engine.XMultilineTextBox(xDescription)
        xSupplier = New Engine.TextField(OptionsGroup, "xSupplier")
        xSupplierControl = New Engine.XTextBox(xSupplier)
        ' IsCustom is created last, and it is the only field whose ValueChanged event gets its own
        ' AddHandler at the end of the constructor.
        IsCustom = New Engine.BooleanField(OptionsGroup, "IsCustom")
        IsCustomControl = New Engine.XCheckBox(IsCustom)
        '================================================
        'END GENERATED CODE SECTION: Fields
        '================================================
        'Set field properties
        Dim xItem As Engine.XComboBoxItem
        '================================================
        'BEGIN GENERATED CODE SECTION: FieldProperties
        '================================================
        Dim ImportsItem1 As New Engine.StringClass("CalsaNexInterfaces")
        ' Imports is a VB keyword, so the inherited collection is written in brackets; the string
        ' added here names the same namespace imported at the top of this file.
        [Imports].Add(ImportsItem1)

        ' The assembly path starts with a bracketed directory token instead of a fixed folder, and
        ' the file name matches the imported namespace.
        Dim ReferencedAssembliesItem2 As New Engine.StringClass("<ConfiguratorDirectory>\CalsaNexInterfaces.dll")
        ReferencedAssemblyPaths.Add(ReferencedAssembliesItem2)

        ' This must match the Name given to the options page at construction; otherwise the
        ' properties page would point to a page that does not exist.
        PropertiesPage.NextPageName = "xPageOptions"
        PropertiesPage.IconFilename = "PROPERTY_32x32.png"

        ' The inherited project text fields are all cleared to empty strings.
        ConfigurationCode.Value = ""
        Author.Value = ""
        Description.Value = ""
        ' CustomerSelection is the only one of these customer values that starts non-empty.
        CustomerSelection.Value = "Custom..."
        Customer.Value = ""
        CustomerID.Value = ""
        CustomerAddress.Value = ""
        CustomerPhoneNumber.Value = ""
        Note.Value = ""

        FinishPage.IconFilename = "GREEN_CHECK_32.png"

        PathToResults.Value = ""
        ' The results path starts empty, and this flag is set to True.
        CreateConfigurationFolder.Value = True

        ' The caption and description are tagged "eng", and both are added to the page's localized
        ' lists instead of being assigned as plain text.
        Dim xLocalizedCaption_xPageOptions_0 As New Engine.LanguageTag("Pressure Transducer Options", "eng")
        xPageOptions.LocalizedCaptions.Add(xLocalizedCaption_xPageOptions_0)
        Dim xLocalizedDescription_xPageOptions_0 As New Engine.LanguageTag("A pressure transducer converts the pressure of a gas or liquid into an electrical output signal", "eng")
        xPageOptions.LocalizedDescriptions.Add(xLocalizedDescription_xPageOptions_0)

        ' UseCustomCaption is set on every object that gets a LocalizedCaption, so the page and
        ' each captioned field follow the same pattern.
        xPageOptions.UseCustomCaption = True
        xPageOptions.Name = "xPageOptions"
        ' Links this page to FinishPage, which completes the chain: the properties page, then
        ' xPageOptions, then the finish page.
        xPageOptions.NextPageName = "FinishPage"
        ' Gives the options page an Index of 2.
        xPageOptions.Index = 2

        ' Hides the whole interface group; only code changes these values.
        InterfaceFieldsGroup.Visible = False

        ' Each Name repeats the exact string passed to the field's constructor, and the two are
        ' kept identical throughout.
        xFunctionality.Name = "xFunctionality"
        ' Max is set before Min and both are set before Value, so the default of 0 is assigned
        ' after the range exists; 0 is the lower bound here.
        xFunctionality.Max = 100
        xFunctionality.Min = 0
        xFunctionality.Value = 0
        xAllowFunctionality.Name = "xAllowFunctionality"
        xAllowFunctionality.Value = False
        xActuator.Name = "xActuator"
        ' The range 0 to 4 here matches xIOFitting's; the default is again the lower bound.
        xActuator.Max = 4
        xActuator.Min = 0
        xActuator.Value = 0
        xMPCFlowDirection.Name = "xMPCFlowDirection"
        ' xMPCFlowDirection, xCommonPort, xControlPort and xTopPort all share the range 0 to 2 and
        ' a default of 0.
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
        ' Interface text defaults are fixed strings, since no control exists for users to edit
        ' them.
        xTitle.Value = "Pressure Transducer"
        xSymbolName.Name = "xSymbolName"
        xSymbolName.Value = "PressureTransducer"
        ' Me_OnChildValueChanged clears the adapter on every change and sets it again from the fitting
        ' and the schematic.
        xAdapterID.Name = "xAdapterID"
        xAdapterID.Value = ""
        xIsControlComponent.Name = "xIsControlComponent"
        xIsControlComponent.Value = False
        xIOFitting.Name = "xIOFitting"
        xIOFitting.Max = 4
        xIOFitting.Min = 0
        ' Starts at 0, the lowest value in its range of 0 to 4.
        xIOFitting.Value = 0
        xTopPort.Name = "xTopPort"
        xTopPort.Max = 2
        xTopPort.Min = 0
        xTopPort.Value = 0
        xSWName.Name = "xSWName"
        ' This default keeps a file extension, while xACADName below holds only the base name.
        xSWName.Value = "PressureTransducer.sldasm"
        xACADName.Name = "xACADName"
        xACADName.Value = "PressureTransducer"
        xPathName.Name = "xPathName"
        xPathName.Value = "PressureTransducerPartPath"
        xWeight.Name = "xWeight"
        ' The three DoubleField values start at 0 and, unlike the integer fields, have no Max or
        ' Min.
        xWeight.Value = 0
        xVolume.Name = "xVolume"
        xVolume.Value = 0
        xCv.Name = "xCv"
        xCv.Value = 0
        ' The group's Name is set only after all of its fields have been set up, and the group
        ' gets no caption because it is hidden.
        InterfaceFieldsGroup.Name = "InterfaceFieldsGroup"

        ' The options group does get a visible caption, "Options", tagged "eng".
        Dim xLocalizedCaption_OptionsGroup_0 As New Engine.LanguageTag("Options", "eng")
        OptionsGroup.LocalizedCaptions.Add(xLocalizedCaption_OptionsGroup_0)
        ' Each XComboBoxItem is constructed with its field as the first argument, and xItem is
        ' simply overwritten each time; no item reference is kept.
        xItem = New Engine.XComboBoxItem(Series, "S Model", "")
        xItem = New Engine.XComboBoxItem(Series, "E Model", "")
        Series.Name = "Series"
        Dim xLocalizedCaption_Series_0 As New Engine.LanguageTag("Series", "eng")
        Series.LocalizedCaptions.Add(xLocalizedCaption_Series_0)
        ' LimitToList is set on every combo field here, and each default assigned after it is one
        ' of the item strings created just above.
        Series.LimitToList = True
        ' ValueListImageHeight is set to 0 for every combo field in this group.
        Series.ValueListImageHeight = 0
        Series.UseCustomCaption = True
        ' "S Model" is the first of the two items, so the series starts on that model.
        Series.Value = "S Model"
        ' These seven strings map in order onto the seven range fields, so "psi Gauge" goes with
        ' PressureRangePSIGauge and "kg/cm^2 Gauge" with PressureRangeKGCMGauge.
        xItem = New Engine.XComboBoxItem(PressureRangeUnits, "psi Gauge", "")
        xItem = New Engine.XComboBoxItem(PressureRangeUnits, "psi Absolute", "")
        xItem = New Engine.XComboBoxItem(PressureRangeUnits, "bar Gauge", "")
        xItem = New Engine.XComboBoxItem(PressureRangeUnits, "bar Absolute", "")
        xItem = New Engine.XComboBoxItem(PressureRangeUnits, "MPa Gauge", "")
        xItem = New Engine.XComboBoxItem(PressureRangeUnits, "kPa Gauge", "")
        xItem = New Engine.XComboBoxItem(PressureRangeUnits, "kg/cm^2 Gauge", "")
        PressureRangeUnits.Name = "PressureRangeUnits"
        Dim xLocalizedDescription_PressureRangeUnits_0 As New Engine.LanguageTag("Select the units and the reference of the pressure range", "eng")
        PressureRangeUnits.LocalizedDescriptions.Add(xLocalizedDescription_PressureRangeUnits_0)
        Dim xLocalizedCaption_PressureRangeUnits_0 As New Engine.LanguageTag("Pressure Range Units", "eng")
        PressureRangeUnits.LocalizedCaptions.Add(xLocalizedCaption_PressureRangeUnits_0)
        PressureRangeUnits.LimitToList = True
        PressureRangeUnits.ValueListImageHeight = 0
        PressureRangeUnits.UseCustomCaption = True
        ' The default "psi Gauge" means the PSI gauge list is the range list that matches the
        ' starting units.
        PressureRangeUnits.Value = "psi Gauge"
        ' One range list for each units choice; Me_OnChildValueChanged shows only the one that matches
        ' the chosen units.
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "VACUUM to 0", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "VACUUM to 30", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "VACUUM to 60", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "VACUUM to 100", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "VACUUM TO 160", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "VACUUM TO 200", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "VACUUM TO 300", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 5", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 10", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 15", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 25", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 30", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 50", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 60", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 100", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 160", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 200", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 250", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 300", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 400", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 500", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 600", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 750", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 1000", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIGauge, "0 to 1500", "")
        ' The PSI gauge list has 25 entries: 7 starting with VACUUM and 18 starting with "0 to".
        PressureRangePSIGauge.Name = "PressureRangePSIGauge"
        Dim xLocalizedCaption_PressureRangePSIGauge_0 As New Engine.LanguageTag("Pressure Range", "eng")
        PressureRangePSIGauge.LocalizedCaptions.Add(xLocalizedCaption_PressureRangePSIGauge_0)
        PressureRangePSIGauge.LimitToList = True
        PressureRangePSIGauge.ValueListImageHeight = 0
        PressureRangePSIGauge.UseCustomCaption = True
        ' Unlike the other range lists, this default is not the first entry; "0 to 100" is the
        ' 15th of its 25 entries.
        PressureRangePSIGauge.Value = "0 to 100"
        ' The absolute lists have no VACUUM entries; this one offers six ranges, from "0 to 15" to
        ' "0 to 500".
        xItem = New Engine.XComboBoxItem(PressureRangePSIAbsolute, "0 to 15", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIAbsolute, "0 to 25", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIAbsolute, "0 to 50", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIAbsolute, "0 to 100", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIAbsolute, "0 to 250", "")
        xItem = New Engine.XComboBoxItem(PressureRangePSIAbsolute, "0 to 500", "")
        PressureRangePSIAbsolute.Name = "PressureRangePSIAbsolute"
        Dim xLocalizedCaption_PressureRangePSIAbsolute_0 As New Engine.LanguageTag("Pressure Range", "eng")
        PressureRangePSIAbsolute.LocalizedCaptions.Add(xLocalizedCaption_PressureRangePSIAbsolute_0)
        PressureRangePSIAbsolute.LimitToList = True
        PressureRangePSIAbsolute.ValueListImageHeight = 0
        PressureRangePSIAbsolute.UseCustomCaption = True
        ' The default is the first and smallest entry.
        PressureRangePSIAbsolute.Value = "0 to 15"
        ' The BAR gauge list has 23 entries: 7 starting with VACUUM and 16 starting with "0 to".
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "VACUUM to 0", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "VACUUM to 0.6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "VACUUM to 3", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "VACUUM to 5", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "VACUUM to 9", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "VACUUM to 15", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "VACUUM to 25", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 0.1", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 0.16", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 0.25", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 0.4", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 0.6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 1", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 1.6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 2.5", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 4", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 10", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 16", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 25", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 40", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 60", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARGauge, "0 to 100", "")
        PressureRangeBARGauge.Name = "PressureRangeBARGauge"
        Dim xLocalizedCaption_PressureRangeBARGauge_0 As New Engine.LanguageTag("Pressure Range", "eng")
        PressureRangeBARGauge.LocalizedCaptions.Add(xLocalizedCaption_PressureRangeBARGauge_0)
        PressureRangeBARGauge.LimitToList = True
        PressureRangeBARGauge.ValueListImageHeight = 0
        PressureRangeBARGauge.UseCustomCaption = True
        ' The default is the first entry, so switching the units from psi Gauge to bar Gauge
        ' starts on a vacuum range, not a value like "0 to 100".
        PressureRangeBARGauge.Value = "VACUUM to 0"
        ' The BAR absolute list has 10 entries, from "0 to 0.25" to "0 to 16", and its default is
        ' the first one.
        xItem = New Engine.XComboBoxItem(PressureRangeBARAbsolute, "0 to 0.25", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARAbsolute, "0 to 0.4", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARAbsolute, "0 to 0.6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARAbsolute, "0 to 1", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARAbsolute, "0 to 1.6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARAbsolute, "0 to 2.5", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARAbsolute, "0 to 4", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARAbsolute, "0 to 6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARAbsolute, "0 to 10", "")
        xItem = New Engine.XComboBoxItem(PressureRangeBARAbsolute, "0 to 16", "")
        PressureRangeBARAbsolute.Name = "PressureRangeBARAbsolute"
        Dim xLocalizedCaption_PressureRangeBARAbsolute_0 As New Engine.LanguageTag("Pressure Range", "eng")
        PressureRangeBARAbsolute.LocalizedCaptions.Add(xLocalizedCaption_PressureRangeBARAbsolute_0)
        PressureRangeBARAbsolute.LimitToList = True
        PressureRangeBARAbsolute.ValueListImageHeight = 0
        PressureRangeBARAbsolute.UseCustomCaption = True
        PressureRangeBARAbsolute.Value = "0 to 0.25"
        ' The MPa list has 21 entries: 8 VACUUM ranges up to 2.5, then 13 "0 to" ranges up to 10.
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "VACUUM to 0", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "VACUUM to 0.06", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "VACUUM to 0.15", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "VACUUM to 0.3", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "VACUUM to 0.6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "VACUUM to 0.9", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "VACUUM to 1.5", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "VACUUM to 2.5", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "0 to 0.04", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "0 to 0.06", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "0 to 0.1", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "0 to 0.16", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "0 to 0.25", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "0 to 0.4", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "0 to 0.6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "0 to 1", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "0 to 1.6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "0 to 2.5", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "0 to 4", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "0 to 6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeMPaGauge, "0 to 10", "")
        PressureRangeMPaGauge.Name = "PressureRangeMPaGauge"
        Dim xLocalizedCaption_PressureRangeMPaGauge_0 As New Engine.LanguageTag("Pressure Range", "eng")
        PressureRangeMPaGauge.LocalizedCaptions.Add(xLocalizedCaption_PressureRangeMPaGauge_0)
        PressureRangeMPaGauge.LimitToList = True
        PressureRangeMPaGauge.ValueListImageHeight = 0
        PressureRangeMPaGauge.UseCustomCaption = True
        PressureRangeMPaGauge.Value = "VACUUM to 0"
        ' The kPa list has 19 entries: 6 VACUUM ranges, then 13 "0 to" ranges from 40 to 10000.
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "VACUUM to 0", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "VACUUM to 60", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "VACUUM to 300", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "VACUUM to 500", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "VACUUM to 900", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "VACUUM to 1500", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "0 to 40", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "0 to 60", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "0 to 100", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "0 to 160", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "0 to 250", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "0 to 400", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "0 to 600", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "0 to 1000", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "0 to 1600", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "0 to 2500", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "0 to 4000", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "0 to 6000", "")
        xItem = New Engine.XComboBoxItem(PressureRangekPaGauge, "0 to 10000", "")
        PressureRangekPaGauge.Name = "PressureRangekPaGauge"
        Dim xLocalizedCaption_PressureRangekPaGauge_0 As New Engine.LanguageTag("Pressure Range", "eng")
        PressureRangekPaGauge.LocalizedCaptions.Add(xLocalizedCaption_PressureRangekPaGauge_0)
        PressureRangekPaGauge.LimitToList = True
        PressureRangekPaGauge.ValueListImageHeight = 0
        PressureRangekPaGauge.UseCustomCaption = True
        PressureRangekPaGauge.Value = "VACUUM to 0"
        ' The KGCM list has 22 entries, the most VACUUM entries of any list (10), followed by 12
        ' "0 to" ranges.
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "VACUUM to 0", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "VACUUM to 0.6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "VACUUM to 1", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "VACUUM to 1.6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "VACUUM to 3", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "VACUUM to 4", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "VACUUM to 5", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "VACUUM to 9", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "VACUUM to 15", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "VACUUM to 25", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "0 to 0.6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "0 to 1", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "0 to 1.6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "0 to 2.5", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "0 to 4", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "0 to 6", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "0 to 10", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "0 to 16", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "0 to 25", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "0 to 40", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "0 to 60", "")
        xItem = New Engine.XComboBoxItem(PressureRangeKGCMGauge, "0 to 100", "")
        PressureRangeKGCMGauge.Name = "PressureRangeKGCMGauge"
        Dim xLocalizedCaption_PressureRangeKGCMGauge_0 As New Engine.LanguageTag("Pressure Range", "eng")
        PressureRangeKGCMGauge.LocalizedCaptions.Add(xLocalizedCaption_PressureRangeKGCMGauge_0)
        PressureRangeKGCMGauge.LimitToList = True
        PressureRangeKGCMGauge.ValueListImageHeight = 0
        PressureRangeKGCMGauge.UseCustomCaption = True
        ' As with the BAR, MPa and kPa gauge lists, the default is "VACUUM to 0".
        PressureRangeKGCMGauge.Value = "VACUUM to 0"
        ' Two signal choices are in current and two are in voltage; the default is the first one.
        xItem = New Engine.XComboBoxItem(OutputSignal, "4 to 20 mA", "")
        xItem = New Engine.XComboBoxItem(OutputSignal, "0 to 5 V (dc)", "")
        xItem = New Engine.XComboBoxItem(OutputSignal, "0 to 10 V (dc)", "")
        xItem = New Engine.XComboBoxItem(OutputSignal, "1 to 5 V (dc)", "")
        OutputSignal.Name = "OutputSignal"
        Dim xLocalizedCaption_OutputSignal_0 As New Engine.LanguageTag("Output Signal", "eng")
        OutputSignal.LocalizedCaptions.Add(xLocalizedCaption_OutputSignal_0)
        OutputSignal.LimitToList = True
        OutputSignal.ValueListImageHeight = 0
        OutputSignal.UseCustomCaption = True
        OutputSignal.Value = "4 to 20 mA"
        ' The last entry is the connector Me_OnChildValueChanged forces for E Model, where the field is
        ' hidden; it is listed so that the forced value stays within the list.
        xItem = New Engine.XComboBoxItem(ElectricalConnector, "4-pin circular connector, M12 x 1, IP67/NEMA 4", "")
        xItem = New Engine.XComboBoxItem(ElectricalConnector, "Bendix 4-pin MIL plug, IP67/NEMA 4", "")
        xItem = New Engine.XComboBoxItem(ElectricalConnector, "Bendix 6-pin MIL plug, IP67/NEMA 4", "")
        xItem = New Engine.XComboBoxItem(ElectricalConnector, "Direct wire 4 ft (1.5 m) cable, IP67/NEMA 4", "")
        xItem = New Engine.XComboBoxItem(ElectricalConnector, "Direct wire 4 ft (1.5 m) cable, IP68/NEMA 5 zero and span not adjustable", "")
        xItem = New Engine.XComboBoxItem(ElectricalConnector, "L-plug, 1/2 in. female conduit, DIN EN175301-803, IP65/NEMA 5", "")
        xItem = New Engine.XComboBoxItem(ElectricalConnector, "L-plug, PG9 cable gland, DIN EN175301-803, IP65/NEMA 5", "")
        xItem = New Engine.XComboBoxItem(ElectricalConnector, "1/2 in. male NPT conduit with 6 ft (1.8 m) shielded cable, IP67/NEMA 4X", "")
        ElectricalConnector.Name = "ElectricalConnector"
        Dim xLocalizedCaption_ElectricalConnector_0 As New Engine.LanguageTag("Electrical Connector", "eng")
        ElectricalConnector.LocalizedCaptions.Add(xLocalizedCaption_ElectricalConnector_0)
        ElectricalConnector.LimitToList = True
        ElectricalConnector.ValueListImageHeight = 0
        ElectricalConnector.UseCustomCaption = True
        ' The starting connector is the first entry, not the last one named in the comment above
        ' the list.
        ElectricalConnector.Value = "4-pin circular connector, M12 x 1, IP67/NEMA 4"
        ' Two choices, one in inches and one in millimetres.
        xItem = New Engine.XComboBoxItem(TubeFittings, "1/4 in.", "")
        xItem = New Engine.XComboBoxItem(TubeFittings, "6 mm", "")
        TubeFittings.Name = "TubeFittings"
        Dim xLocalizedCaption_TubeFittings_0 As New Engine.LanguageTag("Tube Fittings", "eng")
        TubeFittings.LocalizedCaptions.Add(xLocalizedCaption_TubeFittings_0)
        TubeFittings.LimitToList = True
        TubeFittings.ValueListImageHeight = 0
        TubeFittings.UseCustomCaption = True
        TubeFittings.Value = "1/4 in."
        ' Check box fields get only a Name, a caption and a default, with no LimitToList or image
        ' height.
        CleanedToASMEB40.Name = "CleanedToASMEB40"
        Dim xLocalizedCaption_CleanedToASMEB40_0 As New Engine.LanguageTag("Cleaned to ASME B40", "eng")
        CleanedToASMEB40.LocalizedCaptions.Add(xLocalizedCaption_CleanedToASMEB40_0)
        CleanedToASMEB40.UseCustomCaption = True
        CleanedToASMEB40.Value = False
        CalibrationCertificate.Name = "CalibrationCertificate"
        Dim xLocalizedCaption_CalibrationCertificate_0 As New Engine.LanguageTag("Calibration Certificate", "eng")
        CalibrationCertificate.LocalizedCaptions.Add(xLocalizedCaption_CalibrationCertificate_0)
        CalibrationCertificate.UseCustomCaption = True
        CalibrationCertificate.Value = False
        QACertificate.Name = "QACertificate"
        Dim xLocalizedCaption_QACertificate_0 As New Engine.LanguageTag("QA Certificate", "eng")
        QACertificate.LocalizedCaptions.Add(xLocalizedCaption_QACertificate_0)
        QACertificate.UseCustomCaption = True
        QACertificate.Value = False
        MaterialTestCertificate.Name = "MaterialTestCertificate"
        Dim xLocalizedCaption_MaterialTestCertificate_0 As New Engine.LanguageTag("Material Test Certificate", "eng")
        MaterialTestCertificate.LocalizedCaptions.Add(xLocalizedCaption_MaterialTestCertificate_0)
        MaterialTestCertificate.UseCustomCaption = True
        MaterialTestCertificate.Value = False
        ' AddCable and CableLength are set up on their own, and nothing here links one to the
        ' other.
        AddCable.Name = "AddCable"
        Dim xLocalizedCaption_AddCable_0 As New Engine.LanguageTag("Add Cable", "eng")
        AddCable.LocalizedCaptions.Add(xLocalizedCaption_AddCable_0)
        AddCable.UseCustomCaption = True
        AddCable.Value = False
        ' Three lengths are offered, and the default is the shortest one.
        xItem = New Engine.XComboBoxItem(CableLength, "9 ft.", "")
        xItem = New Engine.XComboBoxItem(CableLength, "16 ft.", "")
        xItem = New Engine.XComboBoxItem(CableLength, "32 ft.", "")
        CableLength.Name = "CableLength"
        Dim xLocalizedCaption_CableLength_0 As New Engine.LanguageTag("Cable Length", "eng")
        CableLength.LocalizedCaptions.Add(xLocalizedCaption_CableLength_0)
        CableLength.LimitToList = True
        CableLength.ValueListImageHeight = 0
        CableLength.UseCustomCaption = True
        CableLength.Value = "9 ft."
        ' Disabled to match IsCustom's default of False; Me_OnChildValueChanged re-derives Enabled from
        ' IsCustom on every change.
        xPN.Enabled = False
        ' xPN has a caption but no description, unlike xSupplier and IsCustom below.
        xPN.Name = "xPN"
        Dim xLocalizedCaption_xPN_0 As New Engine.LanguageTag("PN", "eng")
        xPN.LocalizedCaptions.Add(xLocalizedCaption_xPN_0)
        xPN.UseCustomCaption = True
        ' The part number starts empty.
        xPN.Value = ""
        ' xDescription starts disabled too, matching xPN and xSupplier, so all three start locked
        ' while IsCustom is False.
        xDescription.Enabled = False
        xDescription.Name = "xDescription"
        Dim xLocalizedCaption_xDescription_0 As New Engine.LanguageTag("Description", "eng")
        xDescription.LocalizedCaptions.Add(xLocalizedCaption_xDescription_0)
        xDescription.UseCustomCaption = True
        xDescription.Value = ""
        ' xSupplier also starts disabled.
        xSupplier.Enabled = False
        xSupplier.Name = "xSupplier"
        Dim xLocalizedDescription_xSupplier_0 As New Engine.LanguageTag("The supplier of the component", "eng")
        xSupplier.LocalizedDescriptions.Add(xLocalizedDescription_xSupplier_0)
        Dim xLocalizedCaption_xSupplier_0 As New Engine.LanguageTag("Supplier", "eng")
        xSupplier.LocalizedCaptions.Add(xLocalizedCaption_xSupplier_0)
        xSupplier.UseCustomCaption = True
        ' xSupplier is the only one of the three locked fields with a non-empty default.
        xSupplier.Value = "BELVOTRA"

        ' IsCustom is set up last; its default of False matches the disabled state already given
        ' to xPN, xDescription and xSupplier.
        IsCustom.Name = "IsCustom"
        Dim xLocalizedDescription_IsCustom_0 As New Engine.LanguageTag("Select to enter a custom 3rd party Pressure Transducer", "eng")
        IsCustom.LocalizedDescriptions.Add(xLocalizedDescription_IsCustom_0)
        Dim xLocalizedCaption_IsCustom_0 As New Engine.LanguageTag("Custom", "eng")
        IsCustom.LocalizedCaptions.Add(xLocalizedCaption_IsCustom_0)
        IsCustom.UseCustomCaption = True
        IsCustom.Value = False
        ' The group's own caption flag and Name are set only after all of its child fields are set
        ' up.
        OptionsGroup.UseCustomCaption = True
        OptionsGroup.Name = "OptionsGroup"

        '================================================
        'END GENERATED CODE SECTION: FieldProperties
        '================================================
        ' Handlers are attached only after every default has been assigned above; OnUpdateSQLs is bound
        ' by the Handles clause on Me_UpdateReferencedFields.
        AddHandler IsCustom.ValueChanged, AddressOf IsCustom_ValueChanged
        ' Each AddressOf target must match the delegate signature of its event, or the code will
        ' not compile.
        AddHandler xPageOptions.OnLoadPage, AddressOf xPageOptions_OnLoadPage
        ' OnCodify and OnChildValueChanged are events of this project object itself, so Me is both
        ' the sender and the handler.
        AddHandler Me.OnCodify, AddressOf Me_OnCodify
        AddHandler Me.OnChildValueChanged, AddressOf Me_OnChildValueChanged
        ' Cleared as the last step, after every field, property and handler is in place.
        Initializing = False
    End Sub


End Class
